#!/usr/bin/env bash
# Installs what is missing, builds every project and runs every test under Mono and Xvfb.
# Ends with one line: N passed, N failed.
set -u
here=$(cd "$(dirname "$0")" && pwd)
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v Xvfb >/dev/null || need="$need xvfb"
[ -x /usr/sbin/slapd ] && command -v ldapadd >/dev/null || need="$need slapd ldap-utils"
/usr/bin/python3 -c "import aiosmtpd" 2>/dev/null || need="$need python3-aiosmtpd"
if [ -n "$need" ]; then
  apt-get update -qq >/dev/null && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null || exit 1
fi
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  xvfb=$!
  trap 'kill $xvfb 2>/dev/null' EXIT
  export DISPLAY=:97
  for i in $(seq 50); do [ -e /tmp/.X11-unix/X97 ] && break; sleep 0.2; done
fi
passed=0; failed=0
for proj in "$here"/0*/tests/*.vbproj; do
  dir=$(dirname "$proj")
  if ! dotnet build "$proj" -nologo -v q > /tmp/test-build.log 2>&1; then
    cat /tmp/test-build.log; echo "build failed: $proj"; failed=$((failed + 1)); continue
  fi
  # The runner is copied beside the tests, so that the programs' own folder is the tests' folder.
  cp -n ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* "$dir/bin/Debug/net48/"
  dll=$(ls "$dir"/bin/Debug/net48/*.Tests.dll)
  (cd "$dir/bin/Debug/net48" && timeout 1200 mono ./xunit.console.exe "$dll" -noshadow -parallel none) > /tmp/test-run.log 2>&1
  cat /tmp/test-run.log
  line=$(grep -E "Total: [0-9]+" /tmp/test-run.log | tail -1)
  total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
  fail=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  errs=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  skip=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  if [ -z "$line" ]; then failed=$((failed + 1)); continue; fi
  passed=$((passed + total - fail - skip)); failed=$((failed + fail + errs))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
