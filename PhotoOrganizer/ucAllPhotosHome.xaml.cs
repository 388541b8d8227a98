/*
 * Shows one tile of the photo browser: a name label with a photo count for a month and year, a
 * city or a custom folder. Clicking the tile loads the matching file names and hands them to the
 * main window. Each constructor picks the tile's mode. Date and place counts run on a
 * BackgroundWorker whose DoWork sends label changes back through Dispatcher.Invoke, while
 * custom-folder counts are worked out inside the constructor itself. Counts and lists are the row
 * counts and FileName columns of LatLongDetails queries run through pbmSqliteHelper.readerQuery.
 * Tiles record their latest count in StatsConst.dict_runtimeFolderAndCount under their display
 * name, and the loaders fill the shared StatsConst.listOfPhotosRquired before passing it to
 * MainWindow.displayPhotosBySelection.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Data;
using System.ComponentModel;
using System.IO;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for ucAllPhotosHome.xaml
    /// </summary>
    public partial class ucAllPhotosHome : UserControl
    {
        /// <summary>
        /// Main window that receives the loaded photo list and opens the photo menu; every
        /// constructor sets it before any click can reach the handler.
        /// </summary>
        MainWindow mainFrm;
        /// <summary>
        /// Display name of the tile and the key into StatsConst.dict_runtimeFolderAndCount. The
        /// date constructor builds it as month plus a space plus year, e.g. "Mar" and a year give
        /// "Mar &lt;year&gt;"; other modes use the city or folder name as given.
        /// </summary>
        String nm = "";
        /// <summary>
        /// Month text as passed in; the click handler maps it to a two-digit month, except the
        /// value "WITHOUT DATE" (any case), which selects photos with an empty Img_Date.
        /// </summary>
        string given_month = "";
        string given_year = "";
        /// <summary>
        /// City name for place tiles; "UNRESOLVED" and "NOEXIF" (any case) are special values that
        /// switch to the empty-City and empty-Lat queries instead of a City match.
        /// </summary>
        string given_city = "";
        /// <summary>
        /// Mode string compared in upper case against "BY DATE", "BY PLACE" and "BY CUSTOM"; any
        /// other value makes the click handler do nothing.
        /// </summary>
        string selectedView = "";
        /// <summary>
        /// Custom folder name, used both as the folder under the master folder's "Custom folders"
        /// directory and as folder_viewName in the customFolders table.
        /// </summary>
        string given_customFolder = "";
        DateTime givenStartDate = new DateTime();
        DateTime givenEndDate = new DateTime();
        string givenSearch = "";

        BackgroundWorker bgw_getPhotosOnSelection;
        System.Collections.Specialized.StringCollection givenCityCollection;

        /// <summary>
        /// Only the constructor for the matching mode creates these two workers, so each tile holds
        /// at most one of them and the other stays null.
        /// </summary>
        BackgroundWorker bgw_getCountByDate;
        BackgroundWorker bgw_getCountByPlace;

        /// <summary>
        /// Date-mode tile: stores the month, year and view, then starts the count worker. The label
        /// text and count appear once the worker has queried the database.
        /// </summary>
        public ucAllPhotosHome(String monthName, String yearName, MainWindow mainLoc, string viewType)
        {
            InitializeComponent();
            bgw_getCountByDate = new BackgroundWorker();
            bgw_getCountByDate.DoWork += new DoWorkEventHandler(bgw_getCountByDate_DoWork);
            bgw_getCountByDate.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_getCountByDate_RunWorkerCompleted);

            bgw_getPhotosOnSelection = new BackgroundWorker();
            bgw_getPhotosOnSelection.DoWork += new DoWorkEventHandler(bgw_getPhotosOnSelection_DoWork);
            bgw_getPhotosOnSelection.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_getPhotosOnSelection_RunWorkerCompleted);

            try
            {
                mainFrm = mainLoc;
                selectedView = viewType;
                // The fields are assigned before RunWorkerAsync because DoWork reads given_month,
                // given_year and nm on the worker thread; starting the worker first could let it
                // read empty strings.
                nm = monthName + " " + yearName;
                given_month = monthName;
                given_year = yearName;
                bgw_getCountByDate.RunWorkerAsync();
            }
            catch (Exception ea)
            {
                // Errors are shown only when StatsConst.showExceptionMessage is set; otherwise the
                // tile is left blank with no message.
                if (StatsConst.showExceptionMessage) MessageBox.Show(ea.ToString());
            }
        }

        /// <summary>
        /// Runs on the worker thread. The count query runs here, and every control change goes
        /// through Dispatcher.Invoke, because WPF controls may only be touched from the thread that
        /// created them.
        /// </summary>
        private void bgw_getCountByDate_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                int photoCountByDate = getPhotosCount_byDate(given_month, given_year);
                Dispatcher.Invoke(new Action(() =>
                {
                    lbl_MonthYearName.Content = nm;
                    // The count is wrapped in brackets, so 42 matching rows show as "(42)".
                    lbl_photosCount.Content = "(" + photoCountByDate.ToString() + ")";
                    lbl_MonthYearName.ToolTip = "Contains " + photoCountByDate.ToString() + " photos of " + nm;
                    GridLayout.Background = new SolidColorBrush(Color.FromRgb(232, 232, 232));
                }));

                // The first tile with this name in the session only records its count and keeps
                // the label's default colour. A later tile with the same name compares against the
                // stored value: stored 10 and now 12 turns the count dark blue, while stored 12
                // and now 12 or fewer turns it gray.
                if (!StatsConst.dict_runtimeFolderAndCount.ContainsKey(nm))
                {
                    StatsConst.dict_runtimeFolderAndCount.Add(nm, photoCountByDate);
                }
                else
                {
                    int oldValue = 0;
                    oldValue = StatsConst.dict_runtimeFolderAndCount[nm];
                    if (photoCountByDate > oldValue)
                    {
                        Dispatcher.Invoke(new Action(() =>
                        {
                            lbl_photosCount.Foreground = Brushes.DarkBlue;
                        }));
                    }
                    else
                    {
                        Dispatcher.Invoke(new Action(() =>
                        {
                            lbl_photosCount.Foreground = Brushes.Gray;
                        }));
                    }
                    // The stored value is replaced in both branches, so the next comparison is
                    // against this count rather than the first one ever seen.
                    StatsConst.dict_runtimeFolderAndCount[nm] = photoCountByDate;
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }
        #region Usercontrol to search by place
        /// <summary>
        /// Place-mode tile for a city name, including the special names "UNRESOLVED" and "NOEXIF";
        /// it starts the place count worker after storing the fields the worker reads.
        /// </summary>
        public ucAllPhotosHome(String cityName, MainWindow mainLoc, string viewType)
        {
            InitializeComponent();
            bgw_getCountByPlace = new BackgroundWorker();
            bgw_getCountByPlace.DoWork += new DoWorkEventHandler(bgw_getCountByPlace_DoWork);
            bgw_getCountByPlace.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_getCountByPlace_RunWorkerCompleted);

            bgw_getPhotosOnSelection = new BackgroundWorker();
            bgw_getPhotosOnSelection.DoWork += new DoWorkEventHandler(bgw_getPhotosOnSelection_DoWork);
            bgw_getPhotosOnSelection.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_getPhotosOnSelection_RunWorkerCompleted);

            try
            {
                selectedView = viewType;
                mainFrm = mainLoc;
                nm = cityName;
                given_city = cityName;
                bgw_getCountByPlace.RunWorkerAsync();

            }
            catch (Exception ea)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ea.ToString());
            }
        }

        /// <summary>
        /// Works out the place count on the worker thread and records it in the shared count
        /// dictionary in the same way as the date worker.
        /// </summary>
        private void bgw_getCountByPlace_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                int photoCountByPlace = getPhotosCount_byPlace(given_city);
                // Stays 0 unless the view is "BY PLACE" or the city is "NOEXIF". In any other
                // view, 0 is what gets recorded for this name.
                int countNow = 0;
                if (selectedView.ToUpper() == "BY PLACE")
                {
                    Dispatcher.Invoke(new Action(() =>
                    {
                        lbl_MonthYearName.Content = nm;
                        lbl_photosCount.Content = "(" + photoCountByPlace.ToString() + ")";
                        GridLayout.Background = new SolidColorBrush(Color.FromRgb(232, 232, 232));
                    }));

                    countNow = photoCountByPlace;
                }

                // "NOEXIF" replaces the City-based count with the number of organized rows whose
                // Lat is an empty string, and renames the label. In "BY PLACE" view this
                // overwrites the text set just above.
                if (given_city.ToUpper() == "NOEXIF")
                {
                    countNow = GetFilesLatLonNull();
                    Dispatcher.Invoke(new Action(() =>
                    {
                        lbl_MonthYearName.Content = "No EXIF data";
                        lbl_photosCount.Content = "(" + countNow.ToString() + ")";
                    }));

                }

                // Same first-seen and grew-or-not colouring as the date worker, keyed by the city
                // name; countNow is the figure compared and stored.
                if (!StatsConst.dict_runtimeFolderAndCount.ContainsKey(nm))
                {
                    StatsConst.dict_runtimeFolderAndCount.Add(nm, countNow);
                }
                else
                {
                    int oldValue = 0;
                    oldValue = StatsConst.dict_runtimeFolderAndCount[nm];
                    if (countNow > oldValue)
                    {
                        Dispatcher.Invoke(new Action(() =>
                        {
                            lbl_photosCount.Foreground = Brushes.DarkBlue;
                        }));
                    }
                    else
                    {
                        Dispatcher.Invoke(new Action(() =>
                        {
                            lbl_photosCount.Foreground = Brushes.Gray;
                        }));
                    }
                    StatsConst.dict_runtimeFolderAndCount[nm] = countNow;
                }


            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Counts organized rows that have a latitude but an empty City. If the query throws, the
        /// catch returns 0 from the still-empty table created above.
        /// </summary>
        public int GetCityNullFiles()
        {
            DataTable dtGetCityNull = new DataTable();
            try
            {
                string strSql = "Select FileName from LatLongDetails where Lat is not null and City='' and Organized=1";

                dtGetCityNull = pbmSqliteHelper.readerQuery(strSql);
                return dtGetCityNull.Rows.Count;

            }
            catch (Exception)
            {
                return dtGetCityNull.Rows.Count;
            }
        }

        /// <summary>
        /// Counts organized rows whose Lat is the empty string. This is a different test from "Lat
        /// is not null": a row with a null Lat is counted by neither method.
        /// </summary>
        public int GetFilesLatLonNull()
        {
            DataTable dtGetCityNull = new DataTable();
            try
            {
                string strSql = "Select FileName from LatLongDetails where Lat='' and Organized=1";

                dtGetCityNull = pbmSqliteHelper.readerQuery(strSql);
                return dtGetCityNull.Rows.Count;

            }
            catch (Exception)
            {
                return dtGetCityNull.Rows.Count;
            }
        }

        #endregion
        #region customftrer folder implementation
        /// <summary>
        /// Custom-folder tile whose count is the number of photos in a date range and, when
        /// cityNames is not empty, in those cities. The count is worked out synchronously in the
        /// constructor rather than on a worker.
        /// </summary>
        public ucAllPhotosHome(string folderName, MainWindow mainLoc, string viewType, System.Collections.Specialized.StringCollection cityNames, DateTime startDate, DateTime endDate, String search)
        {
            InitializeComponent();
            try
            {
                bgw_getPhotosOnSelection = new BackgroundWorker();
                bgw_getPhotosOnSelection.DoWork += new DoWorkEventHandler(bgw_getPhotosOnSelection_DoWork);
                bgw_getPhotosOnSelection.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_getPhotosOnSelection_RunWorkerCompleted);

                selectedView = viewType;
                int countOfCustomPhoto = 0;
                mainFrm = mainLoc;
                nm = folderName;
                given_customFolder = folderName;
                givenStartDate = startDate;
                givenEndDate = endDate;
                givenSearch = search;

                // The name label is filled for every view, but the count, tooltip, background and
                // count tracking below happen only in "BY CUSTOM" view.
                lbl_MonthYearName.Content = nm;

                givenCityCollection = new System.Collections.Specialized.StringCollection();
                givenCityCollection = cityNames;
                int countValue = 0;

                if (viewType.ToUpper() == "BY CUSTOM")
                {
                    // Dispatcher.Invoke returns only after the delegate has run, so
                    // countOfCustomPhoto already holds the query result when it is copied into
                    // countValue below.
                    this.Dispatcher.Invoke(new Action(() =>
                        {
                            countOfCustomPhoto = getPhotoCountOfCustoms(cityNames, startDate, endDate);
                            lbl_photosCount.Content = "(" + countOfCustomPhoto.ToString() + ")";
                        }));

                    countValue = countOfCustomPhoto;

                    Dispatcher.Invoke(new Action(() =>
                    {
                        lbl_MonthYearName.ToolTip = "Click to view photos.";
                    }));

                    // From here the first-seen and grew-or-not logic matches the worker methods,
                    // keyed by the folder name.
                    GridLayout.Background = new SolidColorBrush(Color.FromRgb(232, 232, 232));
                    if (!StatsConst.dict_runtimeFolderAndCount.ContainsKey(nm))
                    {
                        StatsConst.dict_runtimeFolderAndCount.Add(nm, countValue);
                    }
                    else
                    {
                        int oldValue = 0;
                        oldValue = StatsConst.dict_runtimeFolderAndCount[nm];
                        if (countValue > oldValue)
                        {
                            Dispatcher.Invoke(new Action(() =>
                            {
                                lbl_photosCount.Foreground = Brushes.DarkBlue;
                            }));
                        }
                        else
                        {
                            Dispatcher.Invoke(new Action(() =>
                            {
                                lbl_photosCount.Foreground = Brushes.Gray;
                            }));
                        }
                        StatsConst.dict_runtimeFolderAndCount[nm] = countValue;
                    }
                }
            }
            catch (Exception eb)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(eb.ToString());
            }
        }

        /// <summary>
        /// Custom-folder tile whose count is read from the stored photoCount column of
        /// customFolders instead of being counted from LatLongDetails.
        /// </summary>
        public ucAllPhotosHome(string folderName, MainWindow mainLoc, string viewType, int countOfFiles)
        {
            InitializeComponent();
            try
            {
                bgw_getPhotosOnSelection = new BackgroundWorker();
                bgw_getPhotosOnSelection.DoWork += new DoWorkEventHandler(bgw_getPhotosOnSelection_DoWork);
                bgw_getPhotosOnSelection.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_getPhotosOnSelection_RunWorkerCompleted);

                selectedView = viewType;
                int countOfCustomPhoto = 0;
                mainFrm = mainLoc;
                nm = folderName;
                given_customFolder = folderName;

                lbl_MonthYearName.Content = nm;
                int countValue = 0;
                if (viewType.ToUpper() == "BY CUSTOM")
                {
                    // The folder name goes through EscapeSqlText so that a name containing an
                    // apostrophe still forms one SQL string literal.
                    string CommandText = "Select photoCount from customFolders where folder_viewName='" + EscapeSqlText(given_customFolder) + "'";
                    object countObj = pbmSqliteHelper.scalarQuery(CommandText);
                    Dispatcher.Invoke(new Action(() =>
                    {
                        lbl_photosCount.Content = "(" + countObj.ToString() + ")";
                    }));
                    // Convert.ToInt32 accepts the integer or numeric text the scalar query
                    // returns, e.g. 17 or "17" both give 17. A value it cannot convert throws, and
                    // the catch below reports the error.
                    countValue = Convert.ToInt32(countObj);
                    Dispatcher.Invoke(new Action(() =>
                    {
                        lbl_MonthYearName.ToolTip = "Click to view photos.";
                    }));

                    GridLayout.Background = new SolidColorBrush(Color.FromRgb(232, 232, 232));
                    if (!StatsConst.dict_runtimeFolderAndCount.ContainsKey(nm))
                    {
                        StatsConst.dict_runtimeFolderAndCount.Add(nm, countValue);
                    }
                    else
                    {
                        int oldValue = 0;
                        oldValue = StatsConst.dict_runtimeFolderAndCount[nm];
                        if (countValue > oldValue)
                        {
                            Dispatcher.Invoke(new Action(() =>
                            {
                                lbl_photosCount.Foreground = Brushes.DarkBlue;
                            }));
                        }
                        else
                        {
                            Dispatcher.Invoke(new Action(() =>
                            {
                                lbl_photosCount.Foreground = Brushes.Gray;
                            }));
                        }
                        StatsConst.dict_runtimeFolderAndCount[nm] = countValue;
                    }
                }
            }
            catch (Exception xa)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(xa.ToString());
            }
        }
        #endregion

        // No Cites

        #region Custom Search without Cities

        public ucAllPhotosHome(string folderName, MainWindow mainLoc, string viewType, DateTime startDate, DateTime endDate, String search)
        {
            // Same as the custom constructor with cities, but the count covers every organized
            // photo in the date range whatever its city, via getPhotoCountOfCustoms_WO_city.
            InitializeComponent();
            try
            {
                bgw_getPhotosOnSelection = new BackgroundWorker();
                bgw_getPhotosOnSelection.DoWork += new DoWorkEventHandler(bgw_getPhotosOnSelection_DoWork);
                bgw_getPhotosOnSelection.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_getPhotosOnSelection_RunWorkerCompleted);

                selectedView = viewType;
                int countOfCustomPhoto = 0;
                mainFrm = mainLoc;
                nm = folderName;
                given_customFolder = folderName;
                givenStartDate = startDate;
                givenEndDate = endDate;
                givenSearch = search;
                lbl_MonthYearName.Content = nm;

                int countValue = 0;
                if (viewType.ToUpper() == "BY CUSTOM")
                {
                    // As in the constructor with cities, the count is taken inside Invoke, which
                    // has finished by the time countValue is assigned.
                    this.Dispatcher.Invoke(new Action(() =>
                    {
                        countOfCustomPhoto = getPhotoCountOfCustoms_WO_city(startDate, endDate);
                        lbl_photosCount.Content = "(" + countOfCustomPhoto.ToString() + ")";
                    }));
                    countValue = countOfCustomPhoto;
                    Dispatcher.Invoke(new Action(() =>
                    {
                        lbl_MonthYearName.ToolTip = "Click to view photos.";
                    }));

                    GridLayout.Background = new SolidColorBrush(Color.FromRgb(232, 232, 232));
                    if (!StatsConst.dict_runtimeFolderAndCount.ContainsKey(nm))
                    {
                        StatsConst.dict_runtimeFolderAndCount.Add(nm, countValue);
                    }
                    else
                    {
                        int oldValue = 0;
                        oldValue = StatsConst.dict_runtimeFolderAndCount[nm];
                        if (countValue > oldValue)
                        {
                            Dispatcher.Invoke(new Action(() =>
                            {
                                lbl_photosCount.Foreground = Brushes.DarkBlue;
                            }));
                        }
                        else
                        {
                            Dispatcher.Invoke(new Action(() =>
                            {
                                lbl_photosCount.Foreground = Brushes.Gray;
                            }));
                        }
                        StatsConst.dict_runtimeFolderAndCount[nm] = countValue;
                    }
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }
        #endregion


        private void bgw_getPhotosOnSelection_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
            }
            catch (Exception xa)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(xa.ToString());
            }
        }
        private void bgw_getPhotosOnSelection_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        /// <summary>
        /// Doubles every single quote so the value can sit inside a quoted SQL literal: "L'Aquila"
        /// becomes "L''Aquila", and a null value becomes the empty string.
        /// </summary>
        private static string EscapeSqlText(string value)
        {
            return (value ?? "").Replace("'", "''");
        }


        #region Get Photos on the select of Date / Place / File Type
        #region City not found
        /// <summary>
        /// Loads the organized photos that have a latitude but no city into the shared list and
        /// shows them under the header "Unresolved". Errors are swallowed silently.
        /// </summary>
        public void GetCityNullFiles_toShow()
        {
            DataTable dtGetCityNull = new DataTable();
            // Clearing happens before the try, so a failed query leaves an empty list and nothing
            // is displayed, rather than showing the previous selection again.
            StatsConst.listOfPhotosRquired.Clear();
            try
            {
                string strSql = "Select FileName from LatLongDetails where Lat is not null and City='' and Organized=1";

                dtGetCityNull = pbmSqliteHelper.readerQuery(strSql);
                for (int i = 0; i < dtGetCityNull.Rows.Count; i++)
                {
                    try
                    {
                        // A row whose FileName cell cannot be read is skipped, but it still counts
                        // toward photoCount, which comes from the row count and not from the list
                        // size.
                        StatsConst.listOfPhotosRquired.Add(dtGetCityNull.Rows[i]["FileName"].ToString());
                    }
                    catch (Exception exx)
                    {
                    }
                }

                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    String fileHeaderName = "Unresolved";
                    int photoCount = dtGetCityNull.Rows.Count;
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, fileHeaderName, photoCount);
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Loads organized photos whose Lat is the empty string and shows them under "No EXIF
        /// data"; it matches the count produced by GetFilesLatLonNull.
        /// </summary>
        public void GetFilesLatLonNull_toShow()
        {
            DataTable dtGetCityNull = new DataTable();
            StatsConst.listOfPhotosRquired.Clear();
            try
            {                
                string strSql = "Select FileName from LatLongDetails where Lat='' and Organized=1";
                dtGetCityNull = pbmSqliteHelper.readerQuery(strSql);
                for (int i = 0; i < dtGetCityNull.Rows.Count; i++)
                {
                    try
                    {
                        StatsConst.listOfPhotosRquired.Add(dtGetCityNull.Rows[i]["FileName"].ToString());
                    }
                    catch (Exception exx)
                    {
                    }
                }

                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    String fileHeaderName = "No EXIF data";
                    int photoCount = dtGetCityNull.Rows.Count;
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, fileHeaderName, photoCount);
                }
            }
            catch (Exception ex)
            {
            }
        }
        #endregion

        /// <summary>
        /// Click on the tile: opens the photo menu for the current view, then loads that view's
        /// photos. Which loader runs depends on selectedView and on the special month or city
        /// values.
        /// </summary>
        private void panel_monthYear_MouseDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (selectedView.ToUpper() == "BY DATE")
                {
                    mainFrm.ShowControl_photoMenu_Test("By Date", "open");
                    // "WITHOUT DATE" selects rows with an empty Img_Date; any other month goes
                    // through the month and year query.
                    if (given_month.ToUpper() == "WITHOUT DATE")
                    {
                        GetPhotos_ByWODate();
                    }
                    else
                    {
                        // A year that is not an integer makes Convert.ToInt32 throw; the catch
                        // below reports it and no photos are loaded.
                        GetPhotos_ByDate(given_month, Convert.ToInt32(given_year));
                    }
                }
                else if (selectedView.ToUpper() == "BY PLACE")
                {
                    mainFrm.ShowControl_photoMenu_Test("By Place", "open");
                    // The special city names are checked before the plain City match, so a tile
                    // named "Unresolved" or "NoExif" never runs the ordinary City query when
                    // clicked.
                    if (given_city.ToUpper() == "UNRESOLVED")
                    {
                        GetCityNullFiles_toShow();
                    }
                    else
                    {
                        if (given_city.ToUpper() == "NOEXIF")
                        {
                            GetFilesLatLonNull_toShow();
                        }
                        else
                        {
                            GetPhotos_ByPlace(given_city);
                        }                        
                    }
                }
                else if (selectedView.ToUpper() == "BY CUSTOM")
                {
                    // Custom tiles are loaded from the files on disk, not from the database
                    // queries used for their counts.
                    mainFrm.ShowControl_photoMenu_Test("By Custom", "open");
                    getPhotosOfCustomsSelectedFolders(given_customFolder);
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        //Load details of pictures in selectedCustomFolder
        public void getPhotosOfCustomsSelectedFolders(String selectedCustomFolderName)
        {
            // Collects every file path under the custom folder, searching all subdirectories, and
            // displays them with the folder name as header. A missing folder throws, and the
            // silent catch leaves the list empty.
            try
            {
                StatsConst.listOfPhotosRquired.Clear();
                // The array holds file paths, not directories. The "*" pattern with
                // SearchOption.AllDirectories includes files at any depth below the folder.
                string[] directoriesAvailable = Directory.GetFiles(StatsConst.Organizer_MasterFolder + "Custom folders\\" + selectedCustomFolderName, "*", SearchOption.AllDirectories);

                foreach (String dirName in directoriesAvailable)
                {
                    try
                    {
                        StatsConst.listOfPhotosRquired.Add(dirName);
                    }
                    catch (Exception ex)
                    {

                    }

                }

                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    String fileHeaderName = selectedCustomFolderName;
                    // photoCount is the number of files found, which equals the list size here
                    // because Add on the list is the only step that could fail.
                    int photoCount = directoriesAvailable.Length;
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, fileHeaderName, photoCount);
                }
            }
            catch (Exception ex)
            {

            }

        }
        //Count of pictures for the "By Custom" folder name without cities
        public int getPhotoCountOfCustoms_WO_city(DateTime startDate, DateTime endDate)
        {
            // Counts organized photos whose Img_Date lies in the inclusive range from startDate to
            // endDate; returns 0 if the query throws.
            int countValueFile = 0;
            try
            {
                DataTable dt = new DataTable();
                // Both ends are formatted as yyyy-MM-dd and passed through SQLite date(), so only
                // the day part of each DateTime matters. BETWEEN includes both ends.
                String strSql = "Select FileName from LatLongDetails  where Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') and Organized=1 order by Img_Date";

                dt = pbmSqliteHelper.readerQuery(strSql);
                // Both branches return the row count, so an empty result gives 0.
                if (dt.Rows.Count > 0)
                {
                    countValueFile = dt.Rows.Count;
                    return countValueFile;
                }
                else
                {
                    countValueFile = dt.Rows.Count;
                    return countValueFile;
                }
            }
            catch (Exception ex)
            {
                return countValueFile;
            }
        }
        //Count of pictures for the "By Custom" folder name 
        public int getPhotoCountOfCustoms(System.Collections.Specialized.StringCollection city, DateTime startDate, DateTime endDate)
        {
            // Counts photos for a custom selection. With no cities, it filters by date range only.
            // With cities, it builds an OR chain of City matches and adds the date range unless
            // startDate is the default DateTime.
            int countValueFile = 0;
            try
            {
                try
                {
                    DataTable dt = new DataTable();
                    String strSql = "";
                    // This date-only branch does not test Organized, unlike
                    // getPhotoCountOfCustoms_WO_city, so it can count more rows for the same
                    // range.
                    if (city.Count == 0)
                    {
                        strSql = "Select FileName from LatLongDetails  where Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";

                        dt = pbmSqliteHelper.readerQuery(strSql);

                        if (dt.Rows.Count > 0)
                        {
                            countValueFile = dt.Rows.Count;
                            return countValueFile;
                        }
                        else
                        {
                            countValueFile = dt.Rows.Count;
                            return countValueFile;
                        }

                    }
                    else
                    {
                        // The string starts with "(City='" and grows one quoted city at a time;
                        // the trim below removes the dangling "or" after the last one.
                        strSql = "Select FileName from LatLongDetails where (City='";
                        System.Text.StringBuilder strSql2 = new System.Text.StringBuilder();

                        int loopCount = city.Count;

                        if (loopCount > 0)
                        {
                            for (int i = 0; i < loopCount; i++)
                            {
                                strSql = strSql + EscapeSqlText(city[i]) + "' or City='";
                            }

                            // Drops the last 9 of the 11 characters of the trailing "' or City='",
                            // which leaves "' " as the closing quote, then closes the bracket and
                            // adds a space for the next clause. For {Paris, Rome} the string becomes
                            // "...where (City='Paris' or City='Rome' ) ".
                            strSql = strSql.Remove(strSql.Length - 9, 9) + ") ";
                        }

                        // The year, month and day parts are checked together to spot the default
                        // DateTime (year 1, month 1, day 1), which callers pass to mean no date
                        // limit.
                        int yearValue = startDate.Year;
                        int monthValue = startDate.Month;
                        int dayValue = startDate.Day;
                        DataTable dt2 = new DataTable();

                        if (!(yearValue == 1 & monthValue == 1 & dayValue == 1))
                        {
                            // The date clause begins with "and" because the city part ends with ")
                            // ", e.g. "(City='Paris' ) and Img_Date is not null and ...".
                            strSql = strSql + "and Img_Date is not null and Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";
                            dt2 = pbmSqliteHelper.readerQuery(strSql);
                            if (dt2.Rows.Count > 0)
                            {
                                countValueFile = dt2.Rows.Count;
                                return countValueFile;
                            }
                            else
                            {
                                countValueFile = dt2.Rows.Count;
                                return countValueFile;
                            }

                        }
                        else
                        {
                            // Without a date limit the query is the city OR chain alone, with no
                            // ordering and no Organized test.
                            dt2 = pbmSqliteHelper.readerQuery(strSql);
                            if (dt2.Rows.Count > 0)
                            {
                                countValueFile = dt2.Rows.Count;
                                return countValueFile;
                            }
                            else
                            {
                                countValueFile = dt2.Rows.Count;
                                return countValueFile;
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    // A null collection throws on city.Count and lands here, returning 0 after an
                    // optional message.
                    if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
                    return countValueFile;
                }
            }
            catch (Exception exa)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(exa.ToString());
                return countValueFile;
            }
        }
        /// <summary>
        /// Counts organized rows whose Img_Date is the empty string; rows with a null Img_Date are
        /// not counted.
        /// </summary>
        public int getPhotosCount_byWODate()
        {
            DataTable dtGetCityNull = new DataTable();
            try
            {
                string strSql = "select FileName from LatLongDetails where Img_Date='' and Organized=1";

                dtGetCityNull = pbmSqliteHelper.readerQuery(strSql);

                return dtGetCityNull.Rows.Count;


            }
            catch (Exception ee)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ee.ToString());

                return dtGetCityNull.Rows.Count;
            }
        }

        /// <summary>
        /// Counts organized photos taken in one month of one year. Returns 0 if the query throws.
        /// </summary>
        public int getPhotosCount_byDate(String monthName, String year)
        {
            DataTable dtGetCityNull = new DataTable();
            try
            {
                // strftime('%m') yields a two-digit month, so the name must be mapped first, e.g.
                // "Mar" gives "03". An unknown name gives "", which matches no row, so the count
                // is 0.
                string month = GetMonthInTwoDigit(monthName);

                string strSql = "SELECT FileName from LatLongDetails where  strftime('%m',Img_Date) ='" + month + "' and strftime('%Y', Img_Date) ='" + EscapeSqlText(year) + "' and Organized=1 order by Img_Date";

                dtGetCityNull = pbmSqliteHelper.readerQuery(strSql);

                return dtGetCityNull.Rows.Count;


            }
            catch (Exception electd)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(electd.ToString());
                return dtGetCityNull.Rows.Count;
            }
        }

        /// <summary>
        /// Counts organized rows whose City equals the given name exactly, using SQLite's default
        /// string comparison.
        /// </summary>
        public int getPhotosCount_byPlace(String cityName)
        {
            DataTable dtGetCityNull = new DataTable();
            try
            {
                string strSql = "SELECT FileName from LatLongDetails where City='" + EscapeSqlText(cityName) + "' and Organized=1";

                dtGetCityNull = pbmSqliteHelper.readerQuery(strSql);

                return dtGetCityNull.Rows.Count;

            }
            catch (Exception exww)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(exww.ToString());
                return dtGetCityNull.Rows.Count;
            }
        }

        /// <summary>
        /// Maps a month name to its two-digit number, ignoring case. It accepts three-letter forms
        /// except June, July and September, which must be "JUNE", "JULY" and "SEPT", so "Sep"
        /// returns "". A null month throws inside the try and also returns "".
        /// </summary>
        public string GetMonthInTwoDigit(String month)
        {
            string monthFinal = "";
            try
            {

                if (month.ToUpper() == "JAN")
                {
                    monthFinal = "01";
                }
                else if (month.ToUpper() == "FEB")
                {
                    monthFinal = "02";
                }
                else if (month.ToUpper() == "MAR")
                {
                    monthFinal = "03";
                }
                else if (month.ToUpper() == "APR")
                {
                    monthFinal = "04";
                }
                else if (month.ToUpper() == "MAY")
                {
                    monthFinal = "05";
                }
                else if (month.ToUpper() == "JUNE")
                {
                    monthFinal = "06";
                }
                else if (month.ToUpper() == "JULY")
                {
                    monthFinal = "07";
                }
                else if (month.ToUpper() == "AUG")
                {
                    monthFinal = "08";
                }
                else if (month.ToUpper() == "SEPT")
                {
                    monthFinal = "09";
                }
                else if (month.ToUpper() == "OCT")
                {
                    monthFinal = "10";
                }
                else if (month.ToUpper() == "NOV")
                {
                    monthFinal = "11";
                }
                else if (month.ToUpper() == "DEC")
                {
                    monthFinal = "12";
                }

                return monthFinal;
            }
            catch (Exception exxa)
            { return monthFinal; }
        }

        //Loads the custom pictures with city
        public void getPhotoOfCustoms(System.Collections.Specialized.StringCollection city, DateTime startDate, DateTime endDate, String customFolderName)
        {
            // Loads the photos of a custom selection with the same query rules as
            // getPhotoCountOfCustoms and shows them under customFolderName.
            try
            {
                // Cleared first so that a failed or empty query shows nothing, rather than the
                // previous selection.
                StatsConst.listOfPhotosRquired.Clear();
                DataTable dt = new DataTable();
                try
                {
                    // An empty collection means no city filter: the list comes from the date range
                    // alone, without the Organized test.
                    if (city.Count == 0)
                    {
                        String strSql = "Select FileName from LatLongDetails  where Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";

                        dt = pbmSqliteHelper.readerQuery(strSql);
                        for (int i = 0; i < dt.Rows.Count; i++)
                        {
                            try
                            {
                                StatsConst.listOfPhotosRquired.Add(dt.Rows[i]["FileName"].ToString());
                            }
                            catch (Exception exx)
                            {
                            }
                        }

                    }
                    else
                    {
                        string strSql = "Select FileName from LatLongDetails where (City='";
                        System.Text.StringBuilder strSql2 = new System.Text.StringBuilder();

                        int loopCount = city.Count;

                        if (loopCount > 0)
                        {
                            for (int i = 0; i < loopCount; i++)
                            {
                                strSql = strSql + EscapeSqlText(city[i]) + "' or City='";
                            }

                            // Same trim as in the count query: for {Paris, Rome} it leaves
                            // "(City='Paris' or City='Rome' ) ", with the trailing space before "and
                            // Img_Date" is appended.
                            strSql = strSql.Remove(strSql.Length - 9, 9) + ") ";
                        }
                        int yearValue = startDate.Year;
                        int monthValue = startDate.Month;
                        int dayValue = startDate.Day;

                        // The default startDate (year 1, month 1, day 1) drops the date clause, so
                        // all rows for the chosen cities are loaded.
                        if (!(yearValue == 1 & monthValue == 1 & dayValue == 1))
                        {
                            strSql = strSql + "and Img_Date is not null and Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";
                            dt = pbmSqliteHelper.readerQuery(strSql);
                            for (int i = 0; i < dt.Rows.Count; i++)
                            {
                                try
                                {
                                    StatsConst.listOfPhotosRquired.Add(dt.Rows[i]["FileName"].ToString());
                                }
                                catch (Exception exx)
                                {
                                }
                            }

                        }
                        else
                        {
                            dt = pbmSqliteHelper.readerQuery(strSql);
                            for (int i = 0; i < dt.Rows.Count; i++)
                            {
                                try
                                {
                                    StatsConst.listOfPhotosRquired.Add(dt.Rows[i]["FileName"].ToString());
                                }
                                catch (Exception exx)
                                {
                                }
                            }
                        }

                    }

                }
                catch (Exception ex)
                {
                    // If the query throws, dt is still the empty table created above and the list
                    // stays empty, so the display call below is skipped.
                    if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
                }
                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    // The count passed is the query's row count, which can exceed the list size
                    // only if some FileName cells failed to read.
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, customFolderName, dt.Rows.Count);
                }
            }
            catch (Exception exa)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(exa.ToString());
            }
        }





        /// <summary>
        /// Loads organized photos in the inclusive date range, whatever their city, ordered by
        /// Img_Date, and shows them under the given folder name.
        /// </summary>
        public void getPhotoOfCustoms_WO_City(DateTime startDate, DateTime endDate, string customeFolderName)
        {

            try
            {
                StatsConst.listOfPhotosRquired.Clear();
                DataTable dt = new DataTable();

                String strSql = "Select FileName from LatLongDetails  where Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') and Organized=1 order by Img_Date";


                dt = pbmSqliteHelper.readerQuery(strSql);
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    try
                    {
                        StatsConst.listOfPhotosRquired.Add(dt.Rows[i]["FileName"].ToString());
                    }
                    catch (Exception exx)
                    {
                    }
                }

                // Nothing is shown when the range matches no rows; the main window keeps whatever
                // it displayed before.
                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, customeFolderName, dt.Rows.Count);
                }
            }
            catch (Exception exa)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(exa.ToString());
            }
        }


        /// <summary>
        /// Loads one month's photos for the date tile and shows them under the month name and year,
        /// e.g. "Mar" and a year give the header "Mar &lt;year&gt;".
        /// </summary>
        private void GetPhotos_ByDate(String selectedMonth, int selectedYear)
        {
            try
            {
                StatsConst.listOfPhotosRquired.Clear();
                string month = GetMonthInTwoDigit(selectedMonth);

                DataTable dt = new DataTable();
                // Besides the month, year and Organized tests, this query also requires
                // folderOrAccountRemoved=0, which the tile's count query does not. photoCount can
                // therefore be lower than the figure on the tile.
                String strSql = "Select FileName from LatLongDetails where strftime('%m',Img_Date) ='" + month + "' and strftime('%Y', Img_Date) = '" + selectedYear + "' and folderOrAccountRemoved=0 and Organized=1 order by Img_Date";
                dt = pbmSqliteHelper.readerQuery(strSql);

                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    try
                    {
                        StatsConst.listOfPhotosRquired.Add(dt.Rows[i]["FileName"].ToString());
                    }
                    catch (Exception exx)
                    {
                    }
                }

                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    String fileHeaderName = selectedMonth + " " + selectedYear;
                    int photoCount = dt.Rows.Count;
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, fileHeaderName, photoCount);
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Loads organized photos with an empty Img_Date under the header "Without Date"; it
        /// matches getPhotosCount_byWODate.
        /// </summary>
        private void GetPhotos_ByWODate()
        {
            try
            {
                StatsConst.listOfPhotosRquired.Clear();
                DataTable dt = new DataTable();
                String strSql = "select FileName from LatLongDetails where Img_Date='' and Organized=1";

                dt = pbmSqliteHelper.readerQuery(strSql);

                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    try
                    {
                        StatsConst.listOfPhotosRquired.Add(dt.Rows[i]["FileName"].ToString());
                    }
                    catch (Exception exx)
                    {
                    }
                }

                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    String fileHeaderName = "Without Date";
                    int photoCount = dt.Rows.Count;
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, fileHeaderName, photoCount);
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }


        //Loads the photos available in the specific place
        private void GetPhotos_ByPlace(String city)
        {
            // Clears and refills the shared list with the city's organized photos in Img_Date
            // order, then shows them under the city name.
            try
            {
                StatsConst.listOfPhotosRquired.Clear();
                DataTable dt = new DataTable();

                // The name goes through EscapeSqlText, so a city with an apostrophe matches its
                // stored value instead of ending the literal early.
                String strSql = "Select FileName from LatLongDetails where  City='" + EscapeSqlText(city) + "' and Organized=1 order by Img_Date";

                dt = pbmSqliteHelper.readerQuery(strSql);

                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    try
                    {
                        StatsConst.listOfPhotosRquired.Add(dt.Rows[i]["FileName"].ToString());
                    }
                    catch (Exception exx)
                    {
                    }
                }
                if (StatsConst.listOfPhotosRquired.Count > 0)
                {
                    String fileHeaderName = city;
                    int photoCount = dt.Rows.Count;
                    mainFrm.displayPhotosBySelection(StatsConst.listOfPhotosRquired, fileHeaderName, photoCount);

                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }
        #endregion

        #region Background Work For Folders

        private void bgw_getCountByDate_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        private void bgw_getCountByPlace_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        #endregion

    }
}
