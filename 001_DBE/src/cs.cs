/*
 * Static helpers for the Windows Forms screens: reading the data row behind an Infragistics grid's
 * active row, filling ClassCombo with ClassList items, writing dates as text in dotted, Access and
 * MySQL orders, turning database values that may be DBNull into defaults, checking d.m.y date
 * strings and showing errors. A set of KeyPress handlers is meant to be called from a control's
 * KeyPress event with its sender and arguments; they limit length or allow only digits, swallow
 * keys by setting Handled with a beep, and most of them turn Enter into a Tab to move focus.
 * IsNumeric and Left are the building blocks that the converters, the handlers and IsDate share.
 */
using System;
using System.Windows.Forms;

namespace DBE
{
	/// <summary>
    /// Summary description for cs.
    /// </summary>
	public class cs 
	{
        /// <summary>
        /// The explicit cast needs the grid bound to a DataTable or DataView, whose rows are
        /// DataRowView objects; another list type throws InvalidCastException. Null is returned
        /// when no row is active or the row has no list object.
        /// </summary>
        public static System.Data.DataRow GetActiveRow(Infragistics.Win.UltraWinGrid.UltraGrid  grd_)
        {
            if (grd_.ActiveRow == null)
                return null;

            //Return current row in grid as a datarowview.
            System.Data.DataRowView drv = (System.Data.DataRowView)grd_.ActiveRow.ListObject;
            if (null == drv)
                return null;
            return drv.Row;
        }

        /// <summary>
        /// Items are ClassList objects, which ClassCombo's lookup and getter methods cast back to.
        /// </summary>
        public static void cboAddItem(ClassCombo cbo, string Text_, string Value_)
        {
            ClassList cbs = new ClassList(Text_, Value_);
            cbo.Items.Add(cbs);
        }


        public static void cboAddItem(ClassCombo cbo, string Text_, string Value_, string Param1_)
        {
            ClassList cbs = new ClassList(Text_, Value_, Param1_);
            cbo.Items.Add(cbs);
        }



        /// <summary>
        /// Day first with no zero padding: day 5 of month 3 gives "5.3." followed by the year.
        /// </summary>
        public static string GetDateFromDateTimePicker(DateTimePicker dtp)
        {
            /// 10.10.2007 yyyy
            return dtp.Value.Day.ToString() + "." + dtp.Value.Month.ToString() + "." + dtp.Value.Year.ToString();
        }


        /// <summary>
        /// Month first with slashes and no padding: day 5 of month 3 gives "3/5/" followed by the
        /// year.
        /// </summary>
        public static string GetDateFromDateTimePickerAccess(DateTimePicker dtp)
        {
            /// 10/10/2007 yyyy
            return dtp.Value.Month.ToString() + "/" + dtp.Value.Day.ToString() + "/" + dtp.Value.Year.ToString();
        }

        /// <summary>
        /// Year first with dashes and unpadded parts: month 3, day 5 gives the year followed by
        /// "-3-5".
        /// </summary>
        public static string GetDateFromDateTimePickerMySQL(DateTimePicker dtp)
        {
            /// 2007-10-10 yyyy
            return dtp.Value.Year.ToString() + "-" + dtp.Value.Month.ToString() + "-" + dtp.Value.Day.ToString();
        }


        /// <summary>
        /// Same day.month.year form as GetDateFromDateTimePicker, taken from a plain DateTime.
        /// </summary>
        public static string GetDateFromValue(DateTime dtp)
        {
            return dtp.Day.ToString() + "." + dtp.Month.ToString() + "." + dtp.Year.ToString();
        }

        /// <summary>
        /// DBNull, blank text and anything holding a non-digit character give 0. Only trailing
        /// spaces are trimmed, so "42 " gives 42, while " 42", "12.5" and "-3" give 0.
        /// </summary>
        public static double nlNUM(object val_)
        {
            if (val_ == DBNull.Value)
                return 0;

            string str = val_.ToString();
            str = str.TrimEnd(' ');

            if (str == "")
                return 0;

            if (!IsNumeric(str))
                return 0;

            return (System.Convert.ToDouble(str));
        }


