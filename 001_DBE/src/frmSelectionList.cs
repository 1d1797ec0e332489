/*
 * Shows one table of m_ds, named by m_MappingName, as read-only rows in a grid so the user can
 * pick one. A derived form sets m_ds and m_MappingName and then calls UserInit. UserInit loads the
 * view and restores the window position saved in the registry for that mapping name. FilterData
 * replaces the view with a filtered one and rebinds the grid. OK or a double-click stores the
 * highlighted row in m_SelectedRow and calls the virtual OnSelect before closing. OnClosing saves
 * the position again.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;
using System.Data;
using System.Data.Odbc;
using Infragistics.Win.UltraWinGrid;
using Microsoft.Win32;

namespace DBE
{
	/// <summary>
	/// Summary for frmSelectionList
	/// </summary>

	public class frmSelectionList : System.Windows.Forms.Form
	{
		//-----------------------------------------------------------------
		#region User declarations
		//-----------------------------------------------------------------

		protected rec_state 					m_STATE;
		protected Color 						m_Color;
		protected string 						m_SqlString;
		protected string 						m_MappingName;
		protected DataSet 						m_ds;
		protected object 						m_da;
		protected DataView 						dvData;
		protected Button 						btnOK;
		protected Button 						btnCancel;
		protected System.Collections.ArrayList 	m_EditBoxListForChangeColor = new System.Collections.ArrayList();
		protected System.Collections.ArrayList 	m_aList 					= new System.Collections.ArrayList();
		//
		// Je-li SelectForm které form použil
		// 'DataRowView' m_SelectedRow Pokud je NULL tak není vybráno žádné nebo byl form vyvolán "Escape"
		//
		public enum enTypeTextField : byte {Text, Numeric, Date};
	
		protected DataRowView	 				m_SelectedRow;

		/// <summary>
		/// Set only by the one-argument constructor; the code here stores it but does not read it.
		/// </summary>
		public object 			gTargetObj;	
		public string 			gPassArgString;
		public UltraGrid 		grdGrid;

		
		//---------------- CONSTRUCTOR ------------------------------------

		public frmSelectionList()
		{			
			InitializeComponent();			
        }
		//---------------- CONSTRUCTOR ------------------------------------
		public frmSelectionList(object gTargetObj_)
		{
			this.gTargetObj = gTargetObj_;			
			InitializeComponent();
		}
		#endregion
		//-----------------------------------------------------------------
		#region Windows Form Designer generated code
		//-----------------------------------------------------------------
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>		
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		//-------------------------------------------------------
		private System.ComponentModel.Container components;

		//-------------------------------------------------------
		private void InitializeComponent()
		{
			this.btnOK = new System.Windows.Forms.Button();
			this.btnCancel = new System.Windows.Forms.Button();
			grdGrid = new Infragistics.Win.UltraWinGrid.UltraGrid();
			((System.ComponentModel.ISupportInitialize)(this.grdGrid)).BeginInit();
			this.SuspendLayout();
			// 
			// btnOK
			// 
			this.btnOK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.btnOK.Location = new System.Drawing.Point(257, 5);
			this.btnOK.Name = "btnOK";
			this.btnOK.Size = new System.Drawing.Size(120, 28);
			this.btnOK.TabIndex = 11;
			this.btnOK.Text = "OK";
			this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
			// 
			// btnCancel
			// 
			this.btnCancel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.btnCancel.Location = new System.Drawing.Point(134, 5);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.Size = new System.Drawing.Size(120, 28);
			this.btnCancel.TabIndex = 12;
			this.btnCancel.Text = "Zrušit";
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// grdGrid
			// 
			this.grdGrid.Location = new System.Drawing.Point(2, 38);
			this.grdGrid.Name = "grdGrid";
			this.grdGrid.Size = new System.Drawing.Size(374, 376);
			this.grdGrid.TabIndex = 13;
			this.grdGrid.DoubleClick += new System.EventHandler(this.OnGrdDoubleClick);
			// 
			// frmSelectionList
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(378, 414);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.grdGrid,
																		  this.btnCancel,
																		  this.btnOK});
			this.Name = "frmSelectionList";
			this.Text = "Výběrový dialog";
			this.Load += new System.EventHandler(this.frmSelectionList_Load);
			((System.ComponentModel.ISupportInitialize)(this.grdGrid)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion
		//-----------------------------------------------------------------
		#region Methods
		//-----------------------------------------------------------------

        // Event method OnSelect
        //---------------------------------------------------------------------
        protected virtual void OnSelect() 
		{
			
		}

        // Metoda pridani Sloupce
        //---------------------------------------------------------------------
		protected void AddColumn(string MapName_ , string Caption_, int Width_, bool ChangeTextBoxColor_)
		{
			
		}

		// Metoda nacitani grdGridy
		//---------------------------------------------------------------------
		protected void LoadData()
		{
			// Needs m_ds and m_MappingName set first; any failure is shown in a message box, and
			// dvData keeps its previous value.
			try
			{
				//
				// Vytvoreni noveho dataview a naplneni dat
				//
				dvData = new DataView(m_ds.Tables[m_MappingName]);
				//
				// Init Dataview
				//				
				InitDataView();
			}
			catch (Exception e)
			{
				MessageBox.Show(e.Message + "   " + e.Source + "   ");
			}
		}

        //---------------------------------------------------------------------
        protected void InitDataView() 
		{
			// The view is made read-only so the grid cannot add, edit or delete rows, and it is
			// rebound each time dvData is replaced with a new view.
			dvData.AllowDelete = false;
			dvData.AllowNew = false;
			dvData.AllowEdit = false;
			this.grdGrid.DataSource = this.dvData;
		} 

        // Metoda filtrace dat
        //---------------------------------------------------------------------
        protected void FilterData(string dataField_, string value_, enTypeTextField TypeOfField_) 
		{
			//
			// Sestaveni 'RowFilter'
			//
			string ls = "";
			// Text builds a prefix match: value Ab gives field LIKE 'Ab*'; single quotes are
			// doubled so O'Neil stays one literal, and null counts as empty.
			if (TypeOfField_ == enTypeTextField.Text) ls = dataField_ + " LIKE '" + (value_ ?? "").Replace("'", "''") + "*'";
			// Numeric compares for equality with the value as given, e.g. Id = 42; Date matches
			// neither branch, so the filter stays empty and every row is shown.
			if (TypeOfField_ == enTypeTextField.Numeric) ls = dataField_ + " = " + value_ ;

			//
			// Filtrace
			//
			try 
			{
				// OriginalRows shows the original versions of rows; if this throws, dvData keeps
				// the old view and InitDataView below rebinds that one.
				dvData = new DataView(m_ds.Tables[m_MappingName], ls, "", DataViewRowState.OriginalRows);
			}      
			catch (Exception e) 
			{          
				MessageBox.Show(e.Message);
			}      		
      
			//
			// Init Dataview
			//
			InitDataView();

		}		

		// Metoda UserInit
		//-------------------------------------------------------
		protected virtual void UserInit()
		{
						
			try
			{
				this.LoadData();
			}
			catch (Exception e)
			{
				MessageBox.Show(e.Message + "   " + e.Source + "   ");
			}
						
			// Reads the position that OnClosing saved for this mapping name; if the key does not
			// exist, the form keeps its default position.
			RegistryKey KeyRoot   = Registry.CurrentUser.OpenSubKey("SOFTWARE\\RALRIRO Dorlelix\\ISV"); 
			if (KeyRoot != null)
			{   
				try
				{
					if (KeyRoot.GetValue("frmSelectionTop" +this.m_MappingName) != null)
					{
						string ls = KeyRoot.GetValue("frmSelectionLeft" +this.m_MappingName).ToString();
						this.Left = System.Convert.ToInt32(ls);
					}

					if (KeyRoot.GetValue("frmSelectionLeft" +this.m_MappingName) != null)
					{
						string ls = KeyRoot.GetValue("frmSelectionTop" +this.m_MappingName).ToString();
						if (ls != null) this.Top = System.Convert.ToInt32(ls);
					}
				}
				catch (Exception e)
				{
					// Errors while reading or converting the stored values are only reported, and
					// the form stays where it is.
					MessageBox.Show(e.Message.ToString());				
				}
			}
				
		}

		// Event method OnClosing
		//-----------------------------------------------------------------
		protected override void OnClosing(System.ComponentModel.CancelEventArgs e)
		{
			try
			{
				// Opened writable because CreateSubKey below opens or creates each level of the
				// path.
				RegistryKey KeyRoot   = Registry.CurrentUser.OpenSubKey("Software", true); 
            
				if (KeyRoot == null)
					return;

				RegistryKey Software  = KeyRoot.CreateSubKey("RALRIRO Dorlelix");
				if (Software == null)
					return;

				RegistryKey RALRIRO       = Software.CreateSubKey("ISV");       
				if (RALRIRO == null)
					return;

				// Names carry the mapping name so each list keeps its own position, e.g.
				// frmSelectionLeftCustomers; values are stored as strings that UserInit converts
				// back with Convert.ToInt32.
				RALRIRO.SetValue("frmSelectionLeft" +this.m_MappingName, this.Left.ToString());
				RALRIRO.SetValue("frmSelectionTop" +this.m_MappingName, this.Top.ToString());

			}
			catch (Exception Err)
			{
				MessageBox.Show (Err.Message);
			}
		}
		#endregion
		//-----------------------------------------------------------------
		#region Event

		// Event method btnOK_Click
		//-----------------
		private void btnOK_Click(object sender, System.EventArgs e)
		{
			OnOK();
		}

		// Event method btnCancel_Click		
		//-----------------
		private void btnCancel_Click(object sender, System.EventArgs e)
		{
			// Closes without setting m_SelectedRow, so a caller sees no selection.
			Close();
		}

		//----------------
		private void frmSelectionList_Load(object sender, System.EventArgs e)
		{
		}

		//------------
		private void OnGrdDoubleClick(object sender, System.EventArgs e)
		{
			// A double-click on the grid has the same effect as the OK button.
			OnOK();			
		}
		#endregion Event
		//-----------------------------------------------------------------

		// Event method OnOK
		//-------------------
		private void OnOK()
		{	
			// Neni zaznam
			if (this.BindingContext[dvData].Count < 1) {Close(); return;}
			// The binding position follows the grid's active row, so this takes the highlighted
			// row; an empty view has already closed on the line above, so the index is always
			// valid here.
			this.m_SelectedRow = dvData[this.BindingContext[dvData].Position]; 
			// OnSelect runs before Close so an override can still use m_SelectedRow while the form
			// is open.
			if (m_SelectedRow != null) {OnSelect(); Close(); }
			else Close();
		}
	}
}
