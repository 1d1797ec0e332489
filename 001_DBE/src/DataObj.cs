using System;


using System.Collections;

using System.Windows.Forms;
using Infragistics.Win.UltraWinGrid;


using System.Data;
using System.Data.OleDb;

using System.Data.Odbc;


/*
DataObj.cs
  Object for binding data to Controls

Usage:

  1) CreateObject
	 private ClassDataObj o_;
	 o_ = new ClassDataObj(ado)
  2) AddCtontrols
	 o_.AddControl(m_txtjmeno);
	 o_.AddControl(m_txtadresa);
	 o_.AddControl(m_chkblokovankartu);
     ...
     Add all controls to be manipulated in this method 
  3) SaveControlList 
	 o_.SaveControlList();
	 
     Save data from the controls to the DataRow
  4) ShowControls
	 o_.ShowControls();

     Shows data in controls from DataRow
*/

namespace DBE
{


	/************************************
	 *  Object for binding to Controls
	 *************************************/
	public class ClassDataObj
	{
		private ArrayList objList;
		private string m_PK;
		private DataRow m_row;
		private rec_state m_RecordState;
		private rec_state m_RecordState_Last;
		private CUniAdo ado;


		/*********
		 * save data values
		 * @dt: data table
		 * @tableName_: the name of the table to update
		 * @primaryKey: the name of PK column
		 * @cols: the array of column names - do not include the primary key
		 *        columns names, they are automaticaly added:
		 *        update:  [primary_key] = ? -- values are taken from data table
		 *        insert:  [primary_key] - but the new value is initialized in the data table (only if DBNull, or empty)
		***********/
		public bool SaveData(DataTable dt, string tableName_, string PrimaryKey, string[] cols = null, IDataAdapter dataAdapter = null)
		{
			try
			{
				// dataAdapter is ODBC ?
				if (dataAdapter is OdbcDataAdapter)
				{
					// Only ODBC and OLE DB adapters are handled. Any other adapter returns true
					// without saving.
					OdbcDataAdapter da = (OdbcDataAdapter)dataAdapter;
					da.InsertCommand = (OdbcCommand) ado.CreateInsCommand(dt, tableName_, PrimaryKey, cols);
					da.UpdateCommand = (OdbcCommand) ado.CreateUpdCommand(dt, tableName_, PrimaryKey, cols);
					da.DeleteCommand = (OdbcCommand) ado.CreateDelCommand(dt, tableName_, PrimaryKey);
					// for insert - take new ID (=PK)
					m_SaveData_PrimaryKey = PrimaryKey;
					da.RowUpdated += new OdbcRowUpdatedEventHandler(OnOdbcRowUpdate);
					da.Update(dt);
					m_SaveData_PrimaryKey = "";
				}

				// dataAdapter is OLEDB ?
				if (dataAdapter is OleDbDataAdapter)
				{
					OleDbDataAdapter da = (OleDbDataAdapter)dataAdapter;
					da.InsertCommand = (OleDbCommand) ado.CreateInsCommand(dt, tableName_, PrimaryKey, cols);
					da.UpdateCommand = (OleDbCommand) ado.CreateUpdCommand(dt, tableName_, PrimaryKey, cols);
					da.DeleteCommand = (OleDbCommand) ado.CreateDelCommand(dt, tableName_, PrimaryKey);
					// for insert - take new ID (=PK)
					m_SaveData_PrimaryKey = PrimaryKey;
					da.RowUpdated += new OleDbRowUpdatedEventHandler(OnOleDbRowUpdate);
					da.Update(dt);
					m_SaveData_PrimaryKey = "";
				}
			}
			catch (Exception ex)
			{
				cs.ShowError(ex, "ClassDataObj - SaveData");
				return false;
			}
			return true;
		}

		
		/*****
		 * after insert - take new PK value
		*******/
		string m_SaveData_PrimaryKey = "";
		private void OnOleDbRowUpdate(object sender, System.Data.OleDb.OleDbRowUpdatedEventArgs e)
		{
			if (e.StatementType == System.Data.StatementType.Insert)
			{
				try
				{
					// get PK
					e.Row[m_SaveData_PrimaryKey] = ado.ExecuteScalar("SELECT @@Identity");
				}
				catch (Exception ex)
				{
					cs.ShowError(ex, "ClassDataObj - OnOdbcRowUpdate");
				}
			}
		}


		
		/*****
		 * after insert - take new PK value
		*******/
		private void OnOdbcRowUpdate(object sender, OdbcRowUpdatedEventArgs e)
		{
			if (e.StatementType == System.Data.StatementType.Insert)
			{
				try
				{
					// get PK
					e.Row[m_SaveData_PrimaryKey] = ado.ExecuteScalar("SELECT @@Identity");
				}
				catch (Exception ex)
				{
					cs.ShowError(ex, "ClassDataObj - OnOdbcRowUpdate");
				}
			}
		}
	


