#!/usr/bin/env bash
# Starts one program under Mono: ./run.sh reportbuilder | alritro <settings name> | scheduler [argument]
# It builds the program first; with no display it runs under Xvfb. Its arguments are passed on.
set -e
here=$(cd "$(dirname "$0")" && pwd)
case "$1" in
  reportbuilder) part=001_ActiveDirectoryReports; exe=ActiveDirectoryReports.exe ;;
  alritro) part=002_AlriTro; exe=AlriTro.exe ;;
  scheduler) part=003_AutomateScheduler; exe=AutomateScheduler.exe ;;
  *) echo "usage: $0 reportbuilder|alritro|scheduler [arguments]" >&2; exit 2 ;;
esac
shift
dotnet build "$here/$part/src/App.vbproj" -nologo -v q > /tmp/run-build.log 2>&1 || { cat /tmp/run-build.log >&2; exit 1; }
export MONO_IOMAP=all
if [ -z "$DISPLAY" ] && [ "$part" != 002_AlriTro ]; then
  exec xvfb-run -a mono "$here/$part/src/bin/Debug/net48/$exe" "$@"
fi
exec mono "$here/$part/src/bin/Debug/net48/$exe" "$@"
