// Stand-in for the Infragistics WinForms grid (UltraGrid, UltraDropDown, ValueList) on DataGridView.
// It has only the members that DBE and Strecha call. The grid makes its own columns from the bound
// list, looks column keys up without regard to case, raises the Infragistics events when DataGridView
// does the matching thing, and turns a column with a value list into an editable drop-down cell.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Infragistics.Win
{
	public enum DefaultableBoolean { Default, True, False }

	/// <summary>A list of values a grid column picks from (UltraDropDown or ValueList).</summary>
	public interface IValueList { }

	// The (value, text) pairs of a value list, in list order.
	internal interface IValueItems
	{
		List<KeyValuePair<object, string>> Items();
	}

	public class ValueList : IValueList, IValueItems
	{
		private ValueListItemsCollection m_items = new ValueListItemsCollection();

		public ValueListItemsCollection ValueListItems { get { return m_items; } }

		List<KeyValuePair<object, string>> IValueItems.Items()
		{
			List<KeyValuePair<object, string>> res = new List<KeyValuePair<object, string>>();
			foreach (ValueListItem it in m_items) res.Add(new KeyValuePair<object, string>(it.DataValue, it.DisplayText));
			return res;
		}
	}

	public class ValueListItemsCollection : IEnumerable
	{
		private List<ValueListItem> m_list = new List<ValueListItem>();

		public void Clear() { m_list.Clear(); }
		public ValueListItem Add(object dataValue, string displayText)
		{
			ValueListItem it = new ValueListItem(dataValue, displayText);
			m_list.Add(it);
			return it;
		}
		public IEnumerator GetEnumerator() { return m_list.GetEnumerator(); }
	}

	public class ValueListItem
	{
		internal ValueListItem(object dataValue, string displayText) { DataValue = dataValue; DisplayText = displayText; }
		public object DataValue { get; private set; }
		public string DisplayText { get; private set; }
	}

	public class Appearance
	{
		private FontData m_font;
		internal Appearance(Action<string> fontChanged) { m_font = new FontData(fontChanged); }
		public FontData FontData { get { return m_font; } }
	}

	public class FontData
	{
		private string m_name;
		private Action<string> m_changed;
		internal FontData(Action<string> changed) { m_changed = changed; }
		public string Name
		{
			get { return m_name; }
			set { m_name = value; if (m_changed != null) m_changed(value); }
		}
	}
}

namespace Infragistics.Win.UltraWinGrid
{
	using Infragistics.Win;

	public enum AllowAddNew { Default, No, TemplateOnBottom }
	public enum ButtonDisplayStyle { Default, Always }
	public enum CellClickAction { Default, Edit, RowSelect }
	public enum ColumnStyle { Default, DropDown }
	public enum SelectType { Default, Single, Extended }
	/// <summary>
	/// This stub has only Next and Previous, while the Infragistics SiblingRow enum also has First
	/// and Last.
	/// </summary>
	public enum SiblingRow { Next, Previous }

	public delegate void InitializeLayoutEventHandler(object sender, InitializeLayoutEventArgs e);
	public delegate void CellEventHandler(object sender, CellEventArgs e);
	public delegate void RowEventHandler(object sender, RowEventArgs e);
	public delegate void BeforeCellUpdateEventHandler(object sender, BeforeCellUpdateEventArgs e);
	public delegate void ErrorEventHandler(object sender, ErrorEventArgs e);
	public delegate void BeforeColPosChangedEventHandler(object sender, BeforeColPosChangedEventArgs e);

	public class InitializeLayoutEventArgs : EventArgs
	{
		internal InitializeLayoutEventArgs(UltraGridLayout layout) { Layout = layout; }
		public UltraGridLayout Layout { get; private set; }
	}

	/// <summary>
	/// In this stub the args carry no cell, unlike Infragistics, whose CellEventArgs gives the cell
	/// the event is about through its Cell property.
	/// </summary>
	public class CellEventArgs : EventArgs { }
	public class RowEventArgs : EventArgs
	{
		internal RowEventArgs(UltraGridRow row) { Row = row; }
		public UltraGridRow Row { get; private set; }
	}
	/// <summary>
	/// This stub raises the event only after DataGridView has already moved the column, so setting
	/// Cancel changes nothing. Infragistics raises BeforeColPosChanged before the move and keeps
	/// the column in place on Cancel.
	/// </summary>
	public class BeforeColPosChangedEventArgs : CancelEventArgs { }

	public class BeforeCellUpdateEventArgs : CancelEventArgs
	{
		internal BeforeCellUpdateEventArgs(UltraGridCell cell) { Cell = cell; }
		public UltraGridCell Cell { get; private set; }
	}

	public class ErrorEventArgs : EventArgs
	{
		internal ErrorEventArgs(DataErrorInfo info) { DataErrorInfo = info; }
		public DataErrorInfo DataErrorInfo { get; private set; }
	}

	public class DataErrorInfo
	{
		internal DataErrorInfo(UltraGridCell cell) { Cell = cell; }
		public UltraGridCell Cell { get; private set; }
	}

	//---------------------------------------------------------------------
	// The grid
	//---------------------------------------------------------------------
	public class UltraGrid : DataGridView
	{
		/// <summary>
		/// In this stub the grid derives from DataGridView, unlike the Infragistics UltraGrid. So
		/// DataGridView members such as CurrentCell, SelectedRows and EndEdit can be reached on it,
		/// and the new Rows and DataSource hide the base ones.
		/// </summary>
		private UltraGridLayout m_layout;
		private UltraGridRow m_active;          // row of the last AfterRowActivate
		private UltraGridRow m_leaving;         // ActiveRow while BeforeRowDeactivate runs
		private bool m_binding;                 // no row events while the data source is bound
		private Dictionary<string, object> m_filters = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

		public UltraGrid()
		{
			AutoGenerateColumns = false;
			AllowUserToAddRows = false;
			m_layout = new UltraGridLayout(this);
		}

		public UltraGridLayout DisplayLayout { get { return m_layout; } }