		/************************
		 * on grid PosChanged
		********************/
		public DataRow OnDataGridPosChanged(UltraGrid grd)
		{
			// A null active row means a fresh record, so the controls are cleared and RecordState
			// becomes ADD.
			this.m_row = DBE.cs.GetActiveRow(grd);
			if (this.m_row == null)
			{
				// ciste nove, vycisti policka rubrik
				this.ClearControls();
			}
			else
				ShowControls();
			
			return this.m_row;
		}
		
		
		
		/*************************
		 * get  current DataRow
		 * *************************/
		public DataRow ROW
		{
			get { return this.m_row; }
			set { this.m_row = value; }
		}

		
		/************************
		 *  PK property
		********************/
		public string PK
		{
			get { return m_PK; }
			set { this.m_PK = value; }
		}


		
		/***************************
		 *  constructor
		***************************/
		public ClassDataObj(CUniAdo ado_)
		{
			this.ado = ado_;
			objList = new ArrayList(20);
			// A new object starts in ADD state until a row is shown or saved.
			this.RecordState = rec_state.ADD;
		}


		/***************************
		 * Add Control
		***************************/
		public void AddControl(System.Object ctrl_)
		{
			this.objList.Add(ctrl_);

			// The checks are separate ifs, not else-ifs, so a control matching several types gets
			// each handler.
			if (ctrl_ is ClassTextBox)
			{
				ClassTextBox txt = ctrl_ as ClassTextBox;
				txt.TextChanged += new EventHandler(OnTxtChanged);
			}
			if (ctrl_ is ClassCheckBox)
			{
				ClassCheckBox chk = ctrl_ as ClassCheckBox;
				chk.CheckedChanged += new EventHandler(OnCheckBoxChanged);
			}
			if (ctrl_ is ClassCombo)
			{
				ClassCombo combo = ctrl_ as ClassCombo;
				combo.SelectedIndexChanged += new EventHandler(OnComboChanged);
			}
			if (ctrl_ is ClassRadio)
			{
				ClassRadio radio = ctrl_ as ClassRadio;
				radio.CheckedChanged += new EventHandler(OnRadioChanged);
			}
		}


		private void OnTxtChanged(object sender, EventArgs e)
		{
			this.KickControlChangedEvent();
		}

		private void OnCheckBoxChanged(object sender, EventArgs e)
		{
			this.KickControlChangedEvent();
		}

		private void OnComboChanged(object sender, EventArgs e)
		{
			this.KickControlChangedEvent();
		}

		private void OnRadioChanged(object sender, EventArgs e)
		{
			this.KickControlChangedEvent();
		}

		// nastartuj udalost
		private bool IsWorking;
		private void KickControlChangedEvent()
		{
			// IsWorking is true while code fills or clears the controls, so those programmatic
			// changes do not fire ControlValueChanged.
			if (this.IsWorking)
				return;
	
			if (this.ControlValueChanged != null)
				this.ControlValueChanged(this, EventArgs.Empty);
		}


		/************************
		 * Record State
		*************************/
		public rec_state RecordState
		{
			get { return m_RecordState;}
			set { m_RecordState = value;}
		}

		
		/************************
		 * last Record State
		*************************/
		public rec_state RecordStateLast
		{
			get { return m_RecordState_Last;}
			set { m_RecordState_Last = value;}
		}




