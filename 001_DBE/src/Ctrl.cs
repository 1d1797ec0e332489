using System;
using System.Windows.Forms;
using System.Data;





/***************************************
  * textBox control for DB engine
***************************************/

namespace DBE
{
	// textbox
	public class ClassTextBox : System.Windows.Forms.TextBox, IDBEDataControl
	{
		private enEntryType m_EntryType;
		private short m_EntryLength;
		private enEmptyValue m_ConvertEmptyValue;

		// for binding
		private string m_DataField;
		// for select all text when focus is got
		private bool m_SelectTextOnGotFocus = true;
		// used by ClassDataObj - set by user
		private bool m_bIsChanged;
		private bool m_bSendTabAfterEnter;

		/// <summary>
		/// Defaults are plain text, 15 characters, Enter moves to the next control, and empty text
		/// is stored as DBNull.
		/// </summary>
		public ClassTextBox()
		{
			this.KeyPress += new KeyPressEventHandler(KP);
			this.Leave+=new EventHandler(this.OnTxtLeave);

			this.m_ConvertEmptyValue = enEmptyValue.DbNull;
			this.m_EntryType = enEntryType.Text;
			this.m_EntryLength = 15;

			// flag for programer
			this.m_bIsChanged = false;
			// pri stistku enter skoci na dalsi radek
			m_bSendTabAfterEnter = true;
		}
		

		private void InitializeComponent()
		{
			this.Enter+=new EventHandler(this.OnEnter);
		}



		/**************************************
		 *  _Clear
		***************************************/
		public void _Clear()
		{
			this.Text = "";
			m_bIsChanged = false;
		}

		/**************************************
		 *  public _SendTabAfterEnter
		***************************************/
		public bool _SendTabAfterEnter
		{
			get 
			{
				return m_bSendTabAfterEnter;
			}
			set 
			{
				 m_bSendTabAfterEnter = value;
			}
		}

		/**************************************
		 *  public _IsChanged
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

		/**************************************
		 *  public _SelectTextOnGotFocus
		***************************************/
		public bool _SelectTextOnGotFocus
		{
			get 
			{
				return m_SelectTextOnGotFocus;
			}
			set 
			{
				m_SelectTextOnGotFocus = value;
			}
		}
		


