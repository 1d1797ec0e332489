/*
 * A checkbox that tracks whether its checked state changed since its last reset, and carries a
 * data field name. Any CheckedChanged event sets the change flag. _Clear applies the configured
 * default state first and resets the flag afterwards, so the reset itself is not counted as a
 * change.
 */
using System;
using System.Windows.Forms;

namespace DBE
{
    public class ClassCheckBox:CheckBox,IDBEDataControl
    {
        string m_DataField;
        bool m_bIsChanged;
        /// <summary>
        /// The state _Clear restores; false unless _ClearChecked is set.
        /// </summary>
        bool m_bClearIsChecked;
        public ClassCheckBox()
        {
            m_bIsChanged = false;
            m_bClearIsChecked = false;
            this.CheckedChanged += new System.EventHandler(this.OnCheckedChanged);
        }

        public void _Clear()
        {
            if (m_bClearIsChecked)
            {
                this.Checked = true;
            }
            else
            {
                this.Checked = false;
            }

            m_bIsChanged = false;
        }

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
        /// <summary>
        /// Return is replaced by a Tab keystroke, so Enter moves focus to the next control;
        /// returning true stops the Return from being handled further.
        /// </summary>
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData == Keys.Return)
            {
                SendKeys.Send("{TAB}");
                return true;
            }
            else
            {
                return base.ProcessCmdKey(ref msg, keyData);
            }
        }
        private void InitializeComponent()
        {
        }

        private void OnCheckedChanged(object sender, EventArgs e)
        {
            if (!m_bIsChanged)
            {
                m_bIsChanged = true;
            }
        }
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

    }
}
