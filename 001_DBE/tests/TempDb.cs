using System;
using System.Data;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DBE;
using Timer = System.Windows.Forms.Timer;
using Xunit;

namespace DBE.Tests
{
	/************************************
	 *  A temp copy of the shipped Materialy.mdb, opened with CUniAdo through the Jet ODBC stand-in
	 *  (002_Strecha/bin/libjetodbc.so); one per test
	 *************************************/
	public class TempDb : IDisposable
	{
		protected readonly string m_Dir = Path.Combine(Path.GetTempPath(), "dbe-tests-" + Guid.NewGuid().ToString("N"));
		protected readonly CUniAdo ado;
		readonly Timer m_Watch = new Timer();

		public TempDb()
		{
			string app = Path.Combine(Repo(), "002_Strecha");
			string driver = Path.Combine(app, "bin/libjetodbc.so");
			// DBE shows a failed connect in a message box, so a missing driver is caught here first
			Assert.True(File.Exists(driver), driver + " is missing: run ./build.sh");
			Directory.CreateDirectory(m_Dir);
			File.Copy(Path.Combine(app, "lang/Cesky/Materialy.mdb"), Path.Combine(m_Dir, "Materialy.mdb"));
			ado = new CUniAdo(CUniAdo.enProvider.ODBC, "Driver=" + driver + ";Database=" + Path.Combine(m_Dir, "Materialy.mdb"));
			// DBE shows its failures in message boxes: each is printed and closed, so the test fails instead of waiting
			m_Watch.Tick += delegate
			{
				foreach (Form f in Application.OpenForms)
					if (f.GetType().Name == "MessageBoxForm")
					{
						Console.WriteLine("DBE: " + f.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(f));
						f.Close();
						break;
					}
			};
			m_Watch.Start();
			Assert.True(ado.Connect());
		}

		public void Dispose()
		{
			m_Watch.Dispose();
			ado.DisConnect();
			Directory.Delete(m_Dir, true);
		}

		// the folder holding 002_Strecha: above the test dll, or above this source file when the
		// build put the dll elsewhere (-p:BuildTag)
		static string Repo([CallerFilePath] string src = "")
		{
			foreach (string start in new string[] { Path.GetDirectoryName(typeof(TempDb).Assembly.Location), Path.GetDirectoryName(src) })
				for (DirectoryInfo d = new DirectoryInfo(start); d != null; d = d.Parent)
					if (Directory.Exists(Path.Combine(d.FullName, "002_Strecha")))
						return d.FullName;
			throw new DirectoryNotFoundException("002_Strecha");
		}

		// the value of column col of the row of table whose key pk is key, as the database has it
		protected object ReadBack(string table, string pk, object key, string col)
		{
			IDbCommand cmd = ado.Connection().CreateCommand();
			cmd.CommandText = "SELECT [" + col + "] FROM " + table + " WHERE " + pk + " = ?";
			IDbDataParameter par = cmd.CreateParameter();
			par.Value = key;
			cmd.Parameters.Add(par);
			return cmd.ExecuteScalar();
		}
	}
}
