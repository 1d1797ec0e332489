/*
 * Tests ClassDataObj.SaveData against a fresh TempDb copy. Three tests load a table and its
 * adapter with GetDataTable, change or add rows, save them, and read each stored value back with
 * ReadBack. The last test checks only how a date box turns its text into a value.
 */
using System;
using System.Data;
using DBE;
using Xunit;

namespace DBE.Tests
{
	// ClassDataObj.SaveData: the rows of a DataTable written back with the commands CUniAdo makes.
	public class SaveDataTests : TempDb
	{
		DataTable dt;
		IDbDataAdapter da;

		[Fact]
		public void Inserted_row_gets_its_new_key()
		{
			ado.GetDataTable("SELECT Pk_Material, Nazev_Materialu FROM Material", out dt, out da);
			// The key stays DBNull, yet after the save the row must hold the highest Pk_Material,
			// so SaveData has to write the generated key back into the row.
			DataRow row = dt.Rows.Add(DBNull.Value, "Konopná izolace");

			Assert.True(new ClassDataObj(ado).SaveData(dt, "Material", "Pk_Material", new string[] { "Nazev_Materialu" }, da));
			Assert.Equal(ado.ExecuteScalar("SELECT MAX(Pk_Material) FROM Material"), row["Pk_Material"].ToString());
			Assert.Equal("Konopná izolace", ReadBack("Material", "Pk_Material", row["Pk_Material"], "Nazev_Materialu"));
		}

		// all columns, as the price list saves them
		[Fact]
		public void Column_named_with_space_and_parentheses_saves()
		{
			ado.GetDataTable("SELECT * FROM Cenik", out dt, out da);
			dt.Rows[0]["Cena (Kc/m2)"] = 123.5;
			DataRow added = dt.Rows.Add();
			added["Fk_Material"] = 3;
			added["Cena (Kc/m2)"] = 77.25;

			Assert.True(new ClassDataObj(ado).SaveData(dt, "Cenik", "Pk_Cenik", null, da));
			Assert.Equal(123.5, Convert.ToDouble(ReadBack("Cenik", "Pk_Cenik", dt.Rows[0]["Pk_Cenik"], "Cena (Kc/m2)")));
			Assert.Equal(77.25, Convert.ToDouble(ReadBack("Cenik", "Pk_Cenik", added["Pk_Cenik"], "Cena (Kc/m2)")));
		}

		[Fact]
		public void Empty_text_box_with_en0_saves_0()
		{
			ado.GetDataTable("SELECT Pk_Material, Hustota FROM Material", out dt, out da);
			ClassTextBox txt = new ClassTextBox();
			txt._DataField = "Hustota";
			txt._ConvertEmptyValue = ClassTextBox.enEmptyValue.en0;
			ClassDataObj ctrl = new ClassDataObj(ado);
			ctrl.AddControl(txt);
			// ShowControls fills the box from the row. Once the box is emptied, SaveControlList
			// writes it back, and en0 turns the empty text into a 0 that SaveData stores.
			ctrl.ShowControls(dt.Rows[0]);
			Assert.NotEqual("", txt.Text);

			txt.Text = "";
			ctrl.SaveControlList(dt.Rows[0]);
			Assert.True(ctrl.SaveData(dt, "Material", "Pk_Material", null, da));
			Assert.Equal(0.0, Convert.ToDouble(ReadBack("Material", "Pk_Material", dt.Rows[0]["Pk_Material"], "Hustota")));
		}

		// a date box holding a date that doesn't exist or isn't finished yet gives null
		[Fact]
		public void Date_box_with_impossible_or_unfinished_date_gives_null()
		{
			ClassTextBox txt = new ClassTextBox();
			txt._EntryType = ClassTextBox.enEntryType.DateShort;
			// Day 0, month 0, an empty month and a missing year all fail. 29.2.2000 passes because
			// 2000, being divisible by 400, is a leap year, and the text comes back as typed.
			foreach (string text in new string[] { "0.5.2020", "5.0.2020", "1..2020", "1.2." })
			{
				txt.Text = text;
				Assert.Equal(DBNull.Value, txt._GetValue());
			}
			txt.Text = "29.2.2000";
			Assert.Equal("29.2.2000", txt._GetValue());
		}
	}
}
