/*
 * Turns a month number into the month word of a dated folder name. Month 3 in 2015 gives the
 * folder "2015 Mar".
 */
using System;

namespace Organizer
{
    /// <summary>
    /// Names of the dated folders that organised photos go to: "&lt;year&gt; &lt;month&gt;", e.g. "2015 Mar"
    /// (MainWindow.OrganizePhotosInDestinationFolder). The month names are the ones existing
    /// folders already carry.
    /// </summary>
    public static class OrganizedFolder
    {
        public static string MonthName(int month)
        {
            // The initial "" is what any number outside 1 to 12, such as 0 or 13, gets back.
            string monthName = "";
            try
            {
                if (month == 1)
                {
                    monthName = "Jan";
                }
                else if (month == 2)
                {
                    monthName = "Feb";
                }
                else if (month == 3)
                {
                    monthName = "Mar";
                }
                else if (month == 4)
                {
                    monthName = "Apr";
                }
                else if (month == 5)
                {
                    monthName = "May";
                }
                else if (month == 6)
                {
                    // June, July and Sept are four letters while the other months are three, so
                    // month 9 gives "2015 Sept". Folder names therefore differ in length and must
                    // match these exact spellings.
                    monthName = "June";
                }
                else if (month == 7)
                {
                    monthName = "July";
                }
                else if (month == 8)
                {
                    monthName = "Aug";
                }
                else if (month == 9)
                {
                    monthName = "Sept";
                }
                else if (month == 10)
                {
                    monthName = "Oct";
                }
                else if (month == 11)
                {
                    monthName = "Nov";
                }
                else if (month == 12)
                {
                    monthName = "Dec";
                }
                // Only comparisons and assignments run inside the try, and the catch returns the
                // same value.
                return monthName;
            }
            catch (Exception)
            {
                return monthName;
            }
        }
    }
}
