// Stand-in for Excel (Microsoft.Office.Interop.Excel over COM): a plain workbook in memory with only
// the members Strecha calls. CreateObject("Excel.Application") finds Application by its ProgId.
// Cells keep the values written to them; SaveAs writes the workbook as text, each sheet as a block
// that starts with the sheet name in brackets, then one tab-separated line per row.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Text;

namespace Microsoft.Office.Interop.Excel
{
	[ProgId("Excel.Application")]
	public class Application
	{
		private Workbooks m_workbooks;

		public Application()
		{
			m_workbooks = new Workbooks(this);
		}

		public Workbooks Workbooks
		{
			get { return m_workbooks; }
		}

		/// <summary>Kept only; there is no window to show.</summary>
		public bool Visible { get; set; }
	}

	public class Workbooks
	{
		private Application m_app;
		private List<Workbook> m_list = new List<Workbook>();

		internal Workbooks(Application app_)
		{
			m_app = app_;
		}

		/// <summary>A new workbook with one empty sheet, as Excel makes it.</summary>
		public Workbook Add()
		{
			Workbook wb = new Workbook(m_app);
			m_list.Add(wb);
			return wb;
		}

		/// <summary>Index from 1.</summary>
		public Workbook this[object Index]
		{
			get { return m_list[Convert.ToInt32(Index) - 1]; }
		}
	}

	public class Workbook
	{
		private Application m_app;
		private Sheets m_sheets;

		internal Workbook(Application app_)
		{
			m_app = app_;
			m_sheets = new Sheets();
			m_sheets.Add();
		}

		public Application Application
		{
			get { return m_app; }
		}

		public Sheets Worksheets
		{
			get { return m_sheets; }
		}

		public void SaveAs(object Filename)
		{
			using (StreamWriter sw = new StreamWriter(Convert.ToString(Filename), false, new UTF8Encoding(false)))
			{
				foreach (Worksheet ws in m_sheets.List)
				{
					sw.WriteLine("[" + ws.Name + "]");
					ws.Write(sw);
					sw.WriteLine();
				}
			}
		}
	}

	public class Sheets
	{
		internal List<Worksheet> List = new List<Worksheet>();
		private Worksheet m_active;
		private int m_made;

		/// <summary>Inserts a new sheet before the active one and makes it active, as Excel does.</summary>
		public object Add()
		{
			m_made++;
			Worksheet ws = new Worksheet("Sheet" + m_made);
			int i = m_active == null ? 0 : List.IndexOf(m_active);
			List.Insert(i, ws);
			m_active = ws;
			return ws;
		}

		/// <summary>By position from 1 or by name; names compare without regard to case, as in Excel.</summary>
		public object this[object Index]
		{
			get
			{
				string name = Index as string;
				if (name == null) return List[Convert.ToInt32(Index) - 1];
				foreach (Worksheet ws in List)
				{
					if (string.Equals(ws.Name, name, StringComparison.OrdinalIgnoreCase)) return ws;
				}
				throw new COMException("Sheet '" + name + "' not found.", unchecked((int)0x8002000B));
			}
		}
	}

	public class Worksheet
	{
		// Cells written, by (row, column) from 1.
		internal SortedDictionary<long, object> Values = new SortedDictionary<long, object>();
		private Range m_cells;

		internal Worksheet(string name_)
		{
			Name = name_;
			m_cells = new Range(this, 1, 1, int.MaxValue, int.MaxValue);
		}

		public string Name { get; set; }

		/// <summary>The whole sheet; Cells(row, column) is one cell.</summary>
		public Range Cells
		{
			get { return m_cells; }
		}

		/// <summary>Range(Cell1, Cell2): the block between two cells; setting it sets its Value.</summary>
		[IndexerName("Range")]
		public object this[object Cell1, object Cell2]
		{
			get
			{
				Range a = (Range)Cell1;
				Range b = Cell2 == null ? a : (Range)Cell2;
				return new Range(this, Math.Min(a.Row, b.Row), Math.Min(a.Column, b.Column),
					Math.Max(a.LastRow, b.LastRow), Math.Max(a.LastColumn, b.LastColumn));
			}
			set { ((Range)this[Cell1, Cell2]).Value = value; }
		}

		internal static long Key(int row_, int col_)
		{
			return ((long)row_ << 32) | (uint)col_;
		}

		internal void Write(TextWriter tw)
		{
			int row = 1, col = 1;
			foreach (KeyValuePair<long, object> kv in Values)
			{
				int r = (int)(kv.Key >> 32), c = (int)(kv.Key & 0xFFFFFFFF);
				for (; row < r; row++) { tw.WriteLine(); col = 1; }
				for (; col < c; col++) tw.Write('\t');
				tw.Write(Text(kv.Value));
			}
			if (Values.Count > 0) tw.WriteLine();
		}

		private static string Text(object val_)
		{
			if (val_ == null) return "";
			IFormattable f = val_ as IFormattable;
			string s = f != null ? f.ToString(null, CultureInfo.InvariantCulture) : val_.ToString();
			return s.Replace('\t', ' ').Replace('\r', ' ').Replace('\n', ' ');
		}
	}

	public class Range
	{
		private Worksheet m_sheet;
		internal int Row, Column, LastRow, LastColumn;

		internal Range(Worksheet sheet_, int row_, int col_, int lastRow_, int lastCol_)
		{
			m_sheet = sheet_;
			Row = row_; Column = col_; LastRow = lastRow_; LastColumn = lastCol_;
		}

		/// <summary>Cells(row, column): one cell, counted from the range's first cell.</summary>
		public Range this[object RowIndex, object ColumnIndex]
		{
			get
			{
				int r = Row + Convert.ToInt32(RowIndex) - 1, c = Column + Convert.ToInt32(ColumnIndex) - 1;
				return new Range(m_sheet, r, c, r, c);
			}
		}

		/// <summary>
		/// A 2-D array fills the range from its first element (as far as both reach); any other value
		/// goes into every cell. Reading gives the first cell's value.
		/// </summary>
		public object Value
		{
			get
			{
				object v;
				return m_sheet.Values.TryGetValue(Worksheet.Key(Row, Column), out v) ? v : null;
			}
			set
			{
				Array arr = value as Array;
				if (arr != null && arr.Rank == 2)
				{
					int lb0 = arr.GetLowerBound(0), lb1 = arr.GetLowerBound(1);
					int rows = Math.Min(arr.GetLength(0), LastRow - Row + 1);
					int cols = Math.Min(arr.GetLength(1), LastColumn - Column + 1);
					for (int i = 0; i < rows; i++)
						for (int j = 0; j < cols; j++)
							Set(Row + i, Column + j, arr.GetValue(lb0 + i, lb1 + j));
				}
				else
				{
					for (int r = Row; r <= LastRow; r++)
						for (int c = Column; c <= LastColumn; c++)
							Set(r, c, value);
				}
			}
		}

		/// <summary>Removes the values of the range's cells.</summary>
		public void Clear()
		{
			List<long> keys = new List<long>();
			foreach (long k in m_sheet.Values.Keys)
			{
				int r = (int)(k >> 32), c = (int)(k & 0xFFFFFFFF);
				if (r >= Row && r <= LastRow && c >= Column && c <= LastColumn) keys.Add(k);
			}
			foreach (long k in keys) m_sheet.Values.Remove(k);
		}

		private void Set(int row_, int col_, object val_)
		{
			if (val_ == null) m_sheet.Values.Remove(Worksheet.Key(row_, col_));
			else m_sheet.Values[Worksheet.Key(row_, col_)] = val_;
		}
	}
}
