/*
 * Builds a WPF dialog that defines a custom photo view by a date range or by one or more cities,
 * using the LatLongDetails and customFolders tables through pbmSqliteHelper. Confirming the dialog
 * first checks that the view name is free, then queries the matching photo paths. It hands that
 * table to a BackgroundWorker that copies the image files into a folder named after the view under
 * StatsConst.Organizer_MasterFolder, and then asks the main window to reload its lists. Selection
 * state, the city list and the close flags are shared with other windows through static StatsConst
 * fields. The copy runs off the UI thread and reads the view name back through the Dispatcher,
 * while OnClosing records whether the dialog closed itself or the user closed it.
 */
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Linq;
using System.Text;
using System.Data;
using System.Windows;
using System.Windows.Controls;
using System.IO;
using System.Collections.ObjectModel;
using Path = System.IO.Path;
using System.ComponentModel;
using CustomControls;
using System.Security.Cryptography;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for custom.xaml
    /// </summary>
    public partial class custom : Window
    {
        /// <summary>
        /// The main window passed to the three-argument constructor. After a view is created, its
        /// load and refresh methods are called in a fixed order, starting with
        /// load_Customs_folders.
        /// </summary>
        private MainWindow mainFrm;

        /// <summary>
        /// Copies the rows found by checkPhotosWithinCriteria. It is started only there, takes the
        /// result DataTable as its argument, and is never started while it is still busy, so at
        /// most one copy runs at a time.
        /// </summary>
        BackgroundWorker bgw_copyCustomFiles;
        BackgroundWorker bgw_checkPhotoCriteria;

        string selection = "";
        string MenuType = "";
     
        /// <summary>
        /// Builds only the XAML content; mainFrm and both workers stay null.
        /// checkPhotosWithinCriteria would then hit a null worker, its catch would return false,
        /// and the user would see the not-found message.
        /// </summary>
        public custom()
        {
            InitializeComponent();
        }

        /// <summary>
        /// option and menuType are kept as given; locMainFrm is the window refreshed after a view
        /// is created.
        /// </summary>
        public custom(string option, string menuType, MainWindow locMainFrm)
        {
            InitializeComponent();

            selection = option;
            MenuType = menuType;
            mainFrm = locMainFrm;
            // Loads the city list and sets the DataContext before any panel is shown, so the city
            // selector is already filled when the user switches to place mode.
            getDistinct_City();
            // Date mode is the starting state every time the dialog opens.
            rdo_ByDate.IsChecked = true;

            // Both workers must exist before the user can confirm, because
            // checkPhotosWithinCriteria reads bgw_copyCustomFiles.IsBusy.
            bgw_copyCustomFiles = new BackgroundWorker();
            bgw_copyCustomFiles.DoWork += new DoWorkEventHandler(bgw_copyCustomFiles_DoWork);
            bgw_copyCustomFiles.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_copyCustomFiles_RunWorkerCompleted);

            bgw_checkPhotoCriteria = new BackgroundWorker();
            bgw_checkPhotoCriteria.DoWork += new DoWorkEventHandler(bgw_checkPhotoCriteria_DoWork);
            bgw_checkPhotoCriteria.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_checkPhotoCriteria_RunWorkerCompleted);
        }

        /// <summary>
        /// Date mode shows only its own date pickers; the city panel and the place date panel are
        /// hidden whatever was selected before.
        /// </summary>
        private void rdo_ByDate_Checked(object sender, RoutedEventArgs e)
        {
            panel_dateTime_Date.Visibility = Visibility.Visible;
            panel_City.Visibility = Visibility.Hidden;
            panel_dateTime_Place.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Place mode shows the city list; whether its date panel also appears depends on the
        /// earlier selection kept in StatsConst.
        /// </summary>
        private void rdo_ByPlace_Checked(object sender, RoutedEventArgs e)
        {
            panel_dateTime_Date.Visibility = Visibility.Hidden;
            panel_City.Visibility = Visibility.Visible;
            // The city date pickers reappear only if a real city was chosen before; "Select city"
            // is the placeholder entry, not a place.
            if (StatsConst.track_city_selected > 0 & StatsConst.track_last_selectedCity.ToUpper() != "SELECT CITY")
            {
                panel_dateTime_Place.Visibility = Visibility.Visible;
            }
        }

        /// <summary>
        /// Fills the shared city list with a leading placeholder followed by each distinct
        /// non-empty city in alphabetical order, then resets the DataContext so the binding reads
        /// it again. If the query itself throws, the previous StatsConst.list_ofCity and
        /// DataContext stay in place.
        /// </summary>
        public void getDistinct_City()
        {
            ObservableCollection<string> list_ofTags = new ObservableCollection<string>();
            DataTable dt = new DataTable();

            try
            {
                // city!='' also drops NULL cities, since a comparison with NULL is never true in a
                // SQL WHERE clause.
                string query = "Select DISTINCT City as city FROM LatLongDetails where city!='' order by City";
                dt = pbmSqliteHelper.readerQuery(query);
                // The placeholder goes first so it heads the list; the query already drops empty
                // city names.
                list_ofTags.Add("Select city");
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    // A row that fails to convert is reported and skipped; the remaining cities
                    // are still added.
                    try
                    {
                        list_ofTags.Add(dt.Rows[i]["city"].ToString());
                    }
                    catch (Exception e)
                    {
                        // Errors are shown only when StatsConst.showExceptionMessage is set;
                        // otherwise they pass silently, here and in the other catch blocks of this
                        // window that test the flag.
                        if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(e.ToString());
                    }
                }

                // The list is shared through StatsConst; DataSource.Source returns it for the XAML
                // binding on the MultiComboBox.
                StatsConst.list_ofCity = list_ofTags;
                // DataSource holds no list of its own; its Source getter returns
                // StatsConst.list_ofCity when the binding reads it.
                DataSource provider = new DataSource();
                this.DataContext = provider;

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Runs on every change of the city list's selection. It only updates the place date panel
        /// and the shared tracking fields; the actual city values are read again from
        /// selectedItems1 when the view is created.
        /// </summary>
        private void selectedItems1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            try
            {
                // Store selected values in [stringCollection]
                StringCollection strCollection = new StringCollection();
                StringBuilder sb = new StringBuilder();
                // The count is taken from the ListBox that raised the event, so the handler
                // assumes the sender is a ListBox; any other sender throws InvalidCastException
                // into the catch below.
                int count = ((ListBox)sender).SelectedItems.Count;

                // The selection count is kept globally so rdo_ByPlace_Checked can restore the
                // panel state when the user switches back.
                StatsConst.track_city_selected = count;

                // With exactly one selection the placeholder hides the date pickers; any real city
                // shows them.
                if (count > 0 & count == 1)
                {
                    string val = ((ListBox)sender).SelectedItems[0].ToString();
                    // The placeholder is matched case-insensitively, the same way as in the other
                    // handlers of this window.
                    if (val.ToUpper() == "SELECT CITY")
                    {
                        panel_dateTime_Place.Visibility = Visibility.Hidden;
                    }
                    else
                    {
                        // Only a single real city is remembered; selecting several leaves the last
                        // remembered name unchanged.
                        StatsConst.track_last_selectedCity = val;
                        panel_dateTime_Place.Visibility = Visibility.Visible;
                    }
                }
                else if (count > 1)
                {
                    // Two or more items show the date panel even when the placeholder is among
                    // them; with nothing selected, the panel keeps its current state.
                    panel_dateTime_Place.Visibility = Visibility.Visible;
                }

                // Output of selection
                for (int i = 0; i < count; i++)
                {
                    // Each selected item is read as text through ToString, the same way
                    // btn_Done_Click reads them.
                    string tag = ((ListBox)sender).SelectedItems[i].ToString();
                    sb.Append(tag);
                    strCollection.Add(tag);
                }

                // Debug output
                foreach (var item in strCollection)
                {
                    Console.WriteLine(item);
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Validates the criteria of the chosen mode, then creates the view in a fixed order: the
        /// name is checked, the photo query runs and starts the copy, the dialog closes and the
        /// main window reloads. Each failed check shows a message and returns, leaving the dialog
        /// open for another try.
        /// </summary>
        private void btn_Done_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (rdo_ByDate.IsChecked == true)
                {
                    #region
                    // Name and both dates are required; & evaluates all three tests, none
                    // short-circuits.
                    if (txb_customViewName.Text != "" & Dpicker_startDate_ByDate.SelectedDate != null & Dpicker_endDate_ByDate.SelectedDate != null)
                    {
                        StringCollection city = new StringCollection();
                        // SelectedDate is a nullable DateTime; after the null checks above,
                        // Convert.ToDateTime returns the picked date itself.
                        DateTime startDate = Convert.ToDateTime(Dpicker_startDate_ByDate.SelectedDate);
                        DateTime endDate = Convert.ToDateTime(Dpicker_endDate_ByDate.SelectedDate);

                        // Start before end and start equal to end take the same path; only a start
                        // after the end is rejected.
                        if (startDate < endDate)
                        {
                            // The name is checked before the photo query because
                            // checkPhotosWithinCriteria starts the copy as a side effect; a taken
                            // name therefore never copies any file.
                            if (!checkCustomFolderExist(txb_customViewName.Text))
                            {
                                // The city collection is empty in this mode, which makes
                                // checkPhotosWithinCriteria run its date-only query.
                                if (checkPhotosWithinCriteria(city, startDate, endDate))
                                {
                                    // The dialog is closed before the main window refreshes, so
                                    // OnClosing records a close from code.
                                    this.Close();
                                    // Close does not end this method, so the refresh calls still
                                    // run. load_Customs_folders gets the same name, cities and
                                    // dates that were used for the query.
                                    mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                    mainFrm.getAndShowTotalCount();
                                    mainFrm.photosHome_getYearsAndMonths_1();
                                    mainFrm.photosHome_getCity();
                                    mainFrm.photosHome_getCustomFolders();
                                    // With no custom views on the panel yet, a flag is set for the
                                    // main window after creation.
                                    if (StatsConst.dynamicWrapPanel_customView.Children.Count == 0)
                                    {
                                        StatsConst.createdCustomAndPanelClose = true;
                                    }
                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }
                            }
                            else
                            {
                                System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                return;
                            }

                        }
                        else if (startDate == endDate)
                        {
                            // Same steps as the branch above; a change to one of these blocks
                            // needs the same change in the others, including those in
                            // img_createView_MouseLeftButtonDown.
                            if (!checkCustomFolderExist(txb_customViewName.Text))
                            {
                                if (checkPhotosWithinCriteria(city, startDate, endDate))
                                {
                                    this.Close();
                                    mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                    mainFrm.getAndShowTotalCount();
                                    mainFrm.photosHome_getYearsAndMonths_1();
                                    mainFrm.photosHome_getCity();
                                    mainFrm.photosHome_getCustomFolders();
                                    if (StatsConst.dynamicWrapPanel_customView.Children.Count == 0)
                                    {
                                        StatsConst.createdCustomAndPanelClose = true;
                                    }
                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }

                            }
                            else
                            {
                                System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                return;
                            }
                        }
                        else if (startDate > endDate)
                        {
                            // Returning leaves the dialog open with the entered values so the
                            // dates can be corrected.
                            System.Windows.MessageBox.Show("End date must be greater than start date.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                            return;
                        }
                        // Reached only after one of the success paths, because every failure above
                        // returns first.
                        this.Close();
                    }
                    else
                    {
                        // Shown for a missing name as well as for missing dates, since all three
                        // are tested together.
                        System.Windows.MessageBox.Show("Please select start and end date.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                    #endregion
                }
                else if (rdo_ByPlace.IsChecked == true)
                {
                    StringCollection city = new StringCollection();
                    // The cities come from selectedItems1 at click time, not from the tracking
                    // fields set in selectedItems1_SelectionChanged.
                    int count = selectedItems1.SelectedItems.Count;

                    if (count == 1)
                    {
                        string val = selectedItems1.SelectedItems[0].ToString();
                        // A lone placeholder selection ends the click without a message.
                        if (val.ToUpper() == "SELECT CITY")
                        {
                            return;
                        }
                    }

                    // With nothing selected the click does nothing, shows no message and leaves
                    // the dialog open.
                    if (count > 0)
                    {
                        for (int i = 0; i < count; i++)
                        {
                            string value = selectedItems1.SelectedItems[i].ToString();
                            // If the placeholder is selected together with real cities, it is
                            // added here too and becomes one more City= term in the query.
                            city.Add(value);
                        }

                        // An empty view name leads to the empty else block below, so the click
                        // ends without a message.
                        if (txb_customViewName.Text != "" & city.Count > 0)
                        {

                            // The place branch reads the pickers named ByDate, not the ByPlace
                            // ones.
                            DateTime startDate = Convert.ToDateTime(Dpicker_startDate_ByDate.SelectedDate);
                            DateTime endDate = Convert.ToDateTime(Dpicker_endDate_ByDate.SelectedDate);

                            // With both pickers unset, Convert.ToDateTime gives DateTime.MinValue
                            // for each, so the equal-dates branch runs. checkPhotosWithinCriteria
                            // then sees year 1 and searches by city alone.
                            if (startDate < endDate)
                            {
                                if (!checkCustomFolderExist(txb_customViewName.Text))
                                {
                                    if (checkPhotosWithinCriteria(city, startDate, endDate))
                                    {
                                        this.Close();
                                        mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                        mainFrm.getAndShowTotalCount();
                                        mainFrm.photosHome_getYearsAndMonths_1();
                                        mainFrm.photosHome_getCity();
                                        mainFrm.photosHome_getCustomFolders();
                                        if (StatsConst.dynamicWrapPanel_customView.Children.Count == 0)
                                        {
                                            StatsConst.createdCustomAndPanelClose = true;
                                        }
                                    }
                                    else
                                    {
                                        System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                        return;
                                    }
                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }

                            }
                            else if (startDate == endDate)
                            {
                                if (!checkCustomFolderExist(txb_customViewName.Text))
                                {
                                    if (checkPhotosWithinCriteria(city, startDate, endDate))
                                    {
                                        this.Close();
                                        mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                        mainFrm.getAndShowTotalCount();
                                        mainFrm.photosHome_getYearsAndMonths_1();
                                        mainFrm.photosHome_getCity();
                                        mainFrm.photosHome_getCustomFolders();
                                        if (StatsConst.dynamicWrapPanel_customView.Children.Count == 0)
                                        {
                                            StatsConst.createdCustomAndPanelClose = true;
                                        }
                                    }
                                    else
                                    {
                                        System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                        return;
                                    }

                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }
                            }
                            else if (startDate > endDate)
                            {
                                System.Windows.MessageBox.Show("End date must be greater than start date.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                                return;
                            }

                        }
                        else
                        {

                        }
                    }
                }
                else
                {
                    // Shown when neither radio button is checked.
                    System.Windows.MessageBox.Show("Please select arrange criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                    return;
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Runs on a worker thread, so any UI access from here goes through the Dispatcher inside
        /// MoveSelectedCustomeFolderFiles.
        /// </summary>
        private void bgw_copyCustomFiles_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                // The argument is the result table from checkPhotosWithinCriteria; each row
                // carries a full source path in FileName.
                DataTable table = (DataTable)e.Argument;
                // MoveSelectedCustomeFolderFiles swallows its own errors, so a failed copy never
                // reaches this catch.
                MoveSelectedCustomeFolderFiles(table);
                
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_copyCustomFiles_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }

        private void bgw_checkPhotoCriteria_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_checkPhotoCriteria_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }

        /// <summary>
        /// Returns true when at least one photo matches and starts the background copy of those
        /// rows; an empty city collection means a date-only search. Any exception returns false.
        /// </summary>
        public bool checkPhotosWithinCriteria(StringCollection city, DateTime startDate, DateTime endDate)
        {
            try
            {
                #region
                // Date mode passes an empty collection; place mode passes at least one city, so
                // the else branch builds the city clause.
                if ( city.Count == 0)
                {
                    DataTable table;
                    string query;
                    table = new DataTable();
                    // Rows without Img_Date are excluded; the range includes both the start and
                    // end day.
                    query = "Select FileName from LatLongDetails  where Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";
                    // Only FileName is selected; the worker needs nothing else from each row.
                    table = pbmSqliteHelper.readerQuery(query);
                    if (table.Rows.Count > 0)
                    {
                        // If a copy is already running the new table is not queued, yet true is
                        // still returned.
                        if (!bgw_copyCustomFiles.IsBusy) bgw_copyCustomFiles.RunWorkerAsync(table);
                        return true;
                    }
                    else
                    {
                        // An empty result starts no copy, and the caller then shows the not-found
                        // message.
                        return false;
                    }
                }
                else
                {
                    string query;
                    query = "Select FileName from LatLongDetails where (City='";

                    StringBuilder selCity = new StringBuilder();
                    // One City= term is added per entry, so a city listed twice simply appears
                    // twice in the OR chain.
                    int count = city.Count;

                    if (count > 0)
                    {
                        for (int i = 0; i < count; i++)
                        {
                            // Single quotes are doubled so a city such as "L'Aquila" stays inside
                            // the SQL string literal.
                            query = query + (city[i] ?? "").Replace("'", "''") + "' or City='";
                        }

                        // Every city appends " or City='", so the tail after the last city is "or
                        // City='" plus a leading space; cutting 9 characters leaves
                        // "...City='Paris' ", and the bracket is closed before the "and Img_Date"
                        // clause below.
                        query = query.Remove(query.Length - 9, 9) + ") ";
                    }

                    // For example, a start of 2015-01-01 adds the Img_Date range below. A start of
                    // 2015-03-10, or an unset picker, leaves the query as the city clause alone.
                    int year = startDate.Year;
                    int month = startDate.Month;
                    int day = startDate.Day;

                    DataTable table;
                    table = new DataTable();

                    // The date filter is added only when the start date is 1 January of a year
                    // other than 1; Convert.ToDateTime of an unset picker yields
                    // DateTime.MinValue, whose year is 1. Otherwise every photo of the chosen
                    // cities matches.
                    if (year != 1 & month == 1 & day == 1)
                    {
                        // SQL BETWEEN includes both ends, so equal start and end dates select that
                        // single day.
                        query = query + "and Img_Date is not null and Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";
                        table = pbmSqliteHelper.readerQuery(query);
                        if (table.Rows.Count > 0)
                        {
                            // Same rule as above: a busy worker means no new copy, but the result
                            // stays true.
                            if (!bgw_copyCustomFiles.IsBusy) bgw_copyCustomFiles.RunWorkerAsync(table);
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                    else
                    {
                        // Without the date clause the query ends after the closing bracket, with
                        // no ORDER BY.
                        table = pbmSqliteHelper.readerQuery(query);

                        if (table.Rows.Count > 0)
                        {
                            if (!bgw_copyCustomFiles.IsBusy) bgw_copyCustomFiles.RunWorkerAsync(table);
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }
                }
                #endregion
            }
            catch (Exception ex)
            {
                // A failed query returns false, so the caller shows the same "Photos not found"
                // message as for an empty result.
                if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString());
                return false;
            }
        }

        /// <summary>
        /// Copies, not moves, each image file listed in the table into "Custom folders\&lt;view
        /// name&gt;" under StatsConst.Organizer_MasterFolder, leaving the sources in place. A clash
        /// reported by File.Copy is settled by content: identical files are skipped and different
        /// ones get a numbered name.
        /// </summary>
        public void MoveSelectedCustomeFolderFiles(DataTable tableRequired)
        {
            try
            {
                // Declared outside the loop so the IOException catch can read the values of the
                // row that failed.
                string fileNameToMove = "";
                string destinationPath = "";
                string fileName = "";
                string actualFileName = "";
                string extsn = "";
                string destFile = "";

                // The view name is read from a UI TextBox while this method runs on the background
                // worker, so the folder path has to be built through the Dispatcher.
                this.Dispatcher.Invoke(new Action(delegate()
                {
                    // The master folder string is joined to "Custom folders\" without adding a
                    // separator; CreateDirectory also creates any missing parent folders.
                    if (!System.IO.Directory.Exists(StatsConst.Organizer_MasterFolder + "Custom folders\\" + txb_customViewName.Text))
                    {
                        System.IO.Directory.CreateDirectory(StatsConst.Organizer_MasterFolder + "Custom folders\\" + txb_customViewName.Text);
                    }
                }));
                

                // One row failing with an IOException does not stop the loop; any other exception
                // ends the whole copy silently through the outer catch.
                for (int a = 0; a < tableRequired.Rows.Count; a++)
                {
                    
                    try
                    {
                        #region
                        // For example, "D:\pics\beach.JPG" gives "beach.JPG", "beach" and ".JPG".
                        fileName = Path.GetFileName(tableRequired.Rows[a]["FileName"].ToString());
                        actualFileName = Path.GetFileNameWithoutExtension(tableRequired.Rows[a]["FileName"].ToString());
                        extsn = Path.GetExtension(tableRequired.Rows[a]["FileName"].ToString());

                        // Only these image extensions are copied, compared case-insensitively;
                        // other rows are passed over without error.
                        if (extsn.ToUpper() == ".JPG" || extsn.ToUpper() == ".JPEG" || extsn.ToUpper() == ".PNG" || extsn.ToUpper() == ".GIF" || extsn.ToUpper() == ".BMP" || extsn.ToUpper() == ".TIFF" || extsn.ToUpper() == ".TIF")
                        {
                            #region
                            // Mac folder metadata files are not copied.
                            if (fileName.ToUpper() == ".DS_Store".ToUpper())
                            {
                                continue;
                            }

                            // Same Dispatcher hop as above: txb_customViewName belongs to the UI
                            // thread.
                            this.Dispatcher.Invoke(new Action(delegate()
                            {
                                // Dispatcher.Invoke is synchronous, so the delegate has set
                                // destFile before the next line reads it.
                                destFile = System.IO.Path.Combine(StatsConst.Organizer_MasterFolder + "Custom folders\\" + txb_customViewName.Text, fileName);
                            }));
                            

                            // Recorded for the catch below, which needs this row's target path.
                            fileNameToMove = fileName;
                            destinationPath = destFile;

                            // An existing target is left alone here; a copy that fails with
                            // IOException is handled in the catch below.
                            if (!File.Exists(destFile))
                            {
                                // File.Copy without overwrite throws IOException if the target
                                // exists by the time it runs. A missing source raises
                                // FileNotFoundException, also an IOException; fi1.Length in the
                                // catch then throws again, ending the whole copy through the outer
                                // catch.
                                System.IO.File.Copy(tableRequired.Rows[a]["FileName"].ToString(), destFile);
                            }
                            #endregion
                        }
                        #endregion
                    }
                    catch (IOException ioe)
                    {
                        #region
                        // destinationPath still holds the target from the failed attempt of this
                        // row, so source and target are compared by MD5 to decide between skipping
                        // and renaming.
                        FileInfo fi1 = new FileInfo(tableRequired.Rows[a]["FileName"].ToString());
                        long lengthOfsourceFl = fi1.Length;

                        // Both files are read whole into memory to be hashed, so a large photo
                        // costs its full size for each side.
                        string md5_sourceFileName = calculateChecksum(tableRequired.Rows[a]["FileName"].ToString());

                        FileInfo fi2 = new FileInfo(destinationPath);
                        long lengthOfdestFl = fi2.Length;

                        string md5_destFileName = calculateChecksum(destinationPath);

                        // Equal hashes count as the same photo and nothing is copied.
                        // calculateChecksum returns "" on any read failure, so two unreadable
                        // files also compare equal and are skipped.
                        if (md5_sourceFileName != md5_destFileName)
                        {
                            // Numbering starts at 0 and is raised before the first try, so the
                            // first alternative name ends in "_1".
                            int flNomber = 0;
                            bool ss = true;
                            // Tries numbered names until one is free, e.g. "beach.jpg" taken gives
                            // "beach_1.jpg", then "beach_2.jpg", keeping the original extension.
                            while (ss)
                            {
                                flNomber++;

                                // fileNameToMove holds the name without extension; extsn is added
                                // back when the path is built.
                                fileNameToMove = actualFileName + "_" + flNomber.ToString();

                                this.Dispatcher.Invoke(new Action(delegate()
                                {
                                    destFile = System.IO.Path.Combine(StatsConst.Organizer_MasterFolder + "Custom folders\\" + txb_customViewName.Text, fileNameToMove + extsn);
                                }));
                               
                                if (!File.Exists(destFile))
                                {
                                    // This copy is outside the per-row try, so an exception here
                                    // ends the whole copy through the outer catch. The loop has no
                                    // upper bound and stops only when a free name has been copied
                                    // to.
                                    System.IO.File.Copy(tableRequired.Rows[a]["FileName"].ToString(), destFile);
                                    ss = false;
                                }
                            }
                        }

                        #endregion
                    }
                }
            }
            catch (Exception ex)
            {

            }
        }

        /// <summary>
        /// Returns the MD5 of the whole file as hex, or "" if the file cannot be read.
        /// </summary>
        public static string calculateChecksum(string filePath)
        {
            // Any failure to read the file, such as a missing path or a locked file, becomes ""
            // instead of an exception.
            try
            {
                byte[] image = null;

                image = File.ReadAllBytes(filePath);

                return calculateMD5Hash(image);
            }
            catch (Exception ex)
            {
                return "";
            }
        }

        public static string calculateMD5Hash(byte[] image)
        {
            try
            {
                // MD5 serves here only to compare the contents of two files.
                MD5 md5 = MD5.Create();
                byte[] inputBytes = image;
                byte[] hash = md5.ComputeHash(inputBytes);

                // Convert the byte array to hexadecimal string
                StringBuilder sb = new StringBuilder();
                for (int i = 0; i < hash.Length; i++)
                {
                    // "x2" gives two lowercase hex digits per byte, so the 16-byte MD5 becomes a
                    // 32-character string.
                    sb.Append(hash[i].ToString("x2"));
                }
                return sb.ToString();
            }
            catch (Exception ex)
            {
                // An empty string here compares equal to any other failed hash.
                return "";
            }
        }

        /// <summary>
        /// Returns true only when the customFolders table already holds a row whose folder_viewName
        /// equals this name. Only the table is consulted, not the folder on disk.
        /// </summary>
        public bool checkCustomFolderExist(string folderName)
        {
            try
            {
                // Quotes are doubled as in the city query; a null name is treated as empty.
                string query = "select folder_viewName from customFolders where folder_viewName='" + (folderName ?? "").Replace("'", "''") + "'";
                var res = pbmSqliteHelper.scalarQuery(query);

                // scalarQuery yields null when no row matches, so any non-null result means the
                // name is taken. A failed query reports the name as free.
                if (res == null)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            catch(Exception ex)
            {
                return false;
            }
        }

        /// <summary>
        /// Same checks as btn_Done_Click, except the main window is refreshed while the dialog is
        /// still open and the close comes afterwards.
        /// </summary>
        private void img_createView_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            try
            {
                // Date mode; the checks and messages match btn_Done_Click step for step.
                if (rdo_ByDate.IsChecked == true)
                {
                    #region
                    if (txb_customViewName.Text != "" & Dpicker_startDate_ByDate.SelectedDate != null & Dpicker_endDate_ByDate.SelectedDate != null)
                    {
                        StringCollection city = new StringCollection();
                        DateTime startDate = Convert.ToDateTime(Dpicker_startDate_ByDate.SelectedDate);
                        DateTime endDate = Convert.ToDateTime(Dpicker_endDate_ByDate.SelectedDate);

                        if (startDate < endDate)
                        {
                            if (!checkCustomFolderExist(txb_customViewName.Text))
                            {
                                if (checkPhotosWithinCriteria(city, startDate, endDate))
                                {
                                    // The main window reloads while this dialog is still open; the
                                    // close comes once the branch finishes.
                                    mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                    mainFrm.getAndShowTotalCount();
                                    mainFrm.photosHome_getYearsAndMonths_1();
                                    mainFrm.photosHome_getCity();
                                    mainFrm.photosHome_getCustomFolders();
                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }
                            }
                            else
                            {
                                System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                return;
                            }

                        }
                        else if (startDate == endDate)
                        {
                            if (!checkCustomFolderExist(txb_customViewName.Text))
                            {
                                if (checkPhotosWithinCriteria(city, startDate, endDate))
                                {
                                    mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                    mainFrm.getAndShowTotalCount();
                                    mainFrm.photosHome_getYearsAndMonths_1();
                                    mainFrm.photosHome_getCity();
                                    mainFrm.photosHome_getCustomFolders();
                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }

                            }
                            else
                            {
                                System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                return;
                            }
                        }
                        else if (startDate > endDate)
                        {
                            System.Windows.MessageBox.Show("End date must be greater than start date.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                            return;
                        }
                        // Unlike btn_Done_Click, this handler never sets
                        // StatsConst.createdCustomAndPanelClose before closing.
                        this.Close();
                    }
                    else
                    {
                        System.Windows.MessageBox.Show("Please select start and end date.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                    #endregion
                }
                else if (rdo_ByPlace.IsChecked == true)
                {
                    StringCollection city = new StringCollection();
                    int count = selectedItems1.SelectedItems.Count;


                    if (count == 1)
                    {
                        string val = selectedItems1.SelectedItems[0].ToString();
                        if (val.ToUpper() == "SELECT CITY")
                        {
                            return;
                        }
                    }

                    if (count > 0)
                    {
                        for (int i = 0; i < count; i++)
                        {
                            string value = selectedItems1.SelectedItems[i].ToString();
                            city.Add(value);
                        }

                        if (txb_customViewName.Text != "" & city.Count > 0)
                        {

                            DateTime startDate = Convert.ToDateTime(Dpicker_startDate_ByDate.SelectedDate);
                            DateTime endDate = Convert.ToDateTime(Dpicker_endDate_ByDate.SelectedDate);

                            if (startDate < endDate)
                            {
                                if (!checkCustomFolderExist(txb_customViewName.Text))
                                {
                                    if (checkPhotosWithinCriteria(city, startDate, endDate))
                                    {
                                        mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                        mainFrm.getAndShowTotalCount();
                                        mainFrm.photosHome_getYearsAndMonths_1();
                                        mainFrm.photosHome_getCity();
                                        mainFrm.photosHome_getCustomFolders();
                                    }
                                    else
                                    {
                                        System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                        return;
                                    }
                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }

                            }
                            else if (startDate == endDate)
                            {
                                if (!checkCustomFolderExist(txb_customViewName.Text))
                                {
                                    if (checkPhotosWithinCriteria(city, startDate, endDate))
                                    {
                                        mainFrm.load_Customs_folders(txb_customViewName.Text, city, startDate, endDate);
                                        mainFrm.getAndShowTotalCount();
                                        mainFrm.photosHome_getYearsAndMonths_1();
                                        mainFrm.photosHome_getCity();
                                        mainFrm.photosHome_getCustomFolders();
                                    }
                                    else
                                    {
                                        System.Windows.MessageBox.Show("Photos not found in this custom criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                        return;
                                    }

                                }
                                else
                                {
                                    System.Windows.MessageBox.Show("Custom view with this name already exist.Please try another.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                                    return;
                                }
                            }
                            else if (startDate > endDate)
                            {
                                System.Windows.MessageBox.Show("End date must be greater than start date.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                                return;
                            }

                        }
                        else
                        {

                        }
                    }
                    // Also reached when no city is selected or the name is empty. Here those cases
                    // close the dialog without a message, while btn_Done_Click leaves it open.
                    this.Close();
                }
                else
                {
                    System.Windows.MessageBox.Show("Please select arrange criteria.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                    return;
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// e.Cancel is never set, so every close proceeds; the handler only records how the close
        /// was started.
        /// </summary>
        private void OnClosing(object sender, CancelEventArgs e)
        {
            // Closing fires both for Close() in code and for the title-bar button, so the call
            // stack is searched for Window.Close to tell them apart; a frame found means the
            // dialog closed itself.
            bool result = new System.Diagnostics.StackTrace().GetFrames().FirstOrDefault(x => x.GetMethod() == typeof(Window).GetMethod("Close")) != null;

            if (result)
            {
                // False marks a close from code, e.g. after a view was created in btn_Done_Click.
                StatsConst.closedByCrossButton = false;
            }
            else
            {
                // Any close that does not pass through Window.Close, such as the title-bar button,
                // lands here.
                StatsConst.closedByCrossButton = true;
            }
        }
    }

    /// <summary>
    /// Binding source for the city list; it returns whatever StatsConst.list_ofCity holds when
    /// read.
    /// </summary>
    public class DataSource
    {
        /// <summary>
        /// Has no change notification of its own. A new list reaches the view because
        /// getDistinct_City assigns a new DataSource as DataContext after replacing
        /// StatsConst.list_ofCity.
        /// </summary>
        public ObservableCollection<string> Source
        {
            get
            {
                return StatsConst.list_ofCity;
            }
        }
    }
}
