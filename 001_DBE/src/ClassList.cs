using System.Windows.Forms;

namespace DBE
{
	/***********************************************
	 * class ClassList for using as items in Combobox
	*************************************************/
	public class ClassList
	{
		private string m_VAL;
		private string m_TEXT;
		private string m_Param1;

		// constructor
		public ClassList(string text_, string value_)
		{
			// TEXT is the shown caption and VAL is the value stored in the database. Combos in
			// text-save mode write TEXT instead.
			this.m_TEXT = text_;
			this.m_VAL = value_;
		}

		// constructor with parameter
		public ClassList(string text_, string value_, string param1_)
		{
			this.m_TEXT = text_;
			this.m_VAL = value_;
			this.m_Param1 = param1_;
		}

		// param1 property
		public string PARAM1
		{
			get
			{
                return m_Param1;
			}
			set
			{
				this.m_Param1 = value;
			}
		}


		// VAL property
		public string VAL
		{
			get
			{
                return m_VAL;
			}
			set
			{
				 this.m_VAL = value;
			}
		}


		// TEXT property
		public string TEXT
		{
			get
			{
				return  m_TEXT;
			}
			set
			{
				this.m_TEXT = value;
			}
		}

	} // end of ClassList

}