        /// <summary>
        /// Same checks as nlNUM but with -1 as the fallback, so a stored 0 can be told apart from a
        /// missing or non-numeric value.
        /// </summary>
        public static double nlNUM1(object val_)
        {
            if (val_ == DBNull.Value)
                return -1;

            string str = val_.ToString();
            str = str.TrimEnd(' ');

            if (str == "")
                return -1;

            if (!IsNumeric(str))
                return -1;

            return (System.Convert.ToDouble(str));
        }


        /// <summary>
        /// DBNull becomes "" and trailing spaces are cut; leading spaces stay.
        /// </summary>
        public static string nlTXT(object val_)
        {
            if (val_ == DBNull.Value)
                return "";
            string str = val_.ToString();
            str = str.TrimEnd(' ');
            return (str);
        }

        /// <summary>
        /// DBNull gives "" for txt, -1 for cbo, false for chk and 0 for num. Other values pass
        /// through unchanged, except txt, which becomes a string, and chk, handled below. A type_
        /// outside these four falls through to the final "".
        /// </summary>
        public static object nl(object val_, enCTRL type_)
        {
            if (DBNull.Value == val_)
            {
                switch (type_)
                {
                    case enCTRL.txt:
                        return "";
                    case enCTRL.cbo:
                        return -1;
                    case enCTRL.chk:
                        return false;
                    case enCTRL.num:
                        return 0;
                }
            }
            else
            {
                switch (type_)
                {
                    case enCTRL.txt:
                        return val_.ToString();
                    case enCTRL.cbo:
                        return val_;
                    case enCTRL.chk:
                        // The check case mixes return types: "1" or a bool true gives the int -1,
                        // "true" gives the int 0, and anything else gives the bool false. Callers
                        // have to allow for both int and bool.
                        if (val_.ToString() == "1" || (val_ is bool && (bool)val_))
                            return -1;
                        if (val_.ToString() == "true")
                            return 0;
                        return false;
                    case enCTRL.num:
                        return val_;
                }
            }
            return "";
        }

        //_Enter to tab operation
        public static void EnterToTab(KeyPressEventArgs keyargs)
        {
            // KeyChar 13 is Enter; marking it handled keeps the control from processing it, and
            // the sent Tab moves focus to the next control.
            if (keyargs.KeyChar == (char)13)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
                SendKeys.Send("{TAB}");
                return;
            }
        }


