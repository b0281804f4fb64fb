using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace GUI
{
    internal static class JR
    {
        public static ReportingClass.SetupClass CAMSReportingSetup;

        /// <summary>
        /// Compares database info to combo list, finds matching info, 
        /// then selects the ListItem in the combo
        /// </summary>
        /// <param name="cb">Combo object containing list items</param>
        /// <param name="Data">integer value as string from database I want to find in combo</param>
        /// <remarks>data from DB</remarks>
        public static void LoadItemInCombo(ref ComboBox cb, string Data, bool AddAnyway = true)
        {
            // Matching is done on the text of the id, so "007" does not match 7.
            bool found = false;
            int loopTo = cb.Items.Count - 1;
            for (int x = 0; x <= loopTo; x++)
            {
                if (Operators.CompareString(((ListItem)cb.Items[x]).Value.ToString(), Data, false) == 0)
                {
                    cb.SelectedIndex = x;
                    found = true;
                    break; 
                }
            }

            if (!found & AddAnyway)
            {
                // The placeholder is added at the end and is not selected. Conversions.ToInteger
                // throws if Data is not numeric.
                cb.Items.Add(new ListItem("ITEM NOT IN LIST", Conversions.ToInteger(Data)));
            }
        }

        /// <summary>
        /// Same as LoadItemInCombo but for ListItem2 entries matched on ID, with Data stored as
        /// given.
        /// </summary>
        public static void LoadItemInCombo2(ref ComboBox cb, string Data, bool AddAnyway = true)
        {
            bool found = false;
            int loopTo = cb.Items.Count - 1;
            for (int x = 0; x <= loopTo; x++)
            {
                if (Operators.CompareString(((ListItem2)cb.Items[x]).ID.ToString(), Data, false) == 0)
                {
                    cb.SelectedIndex = x;
                    found = true;
                    break;
                }
            }

            if (!found & AddAnyway)
            {
                cb.Items.Add(new ListItem2("ITEM NOT IN LIST", Data));
            }
        }

        /// <summary>
        /// Get the double value from the string or default to 0
        /// </summary>
        /// <param name="s">String value</param>
        public static double GetValue(string s)
        {
            // Blank or non-numeric text returns 0, so a real 0 and bad input cannot be told apart.
            double Result = 0;
            if (Operators.CompareString(s, "", false) != 0)
            {
                if (Versioned.IsNumeric(s))
                    Result = Conversions.ToDouble(s);
            }

            return Result;
        }
    }
}