		/******************
		  * returns true if any control in the list is changed
		  * **************/
		public bool IsChanged()
		{	ClassTextBox TB; 
			ClassCheckBox ChB;
			ClassCombo Cmb;
			ClassRadio Rd;
			

			foreach ( System.Object obj in objList)
			{
				if  (obj is ClassTextBox) 
				{
					TB = obj as ClassTextBox;
					if (TB._IsChanged)
						return (true); 
				}
				if (obj is ClassCheckBox) 
				{
					 ChB = obj as ClassCheckBox;
					if (ChB._IsChanged) 
						return (true);
				}
				if (obj is ClassCombo) 
				{
					Cmb = obj as ClassCombo;
					if (Cmb._IsChanged)
						return (true); 
				}
				if (obj is ClassRadio) 
				{
					Rd = obj as ClassRadio;
					if (Rd._IsChanged)
						return (true); 
				}
			}

			return false;
		}

			
		/******************
		 * accept changes - force is changed to false
		 * **************/
		public void AcceptChanges()
		{	
			ClassTextBox TB; 
			ClassCheckBox ChB;
			ClassCombo Cmb;
			ClassRadio Rd;

			foreach ( System.Object obj in objList)
			{
				if  (obj is ClassTextBox) 
				{
					TB = obj as ClassTextBox;
					TB._IsChanged = false;
				}
				if (obj is ClassCheckBox) 
				{
					 ChB = obj as ClassCheckBox;
					 ChB._IsChanged = false;
				}
				if (obj is ClassCombo) 
				{
					Cmb = obj as ClassCombo;
					 Cmb._IsChanged = false;
				}
				if (obj is ClassRadio) 
				{
					Rd = obj as ClassRadio;
					 Rd._IsChanged = false;
				}
			}
		}
		/******************
		  * clear all controls
		  * *************/
		public void ClearControls()
		{	
			// The previous state is kept so callers can tell what state the record was in before
			// the clear.
			RecordStateLast = RecordState;
			IsWorking = true;

			ClassTextBox TB; 
			ClassCheckBox ChB;
			ClassCombo Cmb;
			Label lb;
			ClassRadio Rd;

		    foreach ( System.Object obj in objList)
			{
			   if  (obj is ClassTextBox) 
			   {
					 TB = obj as ClassTextBox;
					 TB._Clear();
				}
				if (obj is ClassCheckBox) 
				{
					 ChB = obj as ClassCheckBox;
					 ChB._Clear();
				}
				if (obj is ClassCombo) 
				{
					 Cmb = obj as ClassCombo;
					 Cmb._Clear();
				}
				// This also matches ClassLabel, whose Text and Tag are cleared while its _value is
				// kept.
				if (obj is Label) 
				{
					lb = obj as Label;
					lb.Tag = "";
					lb.Text = "";
				}
				if (obj is ClassRadio) 
				{
					 Rd = obj as ClassRadio;
					 Rd._Clear();
				}
			}
			m_RecordState = rec_state.ADD;
			IsWorking = false;
		}

		
		/*******************
		 * ulozit data do m_data_row
		 ********************/
		public void SaveControlList()
		{
			this.SaveControlList(this.m_row);
		}



		/*******************
		 * ulozit data do predaneho radku
		 ********************/
		public void SaveControlList(DataRow row)
		{
			// With no row passed and no current row there is nothing to write to, so the controls
			// are only cleared.
			if (row == null)
			{
				// neni zadany, pouzij m_data_row
				if (this.m_row == null)
				{
					// nic nemam, vycisti
					this.ClearControls();
					return;
				}
		
				row = this.m_row;
			}
			else
			{
				// v gridech muzu byt dataRow ustaveny na smazany radek, pak "smaznout" vsechny controly
				if (row.RowState == DataRowState.Deleted)
				{
					this.m_row = null;
					this.ClearControls();
					return;
				}
			}
			RecordStateLast = RecordState;

			ClassLabel Lbl;
			ClassTextBox TB; 
			ClassCheckBox ChB;
			ClassCombo Cmb;
			ClassList cl_;
			ClassRadio Rd;
			
			foreach (System.Object obj in this.objList)
			{
				if (obj is ClassLabel)
				{
					Lbl = obj as ClassLabel;
					// Labels write their stored _value, not their Text.
					row[Lbl._DataField] = Lbl._value;
					Lbl._IsChanged = false;
				}

				if (obj is ClassTextBox)
				{
					TB = obj as ClassTextBox;
					row[TB._DataField] = TB._GetValue();
					TB._IsChanged = false;
				}

				if (obj is ClassCheckBox)
				{
					ChB = obj as ClassCheckBox;
					if (ChB.Checked == true) 
						row[ChB._DataField] = 1;  // do neprohlizete typ boolean, pak vstup radku pres controls nefunguje
					else
						row[ChB._DataField] = 0;
					ChB._IsChanged = false;
				}
				
				if (obj is ClassCombo)
				{
					Cmb = obj as ClassCombo;
					// save the value from database or the text from combobox
					if (Cmb._ComboSaveMember == ClassCombo.enComboSaveMember.SaveValue)
					{
						// an editable combo writes only a value the user gave it, also a typed one
						// that is not among its items; otherwise the field keeps its value
						if (Cmb.DropDownStyle != ComboBoxStyle.DropDown)
							row[Cmb._DataField] = Cmb._GetSelItemDBVAL(); 
						else if (Cmb._IsChanged)
							row[Cmb._DataField] = (Cmb.SelectedItem == null && !Cmb.Text.Equals("")) ? Cmb.Text : Cmb._GetSelItemDBVAL();
					}
					else
					{
						cl_ = (ClassList)Cmb.SelectedItem;
						if (cl_ == null)
						{
							if (Cmb.Text.Equals(""))
								row[Cmb._DataField] = DBNull.Value;
							else
								row[Cmb._DataField] = Cmb.Text;
						}
						else	
							row[Cmb._DataField] = cl_.TEXT;
					}
					Cmb._IsChanged = false;
				}

				if (obj is ClassRadio)
				{
					Rd = obj as ClassRadio;
					// uloz podle cehcked property
					if (Rd.Checked)
						row[Rd._DataField] = Rd._CheckedValue;
					else
						row[Rd._DataField] = Rd._NotCheckedValue;

					Rd._IsChanged = false;
				}
			}
		
			// After saving, the record counts as EDIT until it is cleared.
			m_RecordState = rec_state.EDIT;
		}

