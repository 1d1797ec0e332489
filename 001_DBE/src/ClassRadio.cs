/*
 * Radio button that a ClassDataObj binds to one DataRow column: saving writes _CheckedValue or
 * _NotCheckedValue into the column named by _DataField, and showing checks the button only when
 * the column text equals _CheckedValue. Every CheckedChanged sets the change flag, which
 * ClassDataObj reads and resets. _Clear returns the button to the _ClearChecked state.
 */
using System;
using System.Windows.Forms;

namespace DBE
{
	/***********************************************
	 *   RadioButton with DB engine support
	*************************************************/
	public class ClassRadio : System.Windows.Forms.RadioButton, IDBEDataControl
	{
		private string m_DataField;
		private string m_CheckedValue;
		private string m_NotCheckedValue;
		// used by ClassDataObj - set by user
		private bool m_bIsChanged;
		/// <summary>
		/// Checked state that _Clear restores, so a form can default one radio in a group to
		/// checked.
		/// </summary>
		private bool m_bClearIsChecked;

		public ClassRadio()
		{
			m_bIsChanged = false;
			m_bClearIsChecked = false;
			this.CheckedChanged += new EventHandler(this.OnCheckedChanged);
		}

		/**************************************
		 *  _Clear
		***************************************/
		public void _Clear()
		{
			if (m_bClearIsChecked)
				this.Checked = true;
			else
				this.Checked = false;

			// Setting Checked above raises CheckedChanged, which sets the flag, so it must be
			// reset after that, not before.
			m_bIsChanged = false;
		}

		/**************************************
		 * public _clearChecked
		***************************************/
		public bool _ClearChecked
		{
			get 
			{
				return m_bClearIsChecked;
			}
			set 
			{
				m_bClearIsChecked = value;
			}
		}
 


		/**************************************
		 *  _IsChanged
		***************************************/
		public bool _IsChanged
		{
			get 
			{
				return m_bIsChanged;
			}
			set 
			{
				 m_bIsChanged = value;
			}
		}

		/*
		 *  send TAB when Enter hit
		 */
		protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
		{
			if (keyData == Keys.Enter)
			{
				// Enter moves focus to the next control; returning true marks the key handled so
				// the base class never sees it.
				SendKeys.Send("{TAB}");
				return true;
			}

			return base.ProcessCmdKey (ref msg, keyData);
		}
		

		private void InitializeComponent()
		{
		}


		/*****************************
		 *  changed
		***********************/
		private void OnCheckedChanged(object sender, EventArgs e)
		{
			 // The flag only goes from false to true here; only _Clear, the _IsChanged setter or
			 // ClassDataObj set it back.
			 if ( ! m_bIsChanged) 
				 m_bIsChanged = true;
		}		

		/**************************************
		 *  _DataField
		***************************************/
		public string _DataField
		{
			get 
			{
				return m_DataField; 
			}
			set 
			{ 
				m_DataField = value; 
			}
		}

		/**************************************
		 *  _CheckedValue
		***************************************/
		public string _CheckedValue
		{
			get 
			{
				return m_CheckedValue; 
			}
			set 
			{ 
				m_CheckedValue = value; 
			}
		}


		/**************************************
		 *  _NotCheckedValue
		***************************************/
		public string _NotCheckedValue
		{
			get 
			{
				return m_NotCheckedValue; 
			}
			set 
			{ 
				m_NotCheckedValue = value; 
			}
		}


	}
}
