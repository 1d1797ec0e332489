using System;

namespace DBE
{
    /// <summary>
    /// Summary description for ClassCombo.
    /// </summary>
    public class ClassCombo : System.Windows.Forms.ComboBox, IDBEDataControl
    {
        /// <summary>
        /// Chooses whether a caller stores the item text or the item value. The default is
        /// SaveValue.
        /// </summary>
        public enum enComboSaveMember : int
        {
            SaveText, SaveValue,
            Text = SaveText, Value = SaveValue
        }

        private string m_DataField;
        private enComboSaveMember m_SaveMember;
        private bool m_bIsChanged;
        private int m_ClearItem;

        public ClassCombo()
        {
            // These names must match the ClassList members holding the display text and the value.
            this.DisplayMember = "TEXT";
            this.ValueMember = "VAL";

            m_bIsChanged = false;
            m_ClearItem = -1;
            m_SaveMember = enComboSaveMember.SaveValue;

            this.SelectedIndexChanged += new EventHandler(OnSelectedIndexChanged);
            // typing changes it as well (setting Text by code raises no KeyPress)
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(OnSelectedIndexChanged);

        }

        public enComboSaveMember _ComboSaveMember
        {
            get { return m_SaveMember; }
            set { m_SaveMember = value; }
        }

        public int _ClearItem
        {
            get { return m_ClearItem; }
            set { m_ClearItem = value; }
        }


        /// <summary>
        /// Resets the selection to m_ClearItem, or to none when it is -1. Changing the index raises
        /// SelectedIndexChanged and sets the flag, so the changed flag is cleared last.
        /// </summary>
        public void _Clear()
        {
            if (m_ClearItem == -1)
                this.SelectedIndex = -1;
            else
                this.SelectedIndex = m_ClearItem;

            // Only an editable combo can hold free text that does not match an item, so only that
            // kind has its text cleared.
            if (m_ClearItem == -1 && this.DropDownStyle == System.Windows.Forms.ComboBoxStyle.DropDown)
                this.Text = "";
            m_bIsChanged = false;
        }

        public bool _IsChanged
        {
            get { return m_bIsChanged; }
            set { m_bIsChanged = value; }
        }

        /// <summary>
        /// We can use Enter Key to Tab
        /// </summary>
        protected override bool ProcessCmdKey(ref System.Windows.Forms.Message msg, System.Windows.Forms.Keys keyData)
        {
            // Enter is handled here rather than in KeyPress because the combo uses Return itself
            // to close its drop-down.
            if (keyData == System.Windows.Forms.Keys.Return)
            {
                System.Windows.Forms.SendKeys.Send("{TAB}");
                return true;
            }
            return base.ProcessCmdKey(ref msg, keyData);
        }
        #region IDBEDataControl Members

        public string _DataField
        {
            get { return m_DataField; }
            set { m_DataField = value; }
        }


        /// <summary>
        /// Adds rows to the existing items and does not clear them first, so calling it twice
        /// duplicates every entry.
        /// </summary>
        public bool _Recordset(CUniAdo ado, string sql_, string TXTColumn, string VALColumn)
        {
            if (ado == null)
                return false;

            System.Data.IDataReader reader;
            if (!ado.GetReader(sql_, out reader))
                return false;

            while (reader.Read())
            {
                ClassList clist = new ClassList(reader[TXTColumn].ToString(), reader[VALColumn].ToString());
                this.Items.Add(clist);
            }
            reader.Close();

            return true;
        }


        /// <summary>
        /// Set the selected item with the text param
        /// </summary>
        /// <param name="txt_">text which need to be set</param>
        /// <returns>Set or not</returns>
        public bool _SetItemByTEXTC(string txt_)
        {
            foreach (ClassList cList in this.Items)
            {
                if (cList.TEXT == txt_)
                {
                    this.SelectedItem = cList;
                    // Setting SelectedItem raises SelectedIndexChanged, which sets the flag. It is
                    // reset here so loading a record does not count as a user edit.
                    this._IsChanged = false;
                    return true;
                }
            }
            this.SelectedItem = null;
            this._IsChanged = false;
            return false;
        }

        /// <summary>
        /// Set the selected item with the value which has to be displayed on the combo box
        /// </summary>
        /// <param name="val_">text to be set</param>
        /// <returns>Set or not</returns>
        public bool _SetItemByVAL(string val_)
        {
            foreach (ClassList cList in this.Items)
            {
                if (cList.VAL == val_)
                {
                    this.SelectedItem = cList;
                    this._IsChanged = false;
                    return true;
                }
            }
            this.SelectedItem = null;
            this._IsChanged = false;
            return false;
        }

        /// <summary>
        /// Get the Selected Value of the combo box.
        /// </summary>
        /// <returns>Selected Value.if nothing is selected then return null</returns>
        public object _GetSelItemVAL()
        {

            // SelectedItem stays non-null for an item that is not a ClassList, and then the `as`
            // cast gives null and the next line throws.
            if (this.SelectedItem == null)
                return null;
            ClassList clist = this.SelectedItem as ClassList;
            return clist.VAL;
        }
        public object _GetSelItemDBVAL()
        {

            // Gives DBNull instead of null so it can be passed straight in as a database parameter
            // value.
            if (this.SelectedItem == null)
                return DBNull.Value;
            ClassList clist = this.SelectedItem as ClassList;
            return clist.VAL;
        }

        /// <summary>
        /// Get the selected text form the combo box
        /// </summary>
        /// <returns>Selected text</returns>
        public object _GetSeltemTEXT()
        {

            if (this.SelectedItem == null)
                return null;
            ClassList clist = this.SelectedItem as ClassList;
            return clist.TEXT;
        }

        #endregion

        private void InitializeComponent()
        {

        }
        /// <summary>
        /// Any index change sets the flag, including changes made in code. The _Set methods and
        /// _Clear reset it afterwards.
        /// </summary>
        private void OnSelectedIndexChanged(object sender, EventArgs e)
        {
            if (!m_bIsChanged)
            {
                m_bIsChanged = true;
            }
        }
    }
}
