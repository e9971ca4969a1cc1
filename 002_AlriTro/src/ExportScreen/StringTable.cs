// Stand-in for the dialog's hidden string table, whose data is not here: a text reads as a
// placeholder that only names its entry, and a switch reads as an open gate. Nothing is decoded.
namespace ExportScreen
{
	internal static class StringTable
	{
		public static string Get(int id)
		{
			return "[" + id + "]";
		}

		public static bool IsEnabled(int id)
		{
			return true;
		}
	}

	// Runs before the dialog builds itself, to prepare the hidden strings; the stand-in table
	// above has nothing to prepare.
	internal static class AppInitializer
	{
		public static void Initialize()
		{
		}
	}
}