		/// <summary>Binds the list, makes a column for each of its fields and raises InitializeLayout.</summary>
		public new object DataSource
		{
			get { return base.DataSource; }
			set
			{
				bool binding = m_binding;
				m_binding = true;
				try
				{
					m_filters.Clear();
					base.DataSource = null;
					Columns.Clear();
					if (value != null)
					{
						foreach (PropertyDescriptor pd in ListBindingHelper.GetListItemProperties(value))
						{
							DataGridViewColumn col = pd.PropertyType == typeof(bool)
								? (DataGridViewColumn)new DataGridViewCheckBoxColumn()
								: new DataGridViewColumn(new GridCell());
							col.Name = pd.Name;
							col.DataPropertyName = pd.Name;
							col.HeaderText = pd.DisplayName;
							col.ValueType = pd.PropertyType;
							col.Tag = new UltraGridColumn(this, col, pd.Name);
							if (m_rowFiltering) col.SortMode = DataGridViewColumnSortMode.NotSortable;
							Columns.Add(col);
						}
					}
					base.DataSource = value;
					IBindingList list = value == null ? null : ListBindingHelper.GetList(value) as IBindingList;
					ReadOnly = list != null && !list.AllowEdit;
					m_active = null;
					if (value != null && InitializeLayout != null) InitializeLayout(this, new InitializeLayoutEventArgs(m_layout));
				}
				finally { m_binding = binding; }
				SyncActiveRow();
			}
		}

		/// <summary>The row with the current cell (null when there is none). Setting null commits the
		/// cell edit and the row, and deactivates the row.</summary>
		public UltraGridRow ActiveRow
		{
			get { return m_leaving != null ? m_leaving : CurrentGridRow(); }
			set
			{
				if (value == null)
				{
					EndCellEdit();
					CurrentCell = null;
					CommitRow();
				}
				else value.Activate();
			}
		}

		public new RowsCollection Rows { get { return new RowsCollection(this); } }

		public Selected Selected { get { return new Selected(this); } }

		/// <summary>Commits the cell being edited and the active row to the data source.</summary>
		public void UpdateData()
		{
			EndCellEdit();
			CommitRow();
		}

		public event InitializeLayoutEventHandler InitializeLayout;
		public event CellEventHandler AfterCellListCloseUp;
		public event EventHandler AfterRowActivate;
		public event CancelEventHandler BeforeRowDeactivate;
		public event RowEventHandler AfterRowInsert;
		public event CellEventHandler CellChange;
		public event EventHandler AfterRowsDeleted;
		public event BeforeCellUpdateEventHandler BeforeCellUpdate;
		public event ErrorEventHandler Error;
		public event BeforeColPosChangedEventHandler BeforeColPosChanged;
		public event CellEventHandler ClickCellButton;

		internal UltraGridRow Wrap(DataGridViewRow r)
		{
			UltraGridRow u = r.Tag as UltraGridRow;
			if (u == null) { u = new UltraGridRow(this, r); r.Tag = u; }
			return u;
		}

		internal UltraGridColumn Col(DataGridViewColumn c) { return c.Tag as UltraGridColumn; }

		private UltraGridRow CurrentGridRow()
		{
			DataGridViewCell c = CurrentCell;
			if (c == null || c.RowIndex < 0) return null;
			return Wrap(base.Rows[c.RowIndex]);
		}

		// Ends the cell edit. Mono's EndEdit focuses the grid unless the context is LeaveControl,
		// so a grid that has lost the focus (Leave handlers) does not take it back.
		private bool EndCellEdit()
		{
			return EndEdit(ContainsFocus ? DataGridViewDataErrorContexts.Commit : DataGridViewDataErrorContexts.LeaveControl);
		}

		// Writes the pending row edit (DataRowView.EndEdit) through the currency manager.
		private void CommitRow()
		{
			if (base.DataSource == null || BindingContext == null) return;
			CurrencyManager cm = BindingContext[base.DataSource, DataMember] as CurrencyManager;
			if (cm != null && cm.Position >= 0) cm.EndCurrentEdit();
		}

		// Raises BeforeRowDeactivate for the row left (still the ActiveRow meanwhile) and
		// AfterRowActivate for the row entered, once per change of the active row. When
		// BeforeRowDeactivate cancels, the current cell goes back, so the row left stays active.
		private void SyncActiveRow()
		{
			if (m_binding) return;
			UltraGridRow now = CurrentGridRow();
			if (now == m_active) return;
			if (!LeaveActiveRow())
			{
				DataGridViewCell c = CurrentCell;
				m_binding = true;
				try { CurrentCell = m_active.m_row.Cells[c != null ? c.ColumnIndex : FirstVisibleColumn()]; }
				finally { m_binding = false; }
				return;
			}
			m_active = now;
			if (now != null && now == CurrentGridRow() && AfterRowActivate != null) AfterRowActivate(this, EventArgs.Empty);
		}

		// Asks BeforeRowDeactivate whether the active row may be left; false when it cancels.
		private bool LeaveActiveRow()
		{
			UltraGridRow old = m_active;
			if (old == null || old.m_row.DataGridView != this || BeforeRowDeactivate == null) return true;
			CancelEventArgs a = new CancelEventArgs();
			m_leaving = old;
			try { BeforeRowDeactivate(this, a); }
			finally { m_leaving = null; }
			return !a.Cancel;
		}

		protected override void OnCurrentCellChanged(EventArgs e)
		{
			base.OnCurrentCellChanged(e);
			SyncActiveRow();
		}

		protected override void OnBindingContextChanged(EventArgs e)
		{
			bool binding = m_binding;
			m_binding = true;
			try { base.OnBindingContextChanged(e); }
			finally { m_binding = binding; }
			SyncActiveRow();
		}

		//-----------------------------------------------------------------
		// Add-row (Override.AllowAddNew = TemplateOnBottom). DataGridView's own new row loses
		// the added row under Mono, so the grid draws an empty template row under the last row;
		// a click on it, or Down on the last row, adds a row to the bound table, raises
		// AfterRowInsert and activates the new row for editing.
		//-----------------------------------------------------------------
		private Rectangle m_template;

