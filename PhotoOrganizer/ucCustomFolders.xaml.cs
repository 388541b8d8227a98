/*
 * Shows one saved custom folder as a clickable tile with its name and photo count, and on a click
 * loads the photos that match the folder's saved filter. The click handler highlights the tile and
 * reads the folder's row from customFolders by name. It then picks a date-only search or a
 * city-plus-date search, depending on whether cityNames is empty. Both searches collect FileName
 * values from LatLongDetails and hand the list, the folder name and the count to the main window.
 * A static StatsConst field, shared by all tiles, remembers the last highlighted grid.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for ucCustomFolders.xaml
    /// </summary>
    public partial class ucCustomFolders : UserControl
    {
        /// <summary>
        /// Main window that receives the photo list; the parameterless constructor leaves it null.
        /// </summary>
        MainWindow mainFrm;
        /// <summary>
        /// Key for the customFolders lookup, and also the title passed to the main window with the
        /// photos.
        /// </summary>
        private string givenFolderName = "";
        public ucCustomFolders()
        {
            InitializeComponent();
        }
        /// <summary>
        /// photoCount is shown as given with a suffix, so "12" displays as "12 photos".
        /// </summary>
        public ucCustomFolders(string folder_name,MainWindow mainLoc,string photoCount)
        {
            InitializeComponent();
            mainFrm = mainLoc;
            lbl_Name.Content = folder_name;
            lbl_photoCount.Content = photoCount + " photos";
            givenFolderName = folder_name;
        }

        /// <summary>
        /// Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Hare
        /// becomes O''Hare; null becomes an empty string.
        /// </summary>
        private static string EscapeSql(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        private void LayOutRoot_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                // Resets the previously selected tile, held in a static shared by all tiles, to
                // RGB 240,240,240 before this tile becomes the selection, so only one tile stays
                // highlighted at a time.
                StatsConst.gridOLD_uc_AddCustom.Background = new SolidColorBrush(Color.FromRgb(240, 240, 240));
                Grid mainGrid = sender as Grid;
                StatsConst.gridOLD_uc_AddCustom = mainGrid;
                SolidColorBrush gridBack = mainGrid.Background as SolidColorBrush;

                LayOutRoot.Background = Brushes.LightGray;
                System.Data.DataTable dtGetsearch_Ids = new System.Data.DataTable();
                string folder_custome_name = givenFolderName;
                // Looks up the saved filter by display name; if several rows match, only the first
                // is used.
                string Qry_getsearchIds = "Select folder_viewName,cityNames,startDate,endDate from customFolders where folder_viewName='" + EscapeSql(folder_custome_name) + "'";
                dtGetsearch_Ids = pbmSqliteHelper.readerQuery(Qry_getsearchIds);
                if (dtGetsearch_Ids.Rows.Count > 0)
                {
                    string citynName = dtGetsearch_Ids.Rows[0]["cityNames"].ToString();
                    // Convert.ToDateTime throws on a DBNull or unparsable value, and the outer
                    // catch handles it.
                    DateTime dt_start = Convert.ToDateTime(dtGetsearch_Ids.Rows[0]["startDate"]);
                    DateTime dt_end = Convert.ToDateTime(dtGetsearch_Ids.Rows[0]["endDate"]);

                    // An empty cityNames selects the date-only search; any other value, which may
                    // be comma-separated, goes to the city search with the same dates.
                    if (citynName == "")
                    {
                        GetPhotos_ByDate(dt_start, dt_end);
                    }
                    else
                    {
                        GetPhotos_ByPlace(citynName, dt_start, dt_end);
                    }


                }



            }
            catch (Exception ex)
            {
                // Errors are shown in a message box only when the shared showExceptionMessage flag
                // is set; otherwise they are swallowed.
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
            
        }
        
        /// <summary>
        /// Collects the file names of photos whose Img_Date falls within the inclusive range,
        /// oldest first, with both dates formatted as yyyy-MM-dd and wrapped in SQLite date().
        /// </summary>
        private void GetPhotos_ByDate(DateTime startDate,DateTime endDate)
        {
            try
            {
                List<string> photosList_new = new List<string>();
                photosList_new.Clear();

                System.Data.DataTable dtGetLocation = new System.Data.DataTable();
                string Qry_getLocation1 = "Select FileName from LatLongDetails  where Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('"+endDate.ToString("yyyy-MM-dd")+"') order by Img_Date";


                dtGetLocation = pbmSqliteHelper.readerQuery(Qry_getLocation1);
                if (dtGetLocation.Rows.Count > 0)
                {
                    for (int x = 0; x < dtGetLocation.Rows.Count; x++)
                    {

                        // A row whose value cannot be read is skipped and the loop continues.
                        try
                        {
                            photosList_new.Add(dtGetLocation.Rows[x]["FileName"].ToString());
                        }
                        catch (Exception ex)
                        {

                        }


                    }
                }
                // With no matches, displayPhotosBySelection is not called at all.
                if (photosList_new.Count > 0)
                    mainFrm.displayPhotosBySelection(photosList_new, givenFolderName, photosList_new.Count);
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Builds an OR chain of City comparisons from a comma-separated list, then optionally adds
        /// the date range. An empty city with no comma leaves an unclosed "City='" literal, which
        /// fails to parse, and the catch reports it.
        /// </summary>
        private void GetPhotos_ByPlace(string city, DateTime startDate, DateTime endDate)
        {
            try
            {
                List<string> photosList_new = new List<string>();
                photosList_new.Clear();

                System.Data.DataTable dtGetLocation = new System.Data.DataTable();
                int startYear = startDate.Year;
                int startMonth = startDate.Month;
                int startday = startDate.Day;


                // The query starts with an open quote, which each branch below closes.
                string Qry_getLocation1 = "Select FileName from LatLongDetails where (City='";

                if (city.Contains(','))
                {
                    // Example: "Paris,Rome" appends "Paris' or City='" and "Rome' or City='".
                    // Removing the last 9 characters, "or City='", leaves City='Rome' plus a
                    // space, and the closing bracket gives (City='Paris' or City='Rome' ). A
                    // trailing comma adds an empty City='' comparison.
                    int totalNumber = city.Split(',').Length;
                    for (int i = 0; i < totalNumber; i++)
                    {
                        Qry_getLocation1 = Qry_getLocation1 + EscapeSql(city.Split(',')[i]) + "' or City='";
                    }
                    Qry_getLocation1 = Qry_getLocation1.Remove(Qry_getLocation1.Length - 9, 9);

                }
                else
                {
                    if (city != "")
                    {
                        Qry_getLocation1 = Qry_getLocation1 + EscapeSql(city) + "'";
                    }

                }

                Qry_getLocation1 = Qry_getLocation1 + ")";

                // A start date of 0001-01-01, the DateTime default, means only the city filter
                // applies and the end date is ignored; only the date part of startDate is checked.
                if (!(startYear == 1 && startMonth == 1 && startday == 1))
                {
                    // The date clause joins to the parenthesised OR chain with "and", so the
                    // range applies to every city.
                    Qry_getLocation1 = Qry_getLocation1 + "and Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";
                    dtGetLocation = pbmSqliteHelper.readerQuery(Qry_getLocation1);
                    for (int x = 0; x < dtGetLocation.Rows.Count; x++)
                    {

                        try
                        {
                            photosList_new.Add(dtGetLocation.Rows[x]["FileName"].ToString());
                        }
                        catch (Exception ex)
                        {

                        }


                    }

                }
                else
                {
                    // City-only query; it has no order by, so rows come back in whatever order
                    // SQLite returns them.
                    dtGetLocation = pbmSqliteHelper.readerQuery(Qry_getLocation1);
                    for (int x = 0; x < dtGetLocation.Rows.Count; x++)
                    {

                        try
                        {
                            photosList_new.Add(dtGetLocation.Rows[x]["FileName"].ToString());
                        }
                        catch (Exception ex)
                        {

                        }


                    }

                }


                // Only file names are passed on; the list's Count doubles as the photo count
                // argument.
                if (photosList_new.Count > 0)
                    mainFrm.displayPhotosBySelection(photosList_new, givenFolderName, photosList_new.Count);
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }


        }

    }


    
}