        //_TextBox for Enter Operation
        public static void EBoxTextNoEnter(object obj, KeyPressEventArgs keyargs, short Text_Length)
        {
            short iIndex = System.Convert.ToInt16(keyargs.KeyChar);
            TextBox tb = (TextBox)obj;

            // Codes 0 to 19, which include Backspace (8) and Enter (13), pass without a length
            // check.
            if (keyargs.KeyChar < 20)
                return;
            if (keyargs.KeyChar == 8)
                return;
            // With text selected the keystroke replaces the selection, so the length cannot grow
            // and the limit is skipped. Example: Text_Length 5, text "abcde" and no selection
            // swallow the next letter with a beep.
            if (tb.SelectionLength > 0)
                return;

            if (tb.Text.Length >= Text_Length)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
            }
        }


        //_TextBox for Enter Operation
        public static void EBoxText(object obj, KeyPressEventArgs keyargs, short Text_Length)
        {
            // Enter is swallowed and turned into a Tab; every other key gets the same length limit
            // as EBoxTextNoEnter.
            if (keyargs.KeyChar == (char)13)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
                System.Media.SystemSounds.Beep.Play();
                SendKeys.Send("{TAB}");
                return;
            }
            short iIndex = System.Convert.ToInt16(keyargs.KeyChar);
            TextBox tb = (TextBox)obj;

            if (keyargs.KeyChar < 20)
                return;
            if (keyargs.KeyChar == 8)
                return;
            if (tb.SelectionLength > 0)
                return;

            if (tb.Text.Length >= Text_Length)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
            }
        }


        /// <summary>
        /// Copies at most Len characters from the start; a shorter string comes back whole, and a
        /// Len of 0 or less gives "". Example: Left("abc", 5) is "abc".
        /// </summary>
        public static string Left(string str, int Len)
        {
            string rs = "";
            char ch;
            for (int i = 0; i < Len; i++)
            {
                if (str.Length <= i)
                {
                    return rs;
                }
                ch = str[i];
                rs += ch.ToString();
            }
            return rs;
        }


        //_ComboBox Find Value when user enters the text.
        public static void cboFIND(object obj, KeyPressEventArgs keyargs)
        {
            ComboBox cb = (ComboBox)obj;

            if (keyargs.KeyChar == (char)13)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
                SendKeys.Send("{TAB}");
                return;
            }
            short iIndex = System.Convert.ToInt16(keyargs.KeyChar);
            if (iIndex < 20)
                return;

            // Only the text before the caret is used. The key being pressed is not in cb.Text yet,
            // so it is appended to that prefix for the search.
            string strTemp = Left(cb.Text, cb.SelectionStart) + keyargs.KeyChar.ToString();

            int i;
            // FindString is case-insensitive and returns the index of the first item starting with
            // strTemp, or -1, in which case the key is not handled and reaches the combo box as
            // usual.
            i = cb.FindString(strTemp);

            //'It means we found one text which is begined from srtTemp
            if (i != -1)
            {
                // Example: items "Apple" and "Apricot", text "A" with the caret at 1, key 'p':
                // strTemp is "Ap", "Apple" is selected, and the caret goes after "Ap" with the
                // rest selected, so the suggested remainder is highlighted for the next key.
                cb.SelectedIndex = i;
                cb.Text = cb.Text;
                cb.SelectionStart = strTemp.Length;
                cb.SelectionLength = cb.Text.Length;
                // Once a match is found the key is swallowed, because the selected item's text
                // already holds the typed character.
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
            }
        }

        /// <summary>
        /// For ACCESS every '.' becomes ','. For example "12.50" gives "12,50". Any other provider
        /// gets the price as it is.
        /// </summary>
        public static string GetPriceByProvider(string price, CPublicVaiables.enProvider DBprovider)
        {
            int iLen = price.Length;
            string txt = "";
            char ch;
            switch (DBprovider)
            {
                case CPublicVaiables.enProvider.ACCESS:
                    for (int i = 0; i < iLen; i++)
                    {
                        ch = price[i];
                        if (ch == '.')
                            txt += ',';
                        else
                            txt += ch.ToString();
                    }
                    break;
                default:
                    txt = price;
                    break;
            }
            return txt;
        }

        //_TextBox for Enter Operation
        public static void EBoxNumber(object obj, KeyPressEventArgs keyargs, short Text_Length)
        {
            if (keyargs.KeyChar == (char)13)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
                SendKeys.Send("{TAB}");
                return;
            }

            short iIndex = System.Convert.ToInt16(keyargs.KeyChar);
            TextBox tb = (TextBox)obj;

            if (keyargs.KeyChar < 20)
                return;

            // The decimal point and comma pass, as in EBoxPrice: the program's number fields also
            // hold decimals (a conductivity of 0,18).
            if ((keyargs.KeyChar.ToString() == ".") || (keyargs.KeyChar.ToString() == ","))
                return;

            // A non-digit is swallowed, but the method still goes on to the length check, which
            // can only set Handled again. Dots and commas returned earlier, so they are accepted
            // even in a full box. Example: Text_Length 3 with "12" accepts '3' and then blocks
            // '4'.
            if (!(IsNumeric(keyargs.KeyChar.ToString())))
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
            }

            if (tb.SelectionLength > 0)
                return;

            if (tb.Text.Length >= Text_Length)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
            }
        }

        //_TextBox for Enter Operation
        public static void EBoxPrice(object obj, KeyPressEventArgs keyargs, short Text_Length)
        {
            if (keyargs.KeyChar == (char)13)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
                SendKeys.Send("{TAB}");
                return;
            }

            short iIndex = System.Convert.ToInt16(keyargs.KeyChar);
            TextBox tb = (TextBox)obj;

            if (keyargs.KeyChar < 20)
                return;

            // Unlike EBoxNumber, a dot or comma is accepted only while the text is shorter than
            // Text_Length; at the limit it is swallowed and then also fails IsNumeric below.
            if ((keyargs.KeyChar.ToString() == ".") || (keyargs.KeyChar.ToString() == ","))
            {
                if (tb.Text.Length >= Text_Length)
                {
                    keyargs.Handled = true;
                    System.Media.SystemSounds.Beep.Play();
                }
                else
                    return;
            }

            if (!(IsNumeric(keyargs.KeyChar.ToString())))
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
            }

            if (tb.SelectionLength > 0)
                return;

            if (tb.Text.Length >= Text_Length)
            {
                keyargs.Handled = true;
                System.Media.SystemSounds.Beep.Play();
            }
        }

        /// <summary>
        /// Accepts only characters that char.IsNumber counts as numeric, which includes digits of
        /// other scripts; signs, separators and spaces fail, and the empty string returns true, so
        /// callers test for "" themselves.
        /// </summary>
        public static bool IsNumeric(string str)
        {
            int iLen = str.Length;
            for (int i = 0; i < iLen; i++)
            {
                if (!(char.IsNumber(str, i)))
                    return false;
            }
            return true;
        }

        /// <summary>
        /// Checks a d.m.y string; text after the first space following the year is ignored.
        /// Example: "12.3.84 9:30" gives i1 2, i2 4 and i3 7, so day "12", month "3" and year "84".
        /// </summary>
        public static bool IsDate(string str)
        {
            int i1 = str.IndexOf('.', 0, str.Length);
            // If there is no first dot, i1 is -1, so this search starts at 0 and the i1 test below
            // rejects the string.
            int i2 = str.IndexOf('.', i1 + 1, str.Length - (i1 + 1));
            int i3 = str.IndexOf(' ', i2 + 1, str.Length - (i2 + 1));

            string dtemp, mtemp, ytemp;

            // Check date,month,year fideling.
            if (i3 < 1)
                i3 = str.Length;

            // A missing dot, or a leading dot that leaves the day empty, fails here because each
            // index must be at least 1.
            if (i1 < 1 || i2 < 1)
                return false;

            dtemp = str.Substring(0, i1);
            if (!IsNumeric(dtemp))
                return false;

            mtemp = str.Substring(i1 + 1, i2 - i1 - 1);
            if (mtemp == "" || !IsNumeric(mtemp))
                return false;

            int mmm;
            // Month must be from 1 to 12, and day 0 is rejected.
            mmm = System.Convert.ToInt32(mtemp);
            if (mmm < 1 || mmm > 12 || System.Convert.ToInt32(dtemp) < 1)
                return false;

            ytemp = str.Substring(i2 + 1, i3 - i2 - 1);
            if (ytemp == "" || !IsNumeric(ytemp))
                return false;

            // Years above 3000 fail; there is no lower bound, so year 0 passes.
            if (System.Convert.ToInt32(ytemp) > 3000)
                return false;

            if (mmm == 2)
            {
                // The year > 0 test is needed because DateTime.IsLeapYear throws for years below
                // 1; year 0 falls to the 28-day limit.
                if (System.Convert.ToInt32(ytemp) > 0 && System.DateTime.IsLeapYear(System.Convert.ToInt32(ytemp)))
                {
                    if (System.Convert.ToInt32(dtemp) > 29)
                        return false;
                }
                else
                {
                    if (System.Convert.ToInt32(dtemp) > 28)
                        return false;
                }
            }

            // This switch also runs for February, where its 30-day limit rejects nothing the check
            // above passed.
            switch (mmm)
            {
                case 1:
                case 3:
                case 5:
                case 7:
                case 8:
                case 10:
                case 12:
                    if (System.Convert.ToInt32(dtemp) > 31)
                        return false;
                    break;
                default:
                    if (System.Convert.ToInt32(dtemp) > 30)
                        return false;
                    break;
            }

            return true;
        }

		/// <summary>
		/// Shows the exception's message, source and stack trace in a box titled "Application
		/// error".
		/// </summary>
		public static void ShowError(Exception ex,string Procedure_Name)
		{
			string strMessage = "Description: " + ex.Message + "\r\n" +
				"Source: " + ex.Source + "\r\n" + ex.StackTrace;
			
			MessageBox.Show(strMessage,"Application error");
		}
    }
}