		private bool CanAddRow()
		{
			DataView dv = BoundView();
			return m_layout.Override.AllowAddNew == AllowAddNew.TemplateOnBottom && dv != null && dv.AllowNew && !ReadOnly;
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			m_template = Rectangle.Empty;
			if (!CanAddRow()) return;
			int n = base.Rows.Count;
			int top = ColumnHeadersVisible ? ColumnHeadersHeight : 0;
			if (n > 0)
			{
				Rectangle last = GetRowDisplayRectangle(n - 1, false);
				if (last.IsEmpty) return;
				top = last.Bottom;
			}
			int height = RowTemplate.Height, right = RowHeadersVisible ? RowHeadersWidth : 0;
			foreach (DataGridViewColumn c in Columns)
				if (c.Visible) right = Math.Max(right, GetColumnDisplayRectangle(c.Index, false).Right);
			m_template = new Rectangle(0, top, right, height);
			using (Pen pen = new Pen(GridColor))
			{
				e.Graphics.FillRectangle(SystemBrushes.Window, m_template);
				if (RowHeadersVisible)
				{
					e.Graphics.FillRectangle(SystemBrushes.Control, 0, top, RowHeadersWidth, height);
					e.Graphics.DrawString("*", Font, SystemBrushes.ControlText, 4, top + 2);
				}
				foreach (DataGridViewColumn c in Columns)
					if (c.Visible)
					{
						Rectangle r = GetColumnDisplayRectangle(c.Index, false);
						e.Graphics.DrawLine(pen, r.Right - 1, top, r.Right - 1, top + height - 1);
					}
				e.Graphics.DrawLine(pen, 0, top + height - 1, right, top + height - 1);
			}
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			// Mono's grid does not always take the focus back on a click after an edit.
			if (!ContainsFocus) Focus();
			if (e.Button == MouseButtons.Left && m_template.Contains(e.Location) && CanAddRow())
			{
				int col = -1;
				foreach (DataGridViewColumn c in Columns)
				{
					Rectangle r = GetColumnDisplayRectangle(c.Index, false);
					if (c.Visible && e.X >= r.Left && e.X < r.Right) col = c.Index;
				}
				AddRow(col);
				return;
			}
			base.OnMouseDown(e);
		}

		private void AddRow(int column)
		{
			if (!EndCellEdit()) return;
			CommitRow();
			if (!LeaveActiveRow()) return;
			// A row added to the table reaches the grid as one new item (DataView.AddNew gives two
			// grid rows under Mono).
			DataTable table = BoundView().Table;
			DataRow row = table.NewRow();
			table.Rows.Add(row);
			int index = -1;
			for (int i = 0; i < base.Rows.Count; i++)
			{
				DataRowView drv = base.Rows[i].DataBoundItem as DataRowView;
				if (drv != null && drv.Row == row) index = i;
			}
			if (index < 0) return;
			m_active = null;
			bool binding = m_binding;
			m_binding = true;
			try
			{
				if (column < 0 || !Columns[column].Visible) column = FirstVisibleColumn();
				if (column >= 0) CurrentCell = base.Rows[index].Cells[column];
				if (AfterRowInsert != null) AfterRowInsert(this, new RowEventArgs(Wrap(base.Rows[index])));
			}
			finally { m_binding = binding; }
			SyncActiveRow();
			if (CurrentCell != null && CurrentCell.RowIndex == index && !CurrentCell.ReadOnly) BeginEdit(true);
		}

		private int FirstVisibleColumn()
		{
			foreach (DataGridViewColumn c in Columns) if (c.Visible) return c.Index;
			return -1;
		}

		// While a cell list is open its keys stay with it, and Enter or Escape closes it (raising
		// AfterCellListCloseUp); Down on the last row goes to the add-row; Delete removes
		// the selected rows from the data source, then raises AfterRowsDeleted.
		protected override bool ProcessDataGridViewKey(KeyEventArgs e)
		{
			DropDownEditor dd = EditingControl as DropDownEditor;
			if (dd != null && dd.DroppedDown)
			{
				if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Escape) dd.DroppedDown = false;
				return true;
			}
			if (m_listClosed && e.KeyCode == Keys.Enter) return true;
			if (e.KeyData == Keys.Down && CurrentCell != null && CurrentCell.RowIndex == base.Rows.Count - 1 && CanAddRow())
			{
				AddRow(CurrentCell.ColumnIndex);
				return true;
			}
			if (e.KeyCode != Keys.Delete || IsCurrentCellInEditMode || !AllowUserToDeleteRows || ReadOnly || SelectedRows.Count == 0)
				return base.ProcessDataGridViewKey(e);
			// Here the selected rows are deleted with no prompt and no BeforeRowsDeleted event.
			// Infragistics raises BeforeRowsDeleted and by default asks the user to confirm the
			// deletion.
			DataView dv = BoundView();
			if (dv == null || !dv.AllowDelete) return true;
			CommitRow();
			List<DataRowView> rows = new List<DataRowView>();
			foreach (DataGridViewRow r in SelectedRows)
				if (r.DataBoundItem is DataRowView) rows.Add((DataRowView)r.DataBoundItem);
			// Mono moves the current cell while the grid rows still show the items after the
			// deleted ones, so the row events wait until the rows are gone.
			bool binding = m_binding;
			m_binding = true;
			try { foreach (DataRowView drv in rows) drv.Delete(); }
			finally { m_binding = binding; }
			SyncActiveRow();
			if (AfterRowsDeleted != null) AfterRowsDeleted(this, EventArgs.Empty);
			return true;
		}

		// A cell without an editor (check box) reports its change here, an editor by its text.
		protected override void OnCurrentCellDirtyStateChanged(EventArgs e)
		{
			base.OnCurrentCellDirtyStateChanged(e);
			if (IsCurrentCellDirty && EditingControl == null && CellChange != null) CellChange(this, new CellEventArgs());
		}

