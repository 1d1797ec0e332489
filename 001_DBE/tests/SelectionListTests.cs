using System;
using System.Reflection;
using System.Windows.Forms;
using DBE.Example;
using Xunit;

namespace DBE.Tests
{
	// The example's job: frmSelectionList lists a table and hands back the row the user picks.
	public class SelectionListTests : TempDb
	{
		[Fact]
		public void Lists_the_table_and_hands_back_the_row_double_clicked()
		{
			frmMaterialList frm = new frmMaterialList(ado);
			frm.Show();
			Application.DoEvents();
			Assert.Equal(ado.ExecuteScalar("SELECT COUNT(*) FROM Material"), frm.grdGrid.Rows.Count.ToString());

			frm.grdGrid.Rows[3].Activate();
			object name = frm.grdGrid.Rows[3].Cells["Nazev_Materialu"].Value;
			// what a double-click on the grid raises
			typeof(Control).GetMethod("OnDoubleClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(frm.grdGrid, new object[] { EventArgs.Empty });
			Application.DoEvents();

			Assert.Equal(name, frm.Chosen["Nazev_Materialu"]);
			Assert.True(frm.IsDisposed);
		}
	}
}
