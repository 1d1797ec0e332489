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
			using (frmMaterialList frm = new frmMaterialList(ado))
			{
				int rows = 0;
				object name = null;
				Exception error = null;
				// the user double-clicks the fourth row
				frm.Shown += delegate
				{
					try
					{
						rows = frm.grdGrid.Rows.Count;
						frm.grdGrid.Rows[3].Activate();
						name = frm.grdGrid.Rows[3].Cells["Nazev_Materialu"].Value;
						typeof(Control).GetMethod("OnDoubleClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(frm.grdGrid, new object[] { EventArgs.Empty });
					}
					catch (Exception ex) { error = ex; }
					// a pick closes the list; closed here if it did not
					if (frm.Visible) frm.Close();
				};
				frm.ShowDialog();

				Assert.Null(error);
				Assert.Equal(ado.ExecuteScalar("SELECT COUNT(*) FROM Material"), rows.ToString());
				Assert.NotNull(frm.Chosen);
				Assert.Equal(name, frm.Chosen["Nazev_Materialu"]);
			}
		}
	}
}