		private string m_editStartText;

		private void EditorTextChanged(object sender, EventArgs e)
		{
			if (sender != EditingControl || !IsCurrentCellInEditMode || ((Control)sender).Text == m_editStartText) return;
			NotifyCurrentCellDirty(true);
			if (CellChange != null) CellChange(this, new CellEventArgs());
		}

		// A changed cell asks BeforeCellUpdate first; Cancel keeps the old value (the editor shows
		// it again and the cell stays in edit mode).
		protected override void OnCellValidating(DataGridViewCellValidatingEventArgs e)
		{
			base.OnCellValidating(e);
			if (e.Cancel || !IsCurrentCellInEditMode || BeforeCellUpdate == null || e.RowIndex < 0) return;
			DataGridViewCell cell = base.Rows[e.RowIndex].Cells[e.ColumnIndex];
			string old = Convert.ToString(cell.FormattedValue);
			if (Convert.ToString(cell.EditedFormattedValue) == old) return;
			BeforeCellUpdateEventArgs a = new BeforeCellUpdateEventArgs(new UltraGridCell(Wrap(base.Rows[e.RowIndex]), Col(Columns[e.ColumnIndex])));
			BeforeCellUpdate(this, a);
			if (!a.Cancel) return;
			if (EditingControl != null) EditingControl.Text = old;
			e.Cancel = true;
		}

		protected override void OnDataError(bool displayErrorDialogIfNoHandler, DataGridViewDataErrorEventArgs e)
		{
			if (Error == null || e.RowIndex < 0 || e.ColumnIndex < 0)
			{
				// Mono's grid shows nothing here; the real grid tells the user and keeps the old value.
				MessageBox.Show(e.Exception.Message);
				CancelEdit();
				return;
			}
			e.ThrowException = false;
			Error(this, new ErrorEventArgs(new DataErrorInfo(new UltraGridCell(Wrap(base.Rows[e.RowIndex]), Col(Columns[e.ColumnIndex])))));
		}

		protected override void OnColumnDisplayIndexChanged(DataGridViewColumnEventArgs e)
		{
			base.OnColumnDisplayIndexChanged(e);
			if (!m_binding && BeforeColPosChanged != null) BeforeColPosChanged(this, new BeforeColPosChangedEventArgs());
		}

		// The editor's key presses reach the grid's KeyPress handlers first (they may change KeyChar);
		// a drop-down editor reports its list opening and closing.
		protected override void OnEditingControlShowing(DataGridViewEditingControlShowingEventArgs e)
		{
			base.OnEditingControlShowing(e);
			m_editStartText = e.Control.Text;
			e.Control.TextChanged -= EditorTextChanged;
			e.Control.TextChanged += EditorTextChanged;
			e.Control.KeyPress -= EditorKeyPress;
			e.Control.KeyPress += EditorKeyPress;
			DropDownEditor dd = e.Control as DropDownEditor;
			if (dd != null)
			{
				dd.DropDown -= EditorDropDown;
				dd.DropDown += EditorDropDown;
				dd.DropDownClosed -= EditorDropDownClosed;
				dd.DropDownClosed += EditorDropDownClosed;
			}
		}

		private void EditorKeyPress(object sender, KeyPressEventArgs e) { OnKeyPress(e); }

		private void EditorDropDown(object sender, EventArgs e)
		{
			UltraGridColumn col = CurrentCell == null ? null : Col(CurrentCell.OwningColumn);
			UltraDropDown udd = col == null ? null : col.ValueList as UltraDropDown;
			if (udd != null) udd.RaiseBeforeDropDown();
		}

		private bool m_listClosed;   // the Enter that closed a cell list does not move the row

		private void EditorDropDownClosed(object sender, EventArgs e)
		{
			m_listClosed = true;
			if (IsHandleCreated) BeginInvoke((MethodInvoker)delegate { m_listClosed = false; });
			if (AfterCellListCloseUp != null) AfterCellListCloseUp(this, new CellEventArgs());
		}

		// A click on a drop-down cell's button opens its list.
		protected override void OnCellMouseClick(DataGridViewCellMouseEventArgs e)
		{
			base.OnCellMouseClick(e);
			if (e.RowIndex < 0 || e.ColumnIndex < 0 || e.Button != MouseButtons.Left) return;
			GridCell cell = base.Rows[e.RowIndex].Cells[e.ColumnIndex] as GridCell;
			if (cell == null || cell.Items() == null || e.X < Columns[e.ColumnIndex].Width - GridCell.ButtonWidth) return;
			if (ClickCellButton != null) ClickCellButton(this, new CellEventArgs());
			if (CurrentCell != cell || ReadOnly || cell.ReadOnly) return;
			if (!IsCurrentCellInEditMode) BeginEdit(false);
			DropDownEditor dd = EditingControl as DropDownEditor;
			if (dd != null) dd.DroppedDown = true;
		}

		// Enter on the grid itself (not in an editor) reaches KeyDown, as the forms expect.
		protected override bool ProcessDialogKey(Keys keyData)
		{
			if (keyData == Keys.Enter && !IsCurrentCellInEditMode)
			{
				KeyEventArgs ke = new KeyEventArgs(keyData);
				OnKeyDown(ke);
				if (ke.Handled) return true;
			}
			return base.ProcessDialogKey(keyData);
		}

		//-----------------------------------------------------------------
		// Row filtering (Override.AllowRowFiltering): a click on a column header lists the
		// column's values; the one picked filters the bound DataView.
		//-----------------------------------------------------------------
		internal bool m_rowFiltering;

		internal void SetRowFiltering(bool on)
		{
			m_rowFiltering = on;
			foreach (DataGridViewColumn c in Columns)
				c.SortMode = on ? DataGridViewColumnSortMode.NotSortable : DataGridViewColumnSortMode.Automatic;
			Invalidate();
		}

		private DataView BoundView()
		{
			if (base.DataSource == null || BindingContext == null) return null;
			CurrencyManager cm = BindingContext[base.DataSource, DataMember] as CurrencyManager;
			return cm == null ? null : cm.List as DataView;
		}

