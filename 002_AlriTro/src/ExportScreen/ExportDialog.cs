/*
 * Shows a small dialog where the user picks one of five radio buttons and exports result data to a
 * chosen file. When the form loads, exportTable is filled from the shared holder, either as a copy
 * of its filtered view or as the holder's ResultTable itself, and RefreshData repeats that step.
 * Clicking Button1 checks that a choice was made, asks for a target path and hands exportTable to
 * WriteCsvFile or to an ExportWriter method. The second option instead fills a late-bound COM
 * workbook cell by cell from a new DataHolder. After most writes OpenExportedFile offers to launch
 * the file, and the dialog then closes.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Text;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ExportScreen
{
	[DesignerGenerated]
	public class ExportDialog : Form
	{
		private IContainer components;

		private RadioButton _RadioButton1;

		private RadioButton _RadioButton2;

		private Button _Button1;

		private SaveFileDialog _SaveFileDialog1;

		private RadioButton _RadioButton3;

		private RadioButton _RadioButton4;

		private Panel _Panel1;

		private RadioButton _RadioButton5;

		private Label _Label34;

		private PictureBox _PictureBox8;

		/// <summary>
		/// Table that the CSV, HTML, XML and text branches export; it is set only on Load and by
		/// RefreshData, so it stays null until the form has loaded.
		/// </summary>
		private DataTable exportTable;

		/// <summary>
		/// The Load handler is attached before the controls are built, and the data is read when
		/// the form loads rather than here.
		/// </summary>
		public ExportDialog()
		{
			AppInitializer.Initialize();
			Load += ExportDialog_Load;
			InitializeComponent();
		}

		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			// The finally block makes base.Dispose run even if disposing the container throws.
			try
			{
				if (disposing && components != null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		/// <summary>
		/// When StringTable.IsEnabled(148) is false, no control is created and Button1 stays null,
		/// so no Click handler is ever wired. Every control added to Panel1 here is a RadioButton,
		/// which Button1_Click relies on.
		/// </summary>
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			if (StringTable.IsEnabled(148))
			{
				ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(ExportDialog));
				RadioButton1 = new RadioButton();
				RadioButton2 = new RadioButton();
				Button1 = new Button();
				SaveFileDialog1 = new SaveFileDialog();
				RadioButton3 = new RadioButton();
				RadioButton4 = new RadioButton();
				Panel1 = new Panel();
				RadioButton5 = new RadioButton();
				Label34 = new Label();
				PictureBox8 = new PictureBox();
				Panel1.SuspendLayout();
				((ISupportInitialize)PictureBox8).BeginInit();
				SuspendLayout();
				RadioButton1.AutoSize = true;
				RadioButton1.FlatStyle = FlatStyle.Flat;
				RadioButton1.Location = new Point(19, 27);
				RadioButton1.Name = StringTable.Get(2776);
				RadioButton1.Size = new Size(130, 17);
				RadioButton1.TabIndex = 0;
				RadioButton1.TabStop = true;
				RadioButton1.Text = StringTable.Get(2780);
				RadioButton1.UseVisualStyleBackColor = true;
				RadioButton2.AutoSize = true;
				RadioButton2.FlatStyle = FlatStyle.Flat;
				RadioButton2.Location = new Point(19, 50);
				RadioButton2.Name = StringTable.Get(2784);
				RadioButton2.Size = new Size(82, 17);
				RadioButton2.TabIndex = 1;
				RadioButton2.TabStop = true;
				RadioButton2.Text = StringTable.Get(2788);
				RadioButton2.UseVisualStyleBackColor = true;
				Button1.FlatStyle = FlatStyle.Flat;
				Button1.Font = new Font(StringTable.Get(1416), 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
				Button1.Location = new Point(211, 276);
				Button1.Name = StringTable.Get(2792);
				Button1.Size = new Size(64, 28);
				Button1.TabIndex = 2;
				Button1.Text = StringTable.Get(2796);
				Button1.UseVisualStyleBackColor = true;
				RadioButton3.AutoSize = true;
				RadioButton3.FlatStyle = FlatStyle.Flat;
				RadioButton3.Location = new Point(19, 73);
				RadioButton3.Name = StringTable.Get(2800);
				RadioButton3.Size = new Size(89, 17);
				RadioButton3.TabIndex = 3;
				RadioButton3.TabStop = true;
				RadioButton3.Text = StringTable.Get(2804);
				RadioButton3.UseVisualStyleBackColor = true;
				RadioButton4.AutoSize = true;
				RadioButton4.FlatStyle = FlatStyle.Flat;
				RadioButton4.Location = new Point(19, 96);
				RadioButton4.Name = StringTable.Get(2808);
				RadioButton4.Size = new Size(46, 17);
				RadioButton4.TabIndex = 4;
				RadioButton4.TabStop = true;
				RadioButton4.Text = StringTable.Get(2812);
				RadioButton4.UseVisualStyleBackColor = true;
				Panel1.BackColor = Color.White;
				Panel1.BorderStyle = BorderStyle.FixedSingle;
				Panel1.Controls.Add(RadioButton5);
				Panel1.Controls.Add(RadioButton4);
				Panel1.Controls.Add(RadioButton1);
				Panel1.Controls.Add(RadioButton3);
				Panel1.Controls.Add(RadioButton2);
				Panel1.Location = new Point(23, 73);
				Panel1.Name = StringTable.Get(2816);
				Panel1.Size = new Size(252, 178);
				Panel1.TabIndex = 5;
				RadioButton5.AutoSize = true;
				RadioButton5.FlatStyle = FlatStyle.Flat;
				RadioButton5.Location = new Point(19, 119);
				RadioButton5.Name = StringTable.Get(2820);
				RadioButton5.Size = new Size(45, 17);
				RadioButton5.TabIndex = 5;
				RadioButton5.TabStop = true;
				RadioButton5.Text = StringTable.Get(2824);
				RadioButton5.UseVisualStyleBackColor = true;
				Label34.AutoSize = true;
				Label34.Font = new Font(StringTable.Get(1416), 12f, FontStyle.Regular, GraphicsUnit.Point, 0);
				Label34.ForeColor = Color.Black;
				Label34.Location = new Point(77, 43);
				Label34.Name = StringTable.Get(2828);
				Label34.Size = new Size(171, 20);
				Label34.TabIndex = 168;
				Label34.Text = StringTable.Get(2832);
				PictureBox8.BackgroundImage = (Image)componentResourceManager.GetObject(StringTable.Get(2836));
				PictureBox8.BackgroundImageLayout = ImageLayout.Center;
				PictureBox8.Image = (Image)componentResourceManager.GetObject(StringTable.Get(2840));
				PictureBox8.InitialImage = null;
				PictureBox8.Location = new Point(23, 30);
				PictureBox8.Name = StringTable.Get(2844);
				PictureBox8.Size = new Size(48, 37);
				PictureBox8.TabIndex = 167;
				PictureBox8.TabStop = false;
				AutoScaleDimensions = new SizeF(6f, 13f);
				AutoScaleMode = AutoScaleMode.Font;
				BackColor = SystemColors.InactiveBorder;
				ClientSize = new Size(311, 326);
				this.Controls.Add(Label34);
				this.Controls.Add(PictureBox8);
				this.Controls.Add(Panel1);
				this.Controls.Add(Button1);
				FormBorderStyle = FormBorderStyle.FixedToolWindow;
				Name = StringTable.Get(2848);
				StartPosition = FormStartPosition.CenterScreen;
				Text = StringTable.Get(2852);
				Panel1.ResumeLayout(false);
				Panel1.PerformLayout();
				((ISupportInitialize)PictureBox8).EndInit();
				ResumeLayout(false);
				PerformLayout();
			}
		}

		internal virtual RadioButton RadioButton1
		{
			get
			{
				return _RadioButton1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_RadioButton1 = value;
			}
		}

		internal virtual RadioButton RadioButton2
		{
			get
			{
				return _RadioButton2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_RadioButton2 = value;
			}
		}

		internal virtual Button Button1
		{
			get
			{
				return _Button1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Assigning Button1 moves the Click handler from the old button to the new one, so
				// the assignment in InitializeComponent is what connects Button1_Click.
				EventHandler value2 = Button1_Click;
				if (_Button1 != null)
				{
					_Button1.Click -= value2;
				}
				_Button1 = value;
				if (_Button1 != null)
				{
					_Button1.Click += value2;
				}
			}
		}

		internal virtual SaveFileDialog SaveFileDialog1
		{
			get
			{
				return _SaveFileDialog1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SaveFileDialog1 = value;
			}
		}

		internal virtual RadioButton RadioButton3
		{
			get
			{
				return _RadioButton3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_RadioButton3 = value;
			}
		}

		internal virtual RadioButton RadioButton4
		{
			get
			{
				return _RadioButton4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_RadioButton4 = value;
			}
		}

		internal virtual Panel Panel1
		{
			get
			{
				return _Panel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}

		internal virtual RadioButton RadioButton5
		{
			get
			{
				return _RadioButton5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_RadioButton5 = value;
			}
		}

		internal virtual Label Label34
		{
			get
			{
				return _Label34;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label34 = value;
			}
		}

		internal virtual PictureBox PictureBox8
		{
			get
			{
				return _PictureBox8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_PictureBox8 = value;
			}
		}

		private void Button1_Click(object sender, EventArgs e)
		{
			if (!StringTable.IsEnabled(152))
			{
				return;
			}
			// The flag ends true only when the loop finishes without finding a checked button; an
			// empty panel never enters the loop and leaves it false.
			bool noneChecked = false;
			// The foreach casts each child of Panel1 to RadioButton, so adding any other kind of
			// control to the panel would throw InvalidCastException here.
			foreach (RadioButton radioButton in Panel1.Controls)
			{
				if (radioButton.Checked)
				{
					noneChecked = false;
					break;
				}
				noneChecked = true;
			}
			if (noneChecked)
			{
				Interaction.MsgBox(StringTable.Get(2856));
				return;
			}
			// These are separate if blocks, but the five buttons share one panel, so at most one
			// of them is checked and only one branch runs.
			if (RadioButton1.Checked)
			{
				SaveFileDialog saveFileDialog = new SaveFileDialog();
				saveFileDialog.InitialDirectory = DataAccess.AutoEngine.GetExportFolder();
				saveFileDialog.Filter = StringTable.Get(2860);
				saveFileDialog.FilterIndex = 1;
				saveFileDialog.RestoreDirectory = true;
				// Because of the short-circuit &&, the offer to open the file appears only when
				// the dialog returns OK and WriteCsvFile returns true.
				if (saveFileDialog.ShowDialog() == DialogResult.OK && WriteCsvFile(saveFileDialog.FileName, exportTable))
				{
					OpenExportedFile(saveFileDialog);
				}
			}
			if (RadioButton2.Checked)
			{
				SaveFileDialog1.InitialDirectory = DataAccess.AutoEngine.GetExportFolder();
				SaveFileDialog1.Title = StringTable.Get(2864);
				SaveFileDialog1.Filter = StringTable.Get(2868);
				// The result of ShowDialog is not checked. If FileName is empty afterwards, the
				// method returns before Close, so the form stays open.
				SaveFileDialog1.ShowDialog();
				if (string.IsNullOrEmpty(SaveFileDialog1.FileName))
				{
					return;
				}
				WriteExcelFile(SaveFileDialog1.FileName);
			}
			if (RadioButton3.Checked)
			{
				SaveFileDialog saveFileDialog2 = new SaveFileDialog();
				saveFileDialog2.InitialDirectory = DataAccess.AutoEngine.GetExportFolder();
				saveFileDialog2.Filter = StringTable.Get(2872);
				saveFileDialog2.FilterIndex = 1;
				saveFileDialog2.RestoreDirectory = true;
				if (saveFileDialog2.ShowDialog() == DialogResult.OK)
				{
					ExportWriter.WriteHtmlFile(exportTable, saveFileDialog2.FileName);
					OpenExportedFile(saveFileDialog2);
				}
			}
			if (RadioButton4.Checked)
			{
				SaveFileDialog saveFileDialog3 = new SaveFileDialog();
				saveFileDialog3.InitialDirectory = DataAccess.AutoEngine.GetExportFolder();
				saveFileDialog3.Filter = StringTable.Get(2876);
				saveFileDialog3.FilterIndex = 1;
				saveFileDialog3.RestoreDirectory = true;
				if (saveFileDialog3.ShowDialog() == DialogResult.OK)
				{
					ExportWriter.WriteXmlFile(exportTable, saveFileDialog3.FileName);
					OpenExportedFile(saveFileDialog3);
				}
			}
			if (RadioButton5.Checked)
			{
				SaveFileDialog saveFileDialog4 = new SaveFileDialog();
				saveFileDialog4.InitialDirectory = DataAccess.AutoEngine.GetExportFolder();
				saveFileDialog4.Filter = StringTable.Get(2880);
				saveFileDialog4.FilterIndex = 1;
				saveFileDialog4.RestoreDirectory = true;
				if (saveFileDialog4.ShowDialog() == DialogResult.OK)
				{
					ExportWriter.WriteTextFile(exportTable, saveFileDialog4.FileName);
					OpenExportedFile(saveFileDialog4);
				}
			}
			// Close runs after the chosen branch whether or not the user confirmed the save
			// dialog.
			Close();
		}

		public void OpenExportedFile(FileDialog dialog)
		{
			// Yes passes the chosen path to Process.Start; No, or any other result, leaves the
			// file unopened.
			switch (Interaction.MsgBox(StringTable.Get(2884), MsgBoxStyle.YesNo, StringTable.Get(2888)))
			{
			case MsgBoxResult.Yes:
				Process.Start(dialog.FileName);
				break;
			case MsgBoxResult.No:
				return;
			}
		}

		/// <summary>
		/// Writes a header line and then one line per row with Encoding.Default, overwriting any
		/// existing file. Any exception is shown in a message box and returns false, which stops
		/// the caller from offering to open the file.
		/// </summary>
		public bool WriteCsvFile(string fileName, DataTable table)
		{
			try
			{
				using (StreamWriter streamWriter = new StreamWriter(fileName, append: false, Encoding.Default))
				{
					checked
					{
						// With three columns, lastColumn is 2: column 0 gets the entry-2328
						// prefix, and columns 1 and 2 get the entry-2892 prefix. With zero columns
						// the loop does not run and only a newline is written.
						int lastColumn = table.Columns.Count - 1;
						for (int i = 0; i <= lastColumn; i++)
						{
							if (i == 0)
							{
								streamWriter.Write(StringTable.Get(2328) + table.Columns[i].ColumnName.Replace(StringTable.Get(2328), StringTable.Get(2332)) + StringTable.Get(2328));
							}
							else
							{
								streamWriter.Write(StringTable.Get(2892) + table.Columns[i].ColumnName.Replace(StringTable.Get(2328), StringTable.Get(2332)) + StringTable.Get(2328));
							}
						}
						streamWriter.WriteLine();
						// An empty table gives lastRow -1, so the file holds only the header line.
						int lastRow = table.Rows.Count - 1;
						// Rows come from the table argument, as the header does, so the filtered
						// view gives both.
						for (int j = 0; j <= lastRow; j++)
						{
							DataRow dataRow = table.Rows[j];
							// Each row is joined with one separator, then every occurrence is
							// swapped for the separator that the header uses between columns.
							string text = string.Join(StringTable.Get(2896), dataRow.ItemArray);
							text = Strings.Replace(text, StringTable.Get(2896), StringTable.Get(2892), 1, -1, CompareMethod.Binary);
							// An empty joined row is replaced by entry 2900. Otherwise two
							// replacements run, and the second is the same one applied to the
							// header names.
							text = ((!string.IsNullOrEmpty(text)) ? text.Replace(StringTable.Get(2720), StringTable.Get(2772)).Replace(StringTable.Get(2328), StringTable.Get(2332)) : StringTable.Get(2900));
							streamWriter.Write(StringTable.Get(2328) + text + StringTable.Get(2328));
							streamWriter.WriteLine();
						}
					}
					streamWriter.Close();
				}
			}
			catch (Exception ex)
			{
				Interaction.MsgBox(ex.Message, MsgBoxStyle.Exclamation);
				return false;
			}
			return true;
		}

		/// <summary>
		/// Returns at once when StringTable.IsEnabled(156) is true. Otherwise it reads
		/// holder.ResultTable from a newly created DataHolder, not exportTable.
		/// </summary>
		public void WriteExcelFile(string fileName)
		{
			if (StringTable.IsEnabled(156))
			{
				return;
			}
			DataHolder holder = new DataHolder();
			object application = Interaction.CreateObject(StringTable.Get(2904));
			NewLateBinding.LateCall(NewLateBinding.LateGet(application, null, StringTable.Get(2908), new object[0], null, null, null), null, StringTable.Get(2912), new object[0], null, null, null, IgnoreReturn: true);
			object workbook = NewLateBinding.LateGet(application, null, StringTable.Get(2916), new object[0], null, null, null);
			object sheet = NewLateBinding.LateGet(workbook, null, StringTable.Get(2920), new object[0], null, null, null);
			// Cell coordinates start at 1. The headers fill row 1, columns 1 to n. The first data
			// row goes in row 2, and column resets to 1 after each row.
			int row = 1;
			int column = 1;
			int count = holder.ResultTable.Columns.Count;
			checked
			{
				int lastColumn = count - 1;
				for (int i = 0; i <= lastColumn; i++)
				{
					string columnName = holder.ResultTable.Columns[i].ColumnName;
					// Late-bound indexed set with the arguments row, column and value.
					NewLateBinding.LateSet(sheet, null, StringTable.Get(2924), new object[3] { row, column, columnName }, null, null);
					column++;
				}
				row++;
				column = 1;
				foreach (DataRow dataRow in holder.ResultTable.Rows)
				{
					int lastItem = dataRow.ItemArray.Length - 1;
					for (int j = 0; j <= lastItem; j++)
					{
						string text = dataRow[j].ToString();
						NewLateBinding.LateSet(sheet, null, StringTable.Get(2924), new object[3] { row, column, text }, null, null);
						column++;
					}
					row++;
					column = 1;
				}
				object[] arguments = new object[1] { fileName };
				// copyBack lets LateCall write a by-reference argument back into arguments[0], and
				// the code then copies it into fileName.
				bool[] copyBack = new bool[1] { true };
				NewLateBinding.LateCall(workbook, null, StringTable.Get(2928), arguments, null, null, copyBack, IgnoreReturn: true);
				if (copyBack[0])
				{
					fileName = (string)Conversions.ChangeType(arguments[0], typeof(string));
				}
				NewLateBinding.LateCall(NewLateBinding.LateGet(application, null, StringTable.Get(2908), new object[0], null, null, null), null, StringTable.Get(2932), new object[0], null, null, null, IgnoreReturn: true);
				NewLateBinding.LateCall(application, null, StringTable.Get(2936), new object[0], null, null, null, IgnoreReturn: true);
				// Sheet, workbook and application are released in that order, after the last
				// late-bound calls on the application.
				ReleaseObject(sheet);
				ReleaseObject(workbook);
				ReleaseObject(application);
			}
		}

		/// <summary>
		/// Exceptions from Marshal.ReleaseComObject are swallowed. GC.Collect runs in the finally
		/// block on every call, so each export triggers three collections.
		/// </summary>
		private void ReleaseObject(object comObject)
		{
			try
			{
				Marshal.ReleaseComObject(comObject);
				comObject = null;
			}
			catch (Exception)
			{
				comObject = null;
			}
			finally
			{
				GC.Collect();
			}
		}

		/// <summary>
		/// When ExportWriter.UseFilteredView is set, the view is copied into a new table through
		/// ToTable. Otherwise the holder's own ResultTable is returned.
		/// </summary>
		private DataTable GetExportTable()
		{
			if (ExportWriter.UseFilteredView)
			{
				return DataAccess.GetHolder().GetView(DataAccess.GetHolder().ResultTable).ToTable();
			}
			return DataAccess.GetHolder().ResultTable;
		}

		private void ExportDialog_Load(object sender, EventArgs e)
		{
			exportTable = GetExportTable();
		}

		/// <summary>
		/// Re-reads the export table so an already-loaded dialog picks up changes in the holder.
		/// </summary>
		public void RefreshData()
		{
			exportTable = GetExportTable();
		}
	}
}
