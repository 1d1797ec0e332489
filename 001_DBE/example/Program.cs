using System;
using System.Data;
using System.IO;
using System.Windows.Forms;

/*
Example of DBE: the user picks a material of the Materialy database in DBE's selection list,
the program prints the row picked.

  mono DBE.Example.exe ["<ODBC connection string>"]

Without an argument it opens 002_Strecha/lang/Cesky/Materialy.mdb through the Jet ODBC stand-in
002_Strecha/bin/libjetodbc.so of the folder it was built in.
*/

namespace DBE.Example
{
	/************************************
	 *  Selection list of the table Material
	 *************************************/
	public class frmMaterialList : frmSelectionList
	{
		// the row picked (by double-click or OK); null when the list was closed without a pick
		public DataRowView Chosen;

		public frmMaterialList(CUniAdo ado)
		{
			m_MappingName = "Material";
			ado.GetDS("SELECT Pk_Material, Nazev_Materialu, Souc_Tepelne_Vodivosti FROM Material ORDER BY Nazev_Materialu", out m_ds, m_MappingName);
			UserInit();
		}

		protected override void OnSelect()
		{
			Chosen = m_SelectedRow;
		}
	}


	static class Program
	{
		[STAThread]
		static void Main(string[] args)
		{
			CUniAdo ado = new CUniAdo(CUniAdo.enProvider.ODBC, args.Length > 0 ? args[0] : ConnectString());
			if (!ado.Connect())
				return;

			using (frmMaterialList frm = new frmMaterialList(ado))
			{
				frm.ShowDialog();
				if (frm.Chosen != null)
					Console.WriteLine(string.Join(" | ", frm.Chosen.Row.ItemArray));
			}
			ado.DisConnect();
		}

		// Materialy.mdb through libjetodbc.so, found in the folder above this exe that holds 002_Strecha
		static string ConnectString()
		{
			DirectoryInfo dir = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
			while (!Directory.Exists(Path.Combine(dir.FullName, "002_Strecha")))
				dir = dir.Parent;
			string app = Path.Combine(dir.FullName, "002_Strecha");
			return "Driver=" + Path.Combine(app, "bin/libjetodbc.so") + ";Database=" + Path.Combine(app, "lang/Cesky/Materialy.mdb");
		}
	}
}