		protected override void OnColumnHeaderMouseClick(DataGridViewCellMouseEventArgs e)
		{
			base.OnColumnHeaderMouseClick(e);
			DataView dv = BoundView();
			// In this stub a left click anywhere on the header opens the list, which holds only
			// (All), (Blanks) and the column's values. In Infragistics the list opens from a
			// filter icon in the header and also offers custom and non-blank conditions.
			if (!m_rowFiltering || dv == null || e.Button != MouseButtons.Left || e.ColumnIndex < 0) return;
			string key = Columns[e.ColumnIndex].DataPropertyName;
			if (!dv.Table.Columns.Contains(key)) return;

			SortedDictionary<string, object> values = new SortedDictionary<string, object>(StringComparer.CurrentCultureIgnoreCase);
			foreach (DataRow r in dv.Table.Rows)
			{
				if (r.RowState == DataRowState.Deleted) continue;
				object v = r[key];
				string text = v == DBNull.Value ? "(Blanks)" : Convert.ToString(v);
				if (!values.ContainsKey(text)) values.Add(text, v);
			}
			ContextMenuStrip menu = new ContextMenuStrip();
			menu.Items.Add("(All)", null, delegate { SetFilter(dv, key, null); });
			foreach (KeyValuePair<string, object> kv in values)
			{
				object v = kv.Value;
				menu.Items.Add(kv.Key, null, delegate { SetFilter(dv, key, v); });
			}
			Rectangle rc = GetCellDisplayRectangle(e.ColumnIndex, -1, true);
			menu.Show(this, new Point(rc.Left, rc.Bottom));
		}

		private void SetFilter(DataView dv, string key, object value)
		{
			EndCellEdit();
			CommitRow();
			if (value == null) m_filters.Remove(key); else m_filters[key] = value;
			List<string> parts = new List<string>();
			foreach (KeyValuePair<string, object> kv in m_filters)
			{
				string col = "[" + kv.Key.Replace("]", "\\]") + "]";
				if (kv.Value == DBNull.Value) parts.Add(col + " IS NULL");
				else parts.Add(col + " = " + FilterLiteral(kv.Value));
			}
			dv.RowFilter = string.Join(" AND ", parts.ToArray());
			Invalidate();
		}