		/************
		 * 
		 *  Show DataColumn data in controls
		 * **********/
		public void ShowControls()
		{
			this.ShowControls(this.m_row);
		}



		/*******************
		 * zobrazit data z predaneho radku
		 ********************/
		public void ShowControls(DataRow row)
		{
			if (row != null) 
				m_row = row;
	
			RecordStateLast = RecordState;
			// Assigning values below raises control change events, which IsWorking suppresses.
			IsWorking = true;

			try 
			{

				ClassLabel Lbl;
                ClassTextBox TB; 
				ClassCheckBox ChB;
				ClassCombo Cmb;
				bool found;
				String TextVal;
				ClassRadio Rd;

				foreach (System.Object obj in objList)
				{
					// labels
					if  (obj is ClassLabel) 
					{
                        Lbl = obj as ClassLabel;
						Lbl._value = row[Lbl._DataField]; 
					}
					// textbox
					if (obj is ClassTextBox) 
					{
                        TB = obj as ClassTextBox;
						TB._SetValue( cs.nlTXT(row[TB._DataField]) );
                    }					
					// checkboxes
					if (obj is ClassCheckBox) 
					{
                        ChB = obj as ClassCheckBox;
						// null  -- unchecked
						if (row[ChB._DataField] == DBNull.Value)
							ChB.Checked = false;
						else 
						{
							//  1 or true -- checked
							if ( ( cs.nlTXT(row[ChB._DataField]) == "1") || (cs.nlTXT(row[ChB._DataField]) == "True") )
								ChB.Checked = true;
							else	 // unchecked
								ChB.Checked = false;                                                                
						}
					}						
                                            
					//  comboboxes
					if (obj is ClassCombo) 
					{
                        Cmb = obj as ClassCombo;
						// set as data are saved -- save member or text
						if (Cmb._ComboSaveMember == ClassCombo.enComboSaveMember.SaveValue)
						{
							// an editable combo shows a value that is not among its items as its text
							if (!Cmb._SetItemByVAL(cs.nlTXT(row[Cmb._DataField])) && Cmb.DropDownStyle == ComboBoxStyle.DropDown)
								Cmb.Text = cs.nlTXT(row[Cmb._DataField]);
						}
						else
						{
							// set by text, combosavemember is text
							found = false;
							TextVal = cs.nlTXT(row[Cmb._DataField]);
							// In text mode, a value not found among the items is still shown as
							// free text in the combo.
							if ( Cmb.Items.Count > 0)
							{
								// combo has items
								foreach (ClassList cl_ in Cmb.Items)
								{
									if (cl_.TEXT == TextVal) 
									{
										// found in items - select it
										Cmb.SelectedItem = cl_;
										found = true;
										break;
									}
								}
								// not found in item <- enter unhounded value
								if ( !found)
									Cmb.Text = cs.nlTXT(row[Cmb._DataField]);
							}	// end if Cmb.Items.Count > 0
							else
								// no items, enter unhounded value
								Cmb.Text = cs.nlTXT(row[Cmb._DataField]);
                        } // end if combo saves text
                     }
	
					// Radio
					if (obj is ClassRadio) 
					{
                        Rd = obj as ClassRadio;
						// null  -- unchecked
						if (row[Rd._DataField] == DBNull.Value)
							Rd.Checked = false;   
						else 
						{
							// The comparison is on text. Only an exact match with _CheckedValue
							// checks the radio.
							if ( cs.nlTXT(row[Rd._DataField]) == Rd._CheckedValue )
								Rd.Checked = true;
							else
								Rd.Checked = false; 
						}
                     }
                 }

            }
			catch (Exception ex)
			{
				// The flag is reset before the error message so the handling does not leave events
				// suppressed.
				IsWorking = false;
				cs.ShowError(ex,"ShowControls");
			}

			m_RecordState = rec_state.EDIT;
			IsWorking = false;
		}


		public event ControlValueChangedDelegate ControlValueChanged;
		public delegate void ControlValueChangedDelegate(object sender, EventArgs e);
	
	}

}
