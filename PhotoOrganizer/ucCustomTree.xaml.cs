/*
 * Hosts a tree view of groupings built by WorldArea.GetAll, and turns a clicked node into a list
 * of photo file names. Each constructor stores its arguments and binds tvMain to the GetAll
 * overload that matches them; the parameterless one leaves the tree unbound. When the selection
 * changes, the node's Source chooses between a month-and-year search and a city-month-year search.
 * Both searches clear and then refill the static StatsConst.listOfPhotosRquired instead of passing
 * the results to the main window.
 */
using System;
using System.Data.SQLite;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for ucCustomTree.xaml
    /// </summary>
    public partial class ucCustomTree : UserControl
    {
        MainWindow mainWindowFrm;
        string selection = "";
        string MenuType = "";
        /// <summary>
        /// These stay at the DateTime default, 0001-01-01, unless the date-range constructor sets
        /// them.
        /// </summary>
        DateTime dt_start = new DateTime();
        DateTime dt_end = new DateTime();
        string CityChoosen = "";
        string selectedCustomView = "";
        public ucCustomTree()
        {
            InitializeComponent();
        }
        public ucCustomTree(string option,string menuType,MainWindow locMainFrm)
        {
            InitializeComponent();
            mainWindowFrm = locMainFrm;
            MenuType = menuType;
            selection = option;

            // The basic overload receives only the view option and the menu type.
            tvMain.ItemsSource = WorldArea.GetAll(selection,MenuType);


        }
        public ucCustomTree(string option, string menuType,DateTime startDate , DateTime endDate ,string selectedCity,MainWindow locMainFrm,string customeViewName)
        {
            InitializeComponent();
            mainWindowFrm = locMainFrm;
            MenuType = menuType;
            selection = option;
            dt_start = startDate;
            dt_end = endDate;
            CityChoosen = selectedCity;
            selectedCustomView = customeViewName;
            
            // This overload also receives the date range, city and view name; the constructor
            // below passes the same values without dates.
            tvMain.ItemsSource = WorldArea.GetAll(selection, MenuType,dt_start,dt_end,CityChoosen,selectedCustomView);

        }
        public ucCustomTree(string option, string menuType,  string selectedCity, MainWindow locMainFrm,string customeViewName)
        {
            InitializeComponent();
            mainWindowFrm = locMainFrm;
            MenuType = menuType;
            selection = option;
            CityChoosen = selectedCity;
            selectedCustomView = customeViewName;
            tvMain.ItemsSource = WorldArea.GetAll(selection, MenuType, CityChoosen,customeViewName);
        }

        /// <summary>
        /// Uses the same quote doubling as the custom folder tile: a' becomes a''.
        /// </summary>
        private static string EscapeSql(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        private void tvMain_SelectedItemChanged(object sender, RoutedPropertyChangedEventArgs<object> e)
        {
            // Any exception, including a null SelectedItem or a node that is not a Country, ends
            // the handler with no message.
            try
            {
                TreeView mainTv = sender as TreeView;
                // Source is compared upper-cased, so "Date View" and "date view" both match; a
                // node with any other Source does nothing.
                if (((Country)mainTv.SelectedItem).Source.ToUpper() == "DATE VIEW")
                {
                    string selectedMonth = ((Country)mainTv.SelectedItem).Selected_Month;
                    // Selected_Year must convert to an int; a non-numeric value throws and ends
                    // the handler through the catch.
                    int selectedYear = Convert.ToInt32(((Country)mainTv.SelectedItem).Selected_Year);
                    GetPhotos_ByDate(selectedMonth, selectedYear);
                }
                else if (((Country)mainTv.SelectedItem).Source.ToUpper() == "PLACE VIEW")
                {
                    string selectedCity = ((Country)mainTv.SelectedItem).City_Name;
                    string selectedMonth = ((Country)mainTv.SelectedItem).Selected_Month;
                    int selectedYear = Convert.ToInt32(((Country)mainTv.SelectedItem).Selected_Year);
                    GetPhotos_ByPlace(selectedCity,selectedMonth, selectedYear);
                }

            }
            catch (Exception exw)
            {

            }



        }
        private void GetPhotos_ByDate(string selectedMonth,int selectedYear)
        {
            try
            {


                // The list is cleared first, so a failed query leaves the shared list empty rather
                // than holding the previous node's photos.
                StatsConst.listOfPhotosRquired.Clear();

                System.Data.DataTable dtGetLocation = new System.Data.DataTable();
                // strftime('%m') gives a two-digit month, so selectedMonth must be zero-padded,
                // e.g. "03" rather than "3"; the year int 2019 becomes '2019', and rows with
                // folderOrAccountRemoved set are excluded.
                string Qry_getLocation1 = "Select FileName from LatLongDetails where strftime('%m',Img_Date) ='" + EscapeSql(selectedMonth) + "' and strftime('%Y', Img_Date) = '" + selectedYear + "' and folderOrAccountRemoved=0 order by Img_Date";


                dtGetLocation = pbmSqliteHelper.readerQuery(Qry_getLocation1);
                for (int x = 0; x < dtGetLocation.Rows.Count; x++)
                {

                    try
                    {
                        StatsConst.listOfPhotosRquired.Add(dtGetLocation.Rows[x]["FileName"].ToString());
                    }
                    catch (Exception ex)
                    {

                    }


                }
            }
            catch (Exception ex)
            { 
            
            }


        }
        private void GetPhotos_ByPlace(string city ,string selectedMonth,int selectedYear)
        {

            try
            {
                StatsConst.listOfPhotosRquired.Clear();

                System.Data.DataTable dtGetLocation = new System.Data.DataTable();
                // Uses the same month and year matching as the date search, plus an exact City
                // match; e.g. Paris, "07", 2020 returns only Paris photos from July 2020.
                string Qry_getLocation1 = "Select FileName from LatLongDetails where  City='" + EscapeSql(city) + "' and  strftime('%m',Img_Date) ='" + EscapeSql(selectedMonth) + "' and strftime('%Y', Img_Date) = '" + selectedYear + "' and folderOrAccountRemoved=0 order by Img_Date";


                dtGetLocation = pbmSqliteHelper.readerQuery(Qry_getLocation1);
                for (int x = 0; x < dtGetLocation.Rows.Count; x++)
                {

                    try
                    {
                        // Unreadable rows are skipped one by one, so the list may hold fewer names
                        // than the rows returned.
                        StatsConst.listOfPhotosRquired.Add(dtGetLocation.Rows[x]["FileName"].ToString());
                    }
                    catch (Exception ex)
                    {

                    }


                }
            }
            catch (Exception ex)
            {

            }
        }


    }
}