		private static string FilterLiteral(object v)
		{
			if (v is string) return "'" + ((string)v).Replace("'", "''") + "'";
			if (v is DateTime) return "#" + ((DateTime)v).ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) + "#";
			if (v is double) return ((double)v).ToString("R", CultureInfo.InvariantCulture);
			if (v is float) return ((float)v).ToString("R", CultureInfo.InvariantCulture);
			if (v is bool) return (bool)v ? "true" : "false";
			if (v is IFormattable) return ((IFormattable)v).ToString(null, CultureInfo.InvariantCulture);
			return "'" + Convert.ToString(v).Replace("'", "''") + "'";
		}

		protected override void OnCellPainting(DataGridViewCellPaintingEventArgs e)
		{
			base.OnCellPainting(e);
			if (!m_rowFiltering || e.RowIndex != -1 || e.ColumnIndex < 0 || e.Handled) return;
			e.Paint(e.ClipBounds, DataGridViewPaintParts.All);
			bool active = m_filters.ContainsKey(Columns[e.ColumnIndex].DataPropertyName);
			int x = e.CellBounds.Right - 12, y = e.CellBounds.Top + e.CellBounds.Height / 2 - 2;
			Point[] tri = { new Point(x, y), new Point(x + 8, y), new Point(x + 4, y + 5) };
			e.Graphics.FillPolygon(active ? Brushes.Blue : Brushes.Gray, tri);
			e.Handled = true;
		}
	}

	//---------------------------------------------------------------------
	// The drop-down bound to a table, used as a column's value list
	//---------------------------------------------------------------------
	public class UltraDropDown : Control, ISupportInitialize, IValueList, IValueItems
	{
		private object m_dataSource;
		private string m_displayMember = "";
		private string m_valueMember = "";
		private UltraGridLayout m_layout;

		public UltraDropDown() { m_layout = new UltraGridLayout(null); }

		public object DataSource
		{
			get { return m_dataSource; }
			set
			{
				m_dataSource = value;
				// These columns only record keys, widths and Hidden. The cell's list is a plain
				// combo box of display texts, unlike the Infragistics drop-down, which shows a
				// grid of the source's columns.
				m_layout.m_ownColumns = new List<UltraGridColumn>();
				if (value != null)
					foreach (PropertyDescriptor pd in ListBindingHelper.GetListItemProperties(value))
						m_layout.m_ownColumns.Add(new UltraGridColumn(null, null, pd.Name));
			}
		}
		public string DisplayMember { get { return m_displayMember; } set { m_displayMember = value ?? ""; } }
		public string ValueMember { get { return m_valueMember; } set { m_valueMember = value ?? ""; } }
		public UltraGridLayout DisplayLayout { get { return m_layout; } }

		public event CancelEventHandler BeforeDropDown;

		internal void RaiseBeforeDropDown()
		{
			if (BeforeDropDown != null) BeforeDropDown(this, new CancelEventArgs());
		}

		public void BeginInit() { }
		public void EndInit() { }

		// Values from ValueMember (else the first field), texts from DisplayMember (else the value).
		List<KeyValuePair<object, string>> IValueItems.Items()
		{
			List<KeyValuePair<object, string>> res = new List<KeyValuePair<object, string>>();
			IList list = m_dataSource == null ? null : ListBindingHelper.GetList(m_dataSource) as IList;
			if (list == null) return res;
			PropertyDescriptorCollection props = ListBindingHelper.GetListItemProperties(m_dataSource);
			PropertyDescriptor vp = m_valueMember != "" ? props.Find(m_valueMember, true) : (props.Count > 0 ? props[0] : null);
			PropertyDescriptor dp = m_displayMember != "" ? props.Find(m_displayMember, true) : vp;
			foreach (object item in list)
			{
				object v = vp == null ? item : vp.GetValue(item);
				object t = dp == null ? item : dp.GetValue(item);
				res.Add(new KeyValuePair<object, string>(v, t == null || t == DBNull.Value ? "" : Convert.ToString(t)));
			}
			return res;
		}
	}

	//---------------------------------------------------------------------
	// Layout
	//---------------------------------------------------------------------
	public class UltraGridLayout
	{
		internal UltraGrid m_grid;                    // null for an UltraDropDown
		internal List<UltraGridColumn> m_ownColumns;  // the drop-down's columns
		private UltraGridOverride m_override;
		private bool m_autoFit;

		internal UltraGridLayout(UltraGrid grid)
		{
			m_grid = grid;
			m_override = new UltraGridOverride(grid);
		}

		public BandsCollection Bands { get { return new BandsCollection(this); } }
		public UltraGridOverride Override { get { return m_override; } }

		/// <summary>Columns fill the grid's width, in proportion to their widths.</summary>
		public bool AutoFitColumns
		{
			get { return m_autoFit; }
			set
			{
				m_autoFit = value;
				if (m_grid != null)
				{
					foreach (DataGridViewColumn c in m_grid.Columns) c.FillWeight = Math.Max(1, c.Width);
					m_grid.AutoSizeColumnsMode = value ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
				}
			}
		}

		internal List<UltraGridColumn> ColumnList()
		{
			if (m_grid == null) return m_ownColumns ?? new List<UltraGridColumn>();
			List<UltraGridColumn> res = new List<UltraGridColumn>();
			foreach (DataGridViewColumn c in m_grid.Columns) res.Add(m_grid.Col(c));
			return res;
		}
	}

	public class BandsCollection
	{
		private UltraGridLayout m_layout;
		internal BandsCollection(UltraGridLayout layout) { m_layout = layout; }

		/// <summary>The one band (index 0).</summary>
		public UltraGridBand this[int index]
		{
			get
			{
				// Only band 0 exists in this stub, whereas Infragistics gives a band for each
				// level of a hierarchical data source, such as a DataSet with relations.
				if (index != 0) throw new ArgumentOutOfRangeException("index");
				return new UltraGridBand(m_layout);
			}
		}
	}

	public class UltraGridBand
	{
		private UltraGridLayout m_layout;
		internal UltraGridBand(UltraGridLayout layout) { m_layout = layout; }

		public ColumnsCollection Columns { get { return new ColumnsCollection(m_layout.ColumnList()); } }
		public UltraGridOverride Override { get { return m_layout.Override; } }
	}

	public class ColumnsCollection : IEnumerable
	{
		private List<UltraGridColumn> m_list;
		internal ColumnsCollection(List<UltraGridColumn> list) { m_list = list; }

		public UltraGridColumn this[int index] { get { return m_list[index]; } }

		/// <summary>The column by key, without regard to case.</summary>
		public UltraGridColumn this[string key]
		{
			get
			{
				foreach (UltraGridColumn c in m_list)
					if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) return c;
				throw new ArgumentException("Key not found: " + key, "key");
			}
		}
		public IEnumerator GetEnumerator() { return m_list.GetEnumerator(); }
	}

	public class UltraGridOverride
	{
		private UltraGrid m_grid;
		private AllowAddNew m_allowAddNew;
		private DefaultableBoolean m_rowFiltering;
		private CellClickAction m_cellClickAction;
		private SelectType m_selectTypeRow;

		internal UltraGridOverride(UltraGrid grid) { m_grid = grid; }

		/// <summary>TemplateOnBottom shows the add-row under the last row.</summary>
		public AllowAddNew AllowAddNew
		{
			get { return m_allowAddNew; }
			set { m_allowAddNew = value; if (m_grid != null) m_grid.Invalidate(); }
		}

		public DefaultableBoolean AllowRowFiltering
		{
			get { return m_rowFiltering; }
			set { m_rowFiltering = value; if (m_grid != null) m_grid.SetRowFiltering(value == DefaultableBoolean.True); }
		}

		/// <summary>RowSelect: a click selects the whole row and does not edit.</summary>
		public CellClickAction CellClickAction
		{
			get { return m_cellClickAction; }
			set
			{
				m_cellClickAction = value;
				if (m_grid == null) return;
				bool rows = value == CellClickAction.RowSelect;
				m_grid.SelectionMode = rows ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.RowHeaderSelect;
				m_grid.EditMode = rows ? DataGridViewEditMode.EditProgrammatically : DataGridViewEditMode.EditOnKeystrokeOrF2;
			}
		}

		public SelectType SelectTypeRow
		{
			get { return m_selectTypeRow; }
			set { m_selectTypeRow = value; if (m_grid != null) m_grid.MultiSelect = value != SelectType.Single; }
		}
	}

	public class UltraGridColumn
	{
		private UltraGrid m_grid;
		internal DataGridViewColumn m_col;    // null for a drop-down's column
		private string m_key;
		private bool m_hidden;
		private int m_width;
		private ColumnHeader m_header;
		private ColumnStyle m_style;
		private ButtonDisplayStyle m_buttonDisplayStyle;
		private IValueList m_valueList;

		internal UltraGridColumn(UltraGrid grid, DataGridViewColumn col, string key)
		{
			m_grid = grid;
			m_col = col;
			m_key = key;
			m_header = new ColumnHeader(this);
		}

		public string Key { get { return m_key; } }
		public int Index { get { return m_col == null ? -1 : m_col.Index; } }

		public bool Hidden
		{
			get { return m_col == null ? m_hidden : !m_col.Visible; }
			set { m_hidden = value; if (m_col != null) m_col.Visible = !value; }
		}

		public int Width
		{
			get { return m_col == null ? m_width : m_col.Width; }
			set
			{
				m_width = value;
				if (m_col == null) return;
				m_col.FillWeight = Math.Max(1, value);
				m_col.Width = value;
			}
		}

		public ColumnHeader Header { get { return m_header; } }

		/// <summary>DropDown: the cell is edited in a combo box holding the ValueList.</summary>
		public ColumnStyle Style
		{
			get { return m_style; }
			set { m_style = value; Repaint(); }
		}

		public ButtonDisplayStyle ButtonDisplayStyle
		{
			get { return m_buttonDisplayStyle; }
			set { m_buttonDisplayStyle = value; Repaint(); }
		}

		public IValueList ValueList
		{
			get { return m_valueList; }
			set { m_valueList = value; Repaint(); }
		}

		internal IValueItems Items() { return m_valueList as IValueItems; }

		internal void SetCaption(string caption) { if (m_col != null) m_col.HeaderText = caption; }

		internal void SetHeaderFont(string name)
		{
			if (m_col == null || m_grid == null) return;
			Font f = m_grid.ColumnHeadersDefaultCellStyle.Font ?? m_grid.Font;
			m_col.HeaderCell.Style.Font = new Font(name, f.Size, f.Style);
		}

		private void Repaint() { if (m_grid != null && m_col != null && m_col.Index >= 0) m_grid.InvalidateColumn(m_col.Index); }
	}

	public class ColumnHeader
	{
		private UltraGridColumn m_column;
		private string m_caption;
		private Appearance m_appearance;

		internal ColumnHeader(UltraGridColumn column)
		{
			m_column = column;
			m_appearance = new Appearance(column.SetHeaderFont);
		}

		public string Caption
		{
			get { return m_caption ?? m_column.Key; }
			set { m_caption = value; m_column.SetCaption(value); }
		}

		public Appearance Appearance { get { return m_appearance; } }
	}

	//---------------------------------------------------------------------
	// Rows and cells
	//---------------------------------------------------------------------
	public class RowsCollection : IEnumerable
	{
		private UltraGrid m_grid;
		internal RowsCollection(UltraGrid grid) { m_grid = grid; }

		private DataGridViewRowCollection Base { get { return ((DataGridView)m_grid).Rows; } }

		public int Count { get { return Base.Count; } }
		public UltraGridRow this[int index] { get { return m_grid.Wrap(Base[index]); } }

		public IEnumerator GetEnumerator()
		{
			List<UltraGridRow> res = new List<UltraGridRow>();
			foreach (DataGridViewRow r in Base) res.Add(m_grid.Wrap(r));
			return res.GetEnumerator();
		}
	}

	public class Selected
	{
		private UltraGrid m_grid;
		internal Selected(UltraGrid grid) { m_grid = grid; }
		public SelectedRowsCollection Rows { get { return new SelectedRowsCollection(m_grid); } }
	}

	public class SelectedRowsCollection
	{
		private UltraGrid m_grid;
		internal SelectedRowsCollection(UltraGrid grid) { m_grid = grid; }

		/// <summary>
		/// This stub has only Count and Clear, while the Infragistics collection also gives the
		/// selected rows by index.
		/// </summary>
		public int Count { get { return m_grid.SelectedRows.Count; } }

		public void Clear() { m_grid.ClearSelection(); }
	}

	public class UltraGridRow
	{
		private UltraGrid m_grid;
		internal DataGridViewRow m_row;

		internal UltraGridRow(UltraGrid grid, DataGridViewRow row) { m_grid = grid; m_row = row; }

		/// <summary>The bound list item (a DataRowView for a DataTable or DataView).</summary>
		public object ListObject { get { return m_row.Index < 0 ? null : m_row.DataBoundItem; } }
		public CellsCollection Cells { get { return new CellsCollection(this); } }
		public int Index { get { return m_row.Index; } }

		public bool Selected
		{
			get { return m_row.Selected; }
			set { m_row.Selected = value; }
		}

		/// <summary>Makes this row the active row (its first visible cell the current cell).</summary>
		public void Activate()
		{
			foreach (DataGridViewCell c in m_row.Cells)
				if (c.Visible) { m_grid.CurrentCell = c; return; }
		}

		public void Refresh() { if (m_row.Index >= 0) m_grid.InvalidateRow(m_row.Index); }

		/// <summary>The next or previous data row, or null at either end.</summary>
		public UltraGridRow GetSibling(SiblingRow which)
		{
			RowsCollection rows = m_grid.Rows;
			int i = m_row.Index + (which == SiblingRow.Next ? 1 : -1);
			return i < 0 || i >= rows.Count ? null : rows[i];
		}

		internal UltraGrid Grid { get { return m_grid; } }
	}

	public class CellsCollection
	{
		private UltraGridRow m_row;
		internal CellsCollection(UltraGridRow row) { m_row = row; }

		/// <summary>The cell by column key, without regard to case.</summary>
		public UltraGridCell this[string key]
		{
			get { return new UltraGridCell(m_row, m_row.Grid.DisplayLayout.Bands[0].Columns[key]); }
		}

		public UltraGridCell this[int index]
		{
			get { return new UltraGridCell(m_row, m_row.Grid.DisplayLayout.Bands[0].Columns[index]); }
		}
	}

	public class UltraGridCell
	{
		private UltraGridRow m_row;
		private UltraGridColumn m_column;

		internal UltraGridCell(UltraGridRow row, UltraGridColumn column) { m_row = row; m_column = column; }

		public UltraGridRow Row { get { return m_row; } }
		public UltraGridColumn Column { get { return m_column; } }

		private DataGridViewCell Cell { get { return m_row.m_row.Cells[m_column.m_col.Index]; } }

		/// <summary>The bound value (DBNull when the field is empty); set writes it to the data source.</summary>
		public object Value
		{
			get { return Cell.Value; }
			set
			{
				Cell.Value = value;
				if (m_row.Index >= 0) m_row.Grid.InvalidateCell(m_column.m_col.Index, m_row.Index);
			}
		}

		/// <summary>The text shown in the cell.</summary>
		public string Text { get { return Convert.ToString(Cell.FormattedValue); } }
	}

	//---------------------------------------------------------------------
	// The cell that becomes a drop-down when its column has a value list
	//---------------------------------------------------------------------
	internal class GridCell : DataGridViewTextBoxCell
	{
		internal const int ButtonWidth = 16;

		private UltraGridColumn GridColumn { get { return OwningColumn == null ? null : OwningColumn.Tag as UltraGridColumn; } }

		// The list of a column with a ValueList or Style DropDown; null for a plain text cell.
		internal List<KeyValuePair<object, string>> Items()
		{
			UltraGridColumn c = GridColumn;
			if (c == null || (c.Style != ColumnStyle.DropDown && c.ValueList == null)) return null;
			IValueItems items = c.Items();
			return items == null ? new List<KeyValuePair<object, string>>() : items.Items();
		}

		public override Type EditType { get { return Items() != null ? typeof(DropDownEditor) : base.EditType; } }

		public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
		{
			List<KeyValuePair<object, string>> items = Items();
			DropDownEditor dd = DataGridView.EditingControl as DropDownEditor;
			if (items == null || dd == null) { base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle); return; }
			dd.m_loading = true;
			dd.EditingControlDataGridView = DataGridView;
			dd.Items.Clear();
			foreach (KeyValuePair<object, string> kv in items) dd.Items.Add(kv.Value);
			dd.Text = Convert.ToString(initialFormattedValue);
			dd.EditingControlValueChanged = false;
			dd.m_loading = false;
		}

		// Values in the list show as their text.
		protected override object GetFormattedValue(object value, int rowIndex, ref DataGridViewCellStyle cellStyle, TypeConverter valueTypeConverter, TypeConverter formattedValueTypeConverter, DataGridViewDataErrorContexts context)
		{
			List<KeyValuePair<object, string>> items = Items();
			if (items != null && value != null && value != DBNull.Value)
				foreach (KeyValuePair<object, string> kv in items)
					if (SameValue(kv.Key, value)) return kv.Value;
			return base.GetFormattedValue(value, rowIndex, ref cellStyle, valueTypeConverter, formattedValueTypeConverter, context);
		}

		// A text from the list stores its value; other text is converted as typed.
		public override object ParseFormattedValue(object formattedValue, DataGridViewCellStyle cellStyle, TypeConverter formattedValueTypeConverter, TypeConverter valueTypeConverter)
		{
			List<KeyValuePair<object, string>> items = Items();
			string text = Convert.ToString(formattedValue);
			if (items != null)
			{
				foreach (KeyValuePair<object, string> kv in items)
					if (kv.Value == text) return ToValueType(kv.Key);
			}
			if (text == "") return DBNull.Value;
			return base.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter);
		}

		private object ToValueType(object v)
		{
			Type t = ValueType;
			if (v == null || v == DBNull.Value || t == null || t == typeof(object) || t.IsInstanceOfType(v) || !(v is IConvertible)) return v;
			return Convert.ChangeType(v, t, CultureInfo.CurrentCulture);
		}

		internal static bool SameValue(object a, object b)
		{
			if (a == null || b == null || a == DBNull.Value || b == DBNull.Value) return false;
			if (a.Equals(b)) return true;
			if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string))
			{
				try { return Convert.ToDouble(a, CultureInfo.InvariantCulture) == Convert.ToDouble(b, CultureInfo.InvariantCulture); }
				catch (Exception) { }
			}
			return Convert.ToString(a) == Convert.ToString(b);
		}

		// The drop-down button at the right of the cell.
		protected override void Paint(Graphics graphics, Rectangle clipBounds, Rectangle cellBounds, int rowIndex, DataGridViewElementStates cellState, object value, object formattedValue, string errorText, DataGridViewCellStyle cellStyle, DataGridViewAdvancedBorderStyle advancedBorderStyle, DataGridViewPaintParts paintParts)
		{
			base.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts);
			UltraGridColumn c = GridColumn;
			if (c == null || Items() == null || IsInEditMode) return;
			if (c.ButtonDisplayStyle != ButtonDisplayStyle.Always && (DataGridView == null || DataGridView.CurrentCell != this)) return;
			Rectangle b = new Rectangle(cellBounds.Right - ButtonWidth - 1, cellBounds.Top + 1, ButtonWidth, cellBounds.Height - 3);
			if (b.Width > 0 && b.Height > 0) ControlPaint.DrawComboButton(graphics, b, ButtonState.Normal);
		}
	}

	// The editable combo box that edits a drop-down cell.
	internal class DropDownEditor : ComboBox, IDataGridViewEditingControl
	{
		internal bool m_loading;

		public DropDownEditor()
		{
			DropDownStyle = ComboBoxStyle.DropDown;
			TabStop = false;
		}

		public DataGridView EditingControlDataGridView { get; set; }
		public object EditingControlFormattedValue { get { return Text; } set { Text = Convert.ToString(value); } }
		public int EditingControlRowIndex { get; set; }
		public bool EditingControlValueChanged { get; set; }
		public Cursor EditingPanelCursor { get { return Cursors.Default; } }
		public bool RepositionEditingControlOnValueChange { get { return false; } }

		public void ApplyCellStyleToEditingControl(DataGridViewCellStyle dataGridViewCellStyle)
		{
			Font = dataGridViewCellStyle.Font;
		}

		public bool EditingControlWantsInputKey(Keys keyData, bool dataGridViewWantsInputKey)
		{
			switch (keyData & Keys.KeyCode)
			{
				case Keys.Left: case Keys.Right: case Keys.Home: case Keys.End: case Keys.F4:
					return true;
				case Keys.Up: case Keys.Down: case Keys.PageUp: case Keys.PageDown: case Keys.Enter: case Keys.Escape:
					return DroppedDown;
			}
			return !dataGridViewWantsInputKey;
		}

		public object GetEditingControlFormattedValue(DataGridViewDataErrorContexts context) { return Text; }

		public void PrepareEditingControlForEdit(bool selectAll) { if (selectAll) SelectAll(); }

		protected override void OnTextChanged(EventArgs e)
		{
			if (!m_loading) EditingControlValueChanged = true;
			base.OnTextChanged(e);
		}
	}
}
