using System.Data;
using System.IO;

namespace ExportScreen
{
	/// <summary>
	/// The engine's data as the dialog reaches it: the result table of the last directory query
	/// and the folder the engine exports to.
	/// </summary>
	internal static class DataAccess
	{
		private static readonly DataHolder holder = new DataHolder();

		public static DataHolder GetHolder()
		{
			return holder;
		}

		internal static class AutoEngine
		{
			// The engine writes its export files to the temporary folder before delivering them.
			public static string GetExportFolder()
			{
				return Path.GetTempPath();
			}
		}
	}

	internal class DataHolder
	{
		public DataTable ResultTable
		{
			get { return AlriTro.ExploreAndGetData.Readtable; }
		}

		public DataView GetView(DataTable table)
		{
			return table.DefaultView;
		}
	}

	/// <summary>
	/// The dialog's HTML, XML and text report files, written by the report builder's and the
	/// engine's writers.
	/// </summary>
	internal static class ExportWriter
	{
		public static bool UseFilteredView;

		public static void WriteHtmlFile(DataTable table, string path)
		{
			DataExport.TableExporter.SaveTableAsHtml(table, path);
		}

		public static void WriteXmlFile(DataTable table, string path)
		{
			AlriTro.FileWriter.WriteXMLFile(table, path);
		}

		public static void WriteTextFile(DataTable table, string path)
		{
			AlriTro.FileWriter.WriteTextFile(table, path);
		}
	}
}
