/*
 * A plain holder pairing display text with a value, plus up to three optional extra strings. The
 * constructor overloads fill the first two, three, four or five fields in order. Fields that are
 * not passed stay null, and every field can be changed later through its property.
 */
using System.Windows.Forms;

namespace DBE
{
    public class ClassList2
    {
        public ClassList2(string text_, string value_)
        {
            m_TEXT = text_;
            m_VAL = value_;
        }
        /// <summary>
        /// For example, new ClassList2("A", "1", "x", "y") gives PARAM1 "x" and PARAM2 "y", and
        /// PARAM3 stays null.
        /// </summary>
        public ClassList2(string text_, string value_,string param1_,string param2_)
        {
            m_TEXT = text_;
            m_VAL = value_;
            m_Param1 = param1_;
            m_Param2 = param2_;
        }
        /// <summary>
        /// This three-argument form sets only PARAM1, leaving PARAM2 and PARAM3 null.
        /// </summary>
        public ClassList2(string text_, string value_, string param1_)
        {
            m_TEXT = text_;
            m_VAL = value_;
            m_Param1 = param1_;
        }
        public ClassList2(string text_, string value_, string param1_, string param2_,string param3_)
        {
            m_TEXT = text_;
            m_VAL = value_;
            m_Param1 = param1_;
            m_Param2 = param2_;
            m_Param3 = param3_;
        }
        string m_VAL;
        string m_TEXT;
        string m_Param1;
        string m_Param2;
        string m_Param3;
        public string PARAM1
        {
            get
            {
                return m_Param1;
            }
            set
            {
                m_Param1 = value;
            }
        }
        public string PARAM2
        {
            get
            {
                return m_Param2;
            }
            set
            {
                m_Param2 = value;
            }
        }
        public string PARAM3
        {
            get
            {
                return m_Param3;
            }
            set
            {
                m_Param3 = value;
            }
        }
        public string VAL
        {
            set
            {
                m_VAL = value;
            }
            get
            {
                return m_VAL;
            }
        }
        public string TEXT
        {
            get
            {
                return m_TEXT;
            }
            set
            {
                m_TEXT = value;
            }
        }
    }
}