		/************************************************
		 *  OnLostFocus - kontrola formatu udaje, kdyz neni spravny set empty text
		 * ***********************************************/
		private void OnTxtLeave(object sender,EventArgs e)
		{
			switch (this._EntryType) 
			{
	           case enEntryType.Price:
					try
					{
						// Both '.' and ',' are read as the current decimal separator. For example,
						// "12.50" and "12,50" pass, while "abc" clears the box.
						double.Parse(this.Text.Replace(".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator).Replace(",", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator));
					}
					catch
					{
						this.Text = "";
                    }
                    break;
			}
		}


		public object _GetValue()
		{
			// Empty text becomes DBNull, "" or 0 according to _ConvertEmptyValue, before any
			// type-specific handling.
			if (this.Text.Equals(""))
			{
				if  (this._ConvertEmptyValue == enEmptyValue.DbNull)
					return DBNull.Value;
				else if (this._ConvertEmptyValue == enEmptyValue.en0)
					return 0;
				else
					return "";
			}
	
			// get value - use ClassRecordSet with dataset with data
			if (this._EntryType == enEntryType.DateShort)
			{
				if (cs.IsDate(this.Text) == true)
				{
					DateTime d = Convert.ToDateTime(this.Text);
					// Dates are written as day.month.year with no zero padding. For example, day 5
					// and month 3 give "5.3." followed by the year.
					return d.Day +  "." + d.Month + "." + d.Year;
				}
				else
				{
					// enable send DbNull instead of empty values
					if (this._ConvertEmptyValue == enEmptyValue.DbNull)
						return DBNull.Value;
					else
						return "";
				}
			}
			
			// money - fomatting when saving
			if (this._EntryType == enEntryType.Price)
				return this.Text;
			
			// trim right space
			return this.Text.TrimEnd(' ');
		}


		public void _SetValue(string value_)
		{
			// nastavi hodnotu a najednou u ni zadnou zmenu
			_IsChanged = false;

			// The flag is cleared first. Setting Text raises TextChanged but not KeyPress, so the
			// flag stays false after loading a value.
			if (this._EntryType == enEntryType.DateShort)
			{
				if (cs.IsDate(value_) == true)
				{
					DateTime d = Convert.ToDateTime(value_);
					this.Text = d.Day +  "." + d.Month + "." + d.Year;
				}
				else
					this.Text = "";
			}
			else
				this.Text = value_;
		}




		/***********************
		 *  Key Press event 
		***********************/
		private void KP(object sender, KeyPressEventArgs e)   
		{
			// flag changed (only for control changed)
			if ( ! m_bIsChanged)
				m_bIsChanged = true;

			switch (this._EntryType) 
			{
				case enEntryType.Text :	
					if (m_bSendTabAfterEnter)
						cs.EBoxText(this, e, this._EntryLength);
					else
						cs.EBoxTextNoEnter(this, e, this._EntryLength);
					break;
				case enEntryType.Numeric :	
					cs.EBoxNumber(this, e, this._EntryLength);
					break;
				case enEntryType.Price :	
					cs.EBoxPrice(this, e, this._EntryLength);
					break;
				case enEntryType.DateShort :	
					// DateShort input uses the same key filter as Price.
					cs.EBoxPrice(this, e, this._EntryLength);
					break;
			}
		}


		/***********************
		 *  enter -  select text
		***********************/
		private void OnEnter(object sender, EventArgs e)
		{
			this.SelectAll();
		}





		/**************************
		 *  Public properties
		***************************/

		/**********************************************
		 *  EmpryValue action property
		***********************************************/
		public enEmptyValue _ConvertEmptyValue
		{
			get 
			{
				return this.m_ConvertEmptyValue;
			}
			set 
			{
				 this.m_ConvertEmptyValue = value;
			}
		}
		  
		  
		/**********************************************
		 *  entry type property
		***********************************************/
		public enEntryType _EntryType
		{
			get 
			{
				return this.m_EntryType;
			}
			set
			{
				 this.m_EntryType = value;
			}
		}
		  

		/**********************************************
		 *  entry length property
		***********************************************/
		public short _EntryLength
		{
			get 
			{
				return this.m_EntryLength;
			}
			set
			{
				this.m_EntryLength = value;
			}
		}
		  

		
		/**********************************************
		 *   DataField in DataRow - used for binding
		***********************************************/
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
		  


		/**************************
		 *  Enumerators
		***************************/

		/**********************************************
		 *  EmpryValue action
		***********************************************/
		public enum enEmptyValue 
		{
			/// <summary>
			/// DbNull stores empty text as a database null. EmptyChar stores it as "".
			/// en0 stores it as 0; CONVERT_TO_ZERO is the same.
			/// </summary>
			DbNull,
			EmptyChar,
			en0,
			CONVERT_TO_ZERO = en0
		}

		/**************************
		 *  typ vstupu udaju
		***************************/
		public enum enEntryType
		{
			Text,
			Numeric,
			Price,
			DateShort,
			// other names for the same types: text, number, decimal number
			Str = Text,
			First = Text,
			enInteger = Numeric,
			Number = Price,
			enDouble = Price,
			eDoubles = Price
		}
	
	}


	/***********************************************
	 *   Label with DB engine support
	*************************************************/
	public class ClassLabel : System.Windows.Forms.Label, IDBEDataControl
	{
		// for binding
		private string m_DataField;
		// changed flag
		private bool m_bIsChanged;
		// value in the row -> is used by ClassDataObj
		private object m_Value;

		/// <summary>
		/// _value starts as DBNull, so saving a label that was never shown writes a null to its
		/// field.
		/// </summary>
		public ClassLabel()
		{
			m_bIsChanged = false;
			m_Value = DBNull.Value;
		}

		/**************************************
		 *  _value
		***************************************/
		public object _value
		{
			get 
			{
				return m_Value;
			}
			set 
			{
				 m_Value = value;
			}
		}
		  
		/**************************************
		 *  _Clear
		***************************************/
		public void _Clear()
		{
			// _Clear resets Text and Tag but not _value. The stored row value survives the clear.
			m_bIsChanged = false;
			this.Text = "";
			this.Tag = "";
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

	}
}
