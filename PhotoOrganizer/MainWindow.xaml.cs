/*
 * Runs the main window of a photo organizer and the work behind it: registering source folders and
 * online accounts, watching those folders, recording each photo's path, GPS position, taken date
 * and nearest city in the LatLongDetails table, and moving unorganized photos into "year month"
 * folders under one destination folder. Long jobs run on BackgroundWorkers and reach controls
 * through Dispatcher.Invoke, while paging, side-menu panels and the destination path live in
 * StatsConst statics shared with the user controls. OrganizedFolders rows with a year feed the By
 * Date views and rows without one feed the By Place views. Closing the window only hides it behind
 * the tray icon.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.NetworkInformation;
using System.Runtime.InteropServices;
using Organizer.GoogleLogin;
using Organizer.FacebookLogin;
using System.Windows;
using System.Linq.Expressions;
using System.Windows.Controls;
using Microsoft.Win32;
using System.Data;
using System.IO.IsolatedStorage;
using System.Windows.Media.Imaging;
using System.Security.Cryptography;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Device.Location;
using System.Windows.Threading;
using System.Windows.Controls.Primitives;
using System.Configuration;
using System.Collections.Specialized;
using System.Windows.Input;
using System.Threading;
using System.Threading.Tasks;
using System.Globalization;
using System.Windows.Media.Animation;
using System.Runtime.Serialization.Json;
using System.Text;
using System.Windows.Navigation;
using System.Timers;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for MainWindow.xaml
    /// </summary>
    public partial class MainWindow : Window
    {
        /// <summary>
        /// Win32 message number that switches redrawing of a window on or off, for use with the
        /// SendMessage import below.
        /// </summary>
        const int WM_SETREDRAW = 11;
        /// <summary>
        /// One worker per job. Each is started only after an IsBusy check, so a request that
        /// arrives while its worker is still running is dropped rather than queued. All of these
        /// except bgw_OnAppStart and bgw_putIntoLogEntries are created in stuffsOnAppStartUp and
        /// stay null until a signed-in user is known.
        /// </summary>
        BackgroundWorker bgw_moveFilesInOrganizer, bgw_checkModifiedDirectory, bgw_checkModifiedOnlinePhotos, bgw_loadAllphotosHomeAtStart, bgw_putIntoLogEntries,
            bgw_AllPhotosClick, bgw_OnAppStart, bgw_LoadSideMenuOnStartUp, bgw_forCheckUpdate;
        /// <summary>
        /// Recreated on every ShowControl_photoMenu_Test call, so side-menu open and close requests
        /// are not dropped the way requests to the other workers are.
        /// </summary>
        BackgroundWorker bgw_SideMenuDatePlaceCustom;
        /// <summary>
        /// Page numbers 1 to total_page, rebuilt each time the photo list is refilled.
        /// </summary>
        ObservableCollection<int> pageCollection = new ObservableCollection<int>();
        /// <summary>
        /// Every PhotoViewModel of the folder being viewed; list_local holds only the slice for the
        /// page on screen, and DataContext is pointed at one or the other.
        /// </summary>
        ObservableCollection<PhotoViewModel> list = new ObservableCollection<PhotoViewModel>();
        ObservableCollection<PhotoViewModel> list_local = new ObservableCollection<PhotoViewModel>();
        /// <summary>
        /// Serializes the body of the Parallel.ForEach in OrganizePhotosInDestinationFolder, so
        /// file moves and their database updates happen one at a time.
        /// </summary>
        object thisLock = new object();
        /// <summary>
        /// Win32 SendMessage, declared with a bool wParam so it matches on/off messages such as
        /// WM_SETREDRAW.
        /// </summary>
        [DllImport("user32.dll")]
        public static extern int SendMessage(IntPtr hWnd, Int32 wMsg, bool wParam, Int32 lParam);

        /// <summary>
        /// Runs on the UI thread. The start-up worker is launched before the splash is shown, but
        /// its Dispatcher.Invoke calls have to wait for this thread, so its grid changes land only
        /// after this constructor has finished and the splash is up.
        /// </summary>
        public MainWindow()
        {
            InitializeComponent();
            try
            {
                // Both workers are wired before either is started, because
                // CheckLoginStateInCurrentMachine reads bgw_putIntoLogEntries.IsBusy from the
                // start-up worker's thread.
                bgw_OnAppStart = new BackgroundWorker();
                bgw_OnAppStart.DoWork += new DoWorkEventHandler(bgw_OnAppStart_DoWork);
                bgw_OnAppStart.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_OnAppStart_RunWorkerCompleted);

                bgw_putIntoLogEntries = new BackgroundWorker();
                bgw_putIntoLogEntries.DoWork += new DoWorkEventHandler(bgw_putIntoLogEntries_DoWork);
                bgw_putIntoLogEntries.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_putIntoLogEntries_RunWorkerCompleted);
                bgw_OnAppStart.RunWorkerAsync();
                // First log post; any other post made while this one is still being sent is
                // skipped by its own IsBusy check.
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Organizer Luanching ");
                // Hides every page grid, then shows only the splash; it stays up until the
                // start-up worker hides it.
                AllGridCoolapsed();
                grid_SplashScreen.Visibility = Visibility.Visible;

                // The tray icon is made before login, so its menu exists even on the login screen;
                // Window_Closing relies on it, since closing only hides the window.
                InitializeNotifyIcon();
                // The file-move status line stays hidden until UnderCaseFunctionality moves a
                // photo.
                hideFileStatusLblAndProgress();
            }
            catch (Exception ex)
            {
                // Exception text is shown only when StatsConst.showExceptionMessage is set;
                // otherwise the failure is silent. The same switch guards most catch blocks in
                // this class.
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #region "PUTTING ENTRIES IN TO LOGENTRIES"
        /// <summary>
        /// Runs on a worker thread. The argument is the message text; the current time is appended
        /// and StatsConst.postToLogentries sends it with the organizer log token. The catch
        /// swallows every send failure, so logging cannot disturb the code that asked for it.
        /// </summary>
        private void bgw_putIntoLogEntries_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                // Every caller passes a string; DateTime.Now is appended here as well, so entries
                // that already embed a time carry two.
                string message = e.Argument.ToString();
                StatsConst.postToLogentries(StatsConst.token_log_organizer, message + DateTime.Now);
            }
            catch (Exception)
            {
                
            }
        }

        private void bgw_putIntoLogEntries_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }
        #endregion
        /// <summary>
        /// Keeps the first database read off the UI thread so the splash stays responsive.
        /// </summary>
        private void bgw_OnAppStart_DoWork(object sender, DoWorkEventArgs e)
        {
            CheckLoginStateInCurrentMachine();
        }

        private void bgw_OnAppStart_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        /// <summary>
        /// Chooses the first screen. A userInfo row with a loginEmail means a returning user: the
        /// address becomes StatsConst.Organizer_UserEmail, the account is checked through
        /// StatsConst.verifyUserAndFix, OrganizedFolders is topped up from photo dates and cities,
        /// and the main grid is shown. No row means the Google/Facebook login grid. Runs on the
        /// start-up worker, so every control change goes through the dispatcher.
        /// </summary>
        public void CheckLoginStateInCurrentMachine()
        {
            try
            {
                string query = "select loginEmail from userInfo";
                // A null result is treated as no stored login; only the first loginEmail value
                // returned is used.
                var obj = pbmSqliteHelper.scalarQuery(query);
                if (obj != null)
                {
                    
                    StatsConst.Organizer_UserEmail = obj.ToString();
                    if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail +" user exist. app started "+ DateTime.Now);
                    // The stored address is checked for this product, platform and the Free plan.
                    StatsConst.verifyUserAndFix(obj.ToString(), "Organizer", "Windows", "Free");
                    // Both calls add missing OrganizedFolders rows before ViewWorkingMainGrid
                    // starts the workers that build cards from that table.
                    photosHome_getYearsAndMonths_InsertSeperate();
                    InsertCity();
                    // Starts the full start-up wiring on the UI thread and hides the splash.
                    ViewWorkingMainGrid(obj.ToString());
                    Dispatcher.Invoke((Action)(() => {
                        // Runs after the main grid is up: when at least one source is listed but
                        // no destination name or path is set, the user is told to pick a
                        // destination next. The single & evaluates all three tests.
                        if (StatsConst.stkpnl_UC_AddNEwFolder.Children.Count > 0 & StatsConst.UserSelectedDestinationFolder_path == "" & StatsConst.UserSelectedDestinationFolder_name == "")
                        {
                            MessageBox.Show("To start organizing please select your Destination folder next.", "Select Destination Folder", MessageBoxButton.OK, MessageBoxImage.Information);
                        }
                        
                    }));
                }
                else
                {
                   // Organizer_UserEmail has not been set on this path, so the log text carries
                   // whatever the static held before.
                   if (!bgw_putIntoLogEntries.IsBusy)
                   bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " New user entry " + DateTime.Now);
                    // The login grid replaces the splash; GetCallFromGoogleFacebookBrowser is the
                    // way from there to the main grid once a browser login returns an address.
                    ViewLoginGrid();
                    Dispatcher.Invoke((Action)(() => {
                        grid_SplashScreen.Visibility = Visibility.Hidden;
                    }));
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Adds an OrganizedFolders place row for each distinct non-empty city in LatLongDetails.
        /// Year and month are passed empty, which sends keepOrganizedFoldersInDB down its place
        /// branch, where a row is added only if the folder name is not stored yet, so repeated runs
        /// add nothing new.
        /// </summary>
        public void InsertCity()
        {
            try
            {
                DataTable tb_city = new DataTable();
                string query = "Select DISTINCT City as city FROM LatLongDetails where city!= '' order by City";
                tb_city = pbmSqliteHelper.readerQuery(query);
                for (int i=0; i<tb_city.Rows.Count;i++)
                {
                    try
                    {
                        // A failure for one city is skipped so the remaining cities are still
                        // added.
                        keepOrganizedFoldersInDB("", "",StatsConst.Organizer_UserEmail, tb_city.Rows[i]["City"].ToString());
                    }
                    catch(Exception)
                    {

                    }
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Called from the start-up worker. Everything runs in one Dispatcher.Invoke because
        /// stuffsOnAppStartUp and the grid changes touch controls; the inner Invoke is already on
        /// the UI thread and runs straight away.
        /// </summary>
        public void ViewWorkingMainGrid(string userName)
        {
            try
            {
                Dispatcher.Invoke((Action)(() => 
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        grid_SplashScreen.Visibility = Visibility.Hidden;
                    }));

                    // Creates the workers and the timer and loads sources, destination and counts
                    // before the grids are switched, so the dashboard appears already filled.
                    stuffsOnAppStartUp();
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                    grid_DashboardItems.Visibility = Visibility.Visible;
                    lbl_UserName.Content = "Welcome, " + userName;
                    // Keeps the static in step with the name shown, for the log posts and
                    // OrganizedFolders rows that read it.
                    StatsConst.Organizer_UserEmail = userName;
                    separator_Dashboard.Visibility = Visibility.Visible;
                    separator_Photos.Visibility = Visibility.Hidden;
                }));
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        
        /// <summary>
        /// True when FolderAccountDetails holds at least one source folder row; a query error also
        /// reads as false.
        /// </summary>
        public bool isFolderAssociated()
        {
            try
            {
                string query = "select folderOrUser_name from FolderAccountDetails where added_type='folder'";
                var obj = pbmSqliteHelper.scalarQuery(query);
                if (obj != null)
                {                    
                    return true;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// True when a destinationFolder row exists; a query error reads as false.
        /// </summary>
        public bool isDestinationFolderAssociated()
        {
            try
            {
                string query = "select folderName from destinationFolder";
                var obj = pbmSqliteHelper.scalarQuery(query);
                if (obj != null)
                {
                    return true;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Start-up wiring for a signed-in user, run on the UI thread. It creates the remaining
        /// workers, resets the date, place and custom counters, binds the window to the full photo
        /// list, arms the twelve-hour account check, then loads the destination, the source list
        /// (which also starts file watchers), the destination and total counts, and last starts the
        /// photos-home worker. It also runs after a browser login, each time with new worker
        /// objects.
        /// </summary>
        private void stuffsOnAppStartUp()
        {
            try
            {
                bgw_AllPhotosClick = new BackgroundWorker();
                bgw_AllPhotosClick.DoWork += new DoWorkEventHandler(bgw_AllPhotosClick_DoWork);
                bgw_AllPhotosClick.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_AllPhotosClick_RunWorkerCompleted);

                bgw_checkModifiedDirectory = new BackgroundWorker();
                bgw_checkModifiedDirectory.DoWork += new DoWorkEventHandler(bgw_checkModifiedDirectory_DoWork);
                bgw_checkModifiedDirectory.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_checkModifiedDirectory_RunWorkerCompleted);

                bgw_checkModifiedOnlinePhotos = new BackgroundWorker();
                bgw_checkModifiedOnlinePhotos.DoWork += new DoWorkEventHandler(bgw_checkModifiedOnlinePhotos_DoWork);
                bgw_checkModifiedOnlinePhotos.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_checkModifiedOnlinePhotos_RunWorkerCompleted);

                bgw_loadAllphotosHomeAtStart = new BackgroundWorker();
                bgw_loadAllphotosHomeAtStart.DoWork += new DoWorkEventHandler(bgw_loadAllphotosHomeAtStart_DoWork);
                bgw_loadAllphotosHomeAtStart.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadAllphotosHomeAtStart_RunWorkerCompleted);

                bgw_LoadSideMenuOnStartUp = new BackgroundWorker();
                bgw_LoadSideMenuOnStartUp.DoWork += new DoWorkEventHandler(bgw_LoadSideMenuOnStartUp_DoWork);
                bgw_LoadSideMenuOnStartUp.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_LoadSideMenuOnStartUp_RunWorkerCompleted);

                bgw_moveFilesInOrganizer = new BackgroundWorker();
                bgw_moveFilesInOrganizer.DoWork += new DoWorkEventHandler(bgw_moveFilesInOrganizer_DoWork);
                bgw_moveFilesInOrganizer.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_moveFilesInOrganizer_RunWorkerCompleted);

                bgw_forCheckUpdate = new BackgroundWorker();
                bgw_forCheckUpdate.DoWork += new DoWorkEventHandler(bgw_forCheckUpdate_DoWork);
                bgw_forCheckUpdate.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_forCheckUpdate_RunWorkerCompleted);
                // The counters restart at zero because the photos-home and side-menu builders fill
                // their panels from scratch.
                StatsConst.countUC_date = 0;
                StatsConst.countUC_place = 0;
                StatsConst.countUC_custom = 0;
                // The full list is bound first; displayPhotosBySelection later switches
                // DataContext to the one-page slice.
                DataContext = list;
                TopMenuIcon_Non_Active();
                // Paging controls stay hidden until a folder of photos is displayed.
                hidePagingContents();
                // AutoReset is false, so the timer fires once; OnElapsedTime re-arms it after
                // every check.
                checkOnlineAccountsPhotos.Elapsed += new ElapsedEventHandler(OnElapsedTime);
                checkOnlineAccountsPhotos.Enabled = true;
                checkOnlineAccountsPhotos.AutoReset = false;
                // 1000 ms × 60 × 60 × 12 = 43,200,000 ms, twelve hours between online account
                // checks.
                checkOnlineAccountsPhotos.Interval = ((1000 * 60) * 60) * 12;//every 12 hrs
                // The destination is loaded before GetAllPhotosCountOfDestinationFolder, which
                // filters on StatsConst.UserSelectedDestinationFolder_path.
                GetSetDestinationFolderIfExist();
                // Rebuilds the source list and a set of watchers for each source folder.
                GetAddedFoldersAndAccounts();
                GetAllPhotosCountOfDestinationFolder();
                // Fills both total-photo labels from the number of organized photos.
                getAndShowTotalCount();
               // Starts the photos-home build in the background if it is not already running.
               if(!bgw_loadAllphotosHomeAtStart.IsBusy)
               bgw_loadAllphotosHomeAtStart.RunWorkerAsync();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Builds the three side-menu panels from LatLongDetails and customFolders; the panels are
        /// attached to the side menu only when their header is opened.
        /// </summary>
        private void bgw_LoadSideMenuOnStartUp_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                OpenDateView_SideMenu();
                OpenPlaceView_SideMenu();
                OpenCustom_SideMenu();
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_LoadSideMenuOnStartUp_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }
        /// <summary>
        /// Hides every grid and shows only the login choices; the change goes through the
        /// dispatcher, so any thread may call it.
        /// </summary>
        public void ViewLoginGrid()
        {
            try
            {
                Dispatcher.Invoke((Action)(() => 
                {
                    AllGridCoolapsed();
                    grid_LoginWithGoogleFB.Visibility = Visibility.Visible;
                }));
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Enables the remove-destination icon from any thread through the dispatcher;
        /// disableDestinationRemove is its counterpart.
        /// </summary>
        public void enableDestinationRemove()
        {
            try
            {
                Dispatcher.Invoke((Action)(() => 
                {
                    img_removeDestinationFolder.IsEnabled = true;
                }));
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        public void disableDestinationRemove()
        {
            try
            {
                Dispatcher.Invoke((Action)(() => 
                {
                    img_removeDestinationFolder.IsEnabled = false;
                }));
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #region "TRAY ICON MENUS"
        private System.Windows.Forms.NotifyIcon notify;
        private System.Windows.Forms.ContextMenuStrip trayMenu1 = new System.Windows.Forms.ContextMenuStrip();
        /// <summary>
        /// Creates the tray icon with a double-click that restores the window and a four-item menu:
        /// open, check update, about, quit. The icon is the way back to a window that
        /// Window_Closing has minimized and removed from the taskbar.
        /// </summary>
        private void InitializeNotifyIcon()
        {
            notify = new System.Windows.Forms.NotifyIcon();
            // The icon and the menu images below come from the project's embedded resources.
            notify.Icon = Properties.Resources.icon_16x16_WT1;
            notify.Text = "Organizer";
            notify.Visible = true;
            // This event comes from Windows Forms, so the handler takes a Windows Forms
            // MouseEventArgs rather than a WPF one.
            notify.MouseDoubleClick += notify_MouseDoubleClick;
            // The icon leaves the notification area with the program (App.OnExit disposes only its own field).
            System.Windows.Application.Current.Exit += (s, e) => notify.Dispose();

            System.Drawing.Image iconQuit = Properties.Resources.quite;

            System.Drawing.Image iconOpen = Properties.Resources.icon_16x16_WT;

            System.Drawing.Image iconUpdate = Properties.Resources.updates;

            System.Drawing.Image iconAboutUs = Properties.Resources.backupinfo;

            // Each menu item is added with its image and wired to its handler in one expression;
            // the items appear in this order.
            trayMenu1.Items.Add("Open Organizer", iconOpen).Click += showMainWindow;
            trayMenu1.Items.Add("Check Update", iconUpdate).Click += CheckUpdate;
            // AboutUs here is the handler method below, not the window class of the same name;
            // that handler creates the window.
            trayMenu1.Items.Add("About Us", iconAboutUs).Click += (AboutUs);
            // Quit asks for confirmation and then calls Application.Shutdown; Window_Closing
            // cancels every ordinary close.
            trayMenu1.Items.Add("Quit", iconQuit).Click += shutDownApplication;

            //add the menu to the notify icon
            notify.ContextMenuStrip = trayMenu1;
        }
        /// <summary>
        /// Tray "Check Update" handler. The worker starts with no argument, so
        /// bgw_forCheckUpdate_DoWork also reports when the installed version is current.
        /// bgw_forCheckUpdate exists only after stuffsOnAppStartUp; before that the call throws
        /// into the empty catch and nothing happens.
        /// </summary>
        private void CheckUpdate(object sender, EventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " check update clicked " + DateTime.Now);
               if(!bgw_forCheckUpdate.IsBusy)
                bgw_forCheckUpdate.RunWorkerAsync();
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Shows the About box modally, which holds this tray handler until OK is pressed.
        /// </summary>
        private void AboutUs(object sender, System.EventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " About us clicked " + DateTime.Now);
                AboutUs aboutus = new AboutUs();
                aboutus.ShowDialog();
            }
            catch (Exception)
            {
            }
        }
        #region "CHECK FOR UPDATE"
        /// <summary>
        /// Downloads a text file holding the newest version, strips its dots and compares it as an
        /// integer with the local installVersion (dots stripped) followed by buildVersion. Example:
        /// remote "1.2.35" gives 1235; local installVersion "1.2.3" with buildVersion "4" gives
        /// 1234, so an update is offered. On Yes the installer is saved to the temp folder and
        /// started, and this app then closes and shuts down on the UI thread.
        /// </summary>
        private void bgw_forCheckUpdate_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                try
                {
                    // A network or parse failure drops into the empty catches below, so a failed
                    // check shows nothing at all.
                    HttpWebRequest request = (HttpWebRequest)WebRequest.Create("https://updates.example/setupfiles/organizer/update/windows/organizer_new_version.txt");
                    HttpWebResponse response = (HttpWebResponse)request.GetResponse();
                    StreamReader sr = new StreamReader(response.GetResponseStream());
                    string installVersion = sr.ReadToEnd();
                    string installVersion_Org = installVersion;
                    // Dropping the dots leaves digits for Convert.ToInt32; text that is still not
                    // a number throws and ends the check silently.
                    installVersion = installVersion.Replace(".", "");
                    sr.Close();

                    // ConfigurationManager reads these keys from the app's configuration file; the
                    // About box reads the same two.
                    string orgInstallVersion = ConfigurationManager.AppSettings["installVersion"].ToString();
                    string org_iVersion = orgInstallVersion;
                    orgInstallVersion = orgInstallVersion.Replace(".", "");
                    string buildVersion = ConfigurationManager.AppSettings["buildVersion"].ToString();
                    // String concatenation, not addition: the buildVersion digits are appended
                    // after the install digits.
                    orgInstallVersion = orgInstallVersion + buildVersion;
                    // Only the joined digit strings are compared, e.g. 1235 against 1234.
                    if (Convert.ToInt32(installVersion) > Convert.ToInt32(orgInstallVersion))
                    {
                        // Shown from the worker thread; the answer decides whether anything is
                        // downloaded.
                        var updatemsg = MessageBox.Show("A new version of Organizer (" + installVersion_Org + ") is available. Do you want to proceed with the update? Organizer will Exit and Restart in the process.", "Organizer Update", MessageBoxButton.YesNo, MessageBoxImage.Question);
                        if (updatemsg == MessageBoxResult.Yes)
                        {
                            try
                            {
                                WebClient web = new WebClient();
                                // The installer always lands in the user's temp folder under the
                                // same name, replacing any earlier download.
                                web.DownloadFile("https://updates.example/setupfiles/organizer/update/windows/downloadDll.exe", Path.GetTempPath() + "downloadDll.exe");
                                // GetOSName returns "Windows Vista" for every 6.x version; there
                                // the installer is started with the runas verb, which asks for
                                // elevation, and elsewhere it is started directly.
                                if (GetOSName() == "Windows Vista")
                                {
                                    ProcessStartInfo pro_start1 = new ProcessStartInfo();
                                    pro_start1.UseShellExecute = true;
                                    pro_start1.Verb = "runas";
                                    pro_start1.FileName = Path.GetTempPath() + "downloadDll.exe";
                                    Process.Start(pro_start1);
                                    // Close and Shutdown touch the window, so they go through the
                                    // dispatcher from this worker thread.
                                    Dispatcher.Invoke((Action)(() =>
                                    {
                                        Close();
                                        System.Windows.Application.Current.Shutdown();
                                    }));
                                }
                                else
                                {
                                    Process.Start(Path.GetTempPath() + "downloadDll.exe");
                                    Dispatcher.Invoke((Action)(() =>
                                    {
                                        Close();
                                        System.Windows.Application.Current.Shutdown();
                                    }));
                                }
                            }
                            catch (Exception)
                            {
                                MessageBox.Show("Sorry, Organizer could not be updated. Please contact us at team@updates.example for help.");
                            }
                        }
                    }
                    else
                    {
                        // Only a run started without an argument, as CheckUpdate does, reports
                        // that no update is needed.
                        if (e.Argument == null)//##on startup no need to show msg
                        {
                            Dispatcher.Invoke((Action)(() =>
                            {
                                MessageBox.Show(this, "You are running latest version of Organizer");
                            }));
                        }
                    }
                }
                catch (Exception)
                {
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// return windows name like windows 7 , 8, Vista etc
        /// </summary>
        /// <returns></returns>
        public string GetOSName()
        {
            // Maps Environment.OSVersion to a name by platform and then major and minor version.
            // Any NT major version 6 gives "Windows Vista"; major versions above 6, unlisted minor
            // versions and other platforms leave "UNKNOWN".
            System.OperatingSystem osInfo = System.Environment.OSVersion;

            string nameString = "UNKNOWN";
            switch (osInfo.Platform)
            {
                // The Win32Windows platform is the 9x family, told apart by minor version: 0, 10
                // or 90.
                case System.PlatformID.Win32Windows:
                    {
                        // Test for the Windows 95, 98, and ME versions.
                        switch (osInfo.Version.Minor)
                        {
                            // Windows 95 version 4.00
                            case 0:
                                nameString = "Windows 95";
                                break;

                            // Windows 98 version 4.10
                            case 10:
                                if (osInfo.Version.Revision.ToString() == "2222A")
                                {
                                    nameString = "Windows 98 Second Edition";
                                }
                                else
                                {
                                    nameString = "Windows 98";
                                }
                                break;

                            // Windows ME version 4.90
                            case 90:
                                nameString = "Windows Me";
                                break;
                        }
                    }
                    break;

                // The NT family is told apart by major version, and for major 5 also by minor
                // version.
                case System.PlatformID.Win32NT:
                    {
                        // Test for the Windows NT product family.
                        switch (osInfo.Version.Major)
                        {
                            // Windows NT 3.51
                            case 3:
                                nameString = "Windows NT 3.51";
                                break;

                            // Windows NT 4.0
                            case 4:
                                nameString = "Windows NT 4.0";
                                break;

                            // Windows 2000 version 5.0
                            // Windows XP version 5.1
                            // Windows Server 2003 version 5.2
                            case 5:

                                // Major 5 with a minor version above 2 matches none of these tests
                                // and stays "UNKNOWN".
                                if (osInfo.Version.Minor == 0)
                                {
                                    nameString = "Windows 2000";
                                }
                                else if (osInfo.Version.Minor == 1)
                                {
                                    nameString = "Windows XP";
                                }

                                else if (osInfo.Version.Minor == 2)
                                {
                                    nameString = "Windows Server 2003";
                                }
                                break;

                            // Windows Vista version 6.0
                            case 6:
                                // This case covers all of 6.x, so every such system is reported as
                                // Vista and takes the runas path in bgw_forCheckUpdate_DoWork.
                                nameString = "Windows Vista";
                                break;
                        }

                    }
                    break;
            }
            return nameString;
        }
        private void bgw_forCheckUpdate_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        #endregion
        #region "EXIT FROM TRAY"
        /// <summary>
        /// Tray "Quit" handler. The second log post goes out only if the first has already
        /// finished, since both share one worker. Only Yes shuts the application down; App.OnExit
        /// and the Exit handler from InitializeNotifyIcon then dispose the tray icons.
        /// </summary>
        protected void shutDownApplication(object sender, System.EventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Quit clicked " + DateTime.Now);
                // The message box has no owner, so it can appear while the main window is hidden.
                var msg = MessageBox.Show("Sure you want to quit Organizer?", "Quit Organizer?", MessageBoxButton.YesNo, MessageBoxImage.Question);
                if (msg == MessageBoxResult.Yes)
                {
                    if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " App quiting " + DateTime.Now);
                    System.Windows.Application.Current.Shutdown();
                }
                else
                {
                    return;
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Same confirmation and shutdown as the tray handler, for callers that have no event
        /// arguments.
        /// </summary>
        protected void shutDownApplication()
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Quit clicked " + DateTime.Now);
                var msg = MessageBox.Show("Sure you want to quit Organizer?", "Quit Organizer?", MessageBoxButton.YesNo, MessageBoxImage.Question);
                if (msg == MessageBoxResult.Yes)
                {
                    if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " app quiting " + DateTime.Now);
                    System.Windows.Application.Current.Shutdown();
                }
                else
                {
                    return;
                }
            }
            catch (Exception)
            {
            }
        }
        #endregion
        #region "Open Main Window From Exit"
        /// <summary>
        /// Double-clicking the tray icon restores the window.
        /// </summary>
        void notify_MouseDoubleClick(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            showMainWindow();
        }
        /// <summary>
        /// Restores a minimized window and puts it back in the taskbar, undoing Window_Closing; a
        /// window that is not minimized is left as it is.
        /// </summary>
        private void showMainWindow()
        {
            try
            {
                if (this.WindowState == WindowState.Minimized)
                {
                    this.WindowState = WindowState.Normal;
                    this.ShowInTaskbar = true;
                }
                else
                {
                    
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Tray "Open Organizer" handler; same steps as the parameterless showMainWindow.
        /// </summary>
        private void showMainWindow(object sender, EventArgs e)
        {
            try
            {
                if (this.WindowState == WindowState.Minimized)
                {
                    this.WindowState = WindowState.Normal;
                    this.ShowInTaskbar = true;
                }
                else
                {

                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #endregion
        #endregion
       
        #region check modifed
        #region "TO CHECK INTERNET CONNECTION"
        /// <summary>
        /// Returns true when a public web page can be opened and false on any exception, so a slow
        /// or blocked network reads as offline.
        /// </summary>
        public static bool CheckForInternetConnection()
        {
            try
            {
                // Disposing the client and the stream closes the connection as soon as the check
                // is done; nothing is read from the page.
                using (var client = new WebClient())
                {
                    using (client.OpenRead("https://www.google.com"))
                    {
                        return true;
                    }
                }
            }
            catch
            {
                return false;
            }
        }
        #endregion
        #region "CHECK MODIFIED ONLINE PHOTOS"
        /// <summary>
        /// Single-shot twelve-hour timer set up in stuffsOnAppStartUp. Its Elapsed event runs on a
        /// thread-pool thread, so the handler only starts a worker and touches no controls.
        /// </summary>
        System.Timers.Timer checkOnlineAccountsPhotos = new System.Timers.Timer();
        /// <summary>
        /// Worker started by the timer. It restarts the timer's countdown, then rebuilds the source
        /// list and watchers through GetAddedFoldersAndAccounts, which does its work on the UI
        /// thread.
        /// </summary>
        private void bgw_checkModifiedOnlinePhotos_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                Console.WriteLine("checkOnlineAccountsPhotos timer into bgw_Do process...");

                checkOnlineAccountsPhotos.Stop();
                // Setting Enabled to true right after Stop starts a fresh twelve-hour countdown
                // from this moment.
                checkOnlineAccountsPhotos.Enabled = true;
                GetAddedFoldersAndAccounts();


            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        private void bgw_checkModifiedOnlinePhotos_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        /// <summary>
        /// Timer callback: it stops the timer, starts the check worker if idle, and in finally
        /// re-arms the same twelve-hour single shot, so the cycle continues even when starting the
        /// worker throws.
        /// </summary>
        private void OnElapsedTime(object source, ElapsedEventArgs e)
        {
            try
            {

                checkOnlineAccountsPhotos.Stop();
                // Disabling first keeps a second elapse from arriving while this one is handled.
                checkOnlineAccountsPhotos.Enabled = false;
                Console.WriteLine("checkOnlineAccountsPhotos timer entered at >> " + DateTime.Now);
                if(!bgw_checkModifiedOnlinePhotos.IsBusy)
                bgw_checkModifiedOnlinePhotos.RunWorkerAsync();

            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
            finally
            {
                // Interval is set again before Start, giving exactly twelve hours to the next
                // check.
                checkOnlineAccountsPhotos.Interval = ((1000 * 60) * 60) * 12;//every 12 hrs
                checkOnlineAccountsPhotos.Enabled = true;
                checkOnlineAccountsPhotos.Start();
                Console.WriteLine("checkOnlineAccountsPhotos timer exiting and set interval to next 6 hrs at >> " + DateTime.Now);
            }
        }
        #endregion
        #region "CHECK MODIFIED FILE SYSTEM"
        /// <summary>
        /// Watchers per registered source path: the root's watcher followed by one for each
        /// subfolder. They are kept so a later CreateFileWatcher for the same path can dispose the
        /// old set instead of stacking a second one.
        /// </summary>
        Dictionary<string, List<FileSystemWatcher>> fileWatchers = new Dictionary<string, List<FileSystemWatcher>>();
        /// <summary>
        /// Guards the IsBusy check in OnChanged, which watchers raise on thread-pool threads.
        /// </summary>
        object watcherLock = new object();
        /// <summary>
        /// Watches a source folder for new files. A FileSystemWatcher does not include subfolders
        /// unless asked, so one is made for the root and one for each subfolder found now; folders
        /// made later are covered when this runs again, as it does on each rescan. If the root
        /// cannot be listed, GetDirectories throws to the caller before any watcher is replaced.
        /// </summary>
        public void CreateFileWatcher(string path)
        {
            string[] Dirs = System.IO.Directory.GetDirectories(path, "*", System.IO.SearchOption.AllDirectories);
            List<FileSystemWatcher> watchers;
            // Disposing the earlier watchers for this path stops their events before the new set
            // starts.
            if (fileWatchers.TryGetValue(path, out watchers))
            {
                foreach (FileSystemWatcher oldWatcher in watchers)
                    oldWatcher.Dispose();
            }
            watchers = new List<FileSystemWatcher>();
            // The new list is stored before any watcher is added, so even a partly built set is
            // found and disposed next time.
            fileWatchers[path] = watchers;
            FileSystemWatcher fileWatcher = new FileSystemWatcher();
            watchers.Add(fileWatcher);
            fileWatcher.Path = path;
            // Specify what is done when a file is changed, created, or deleted.
            fileWatcher.NotifyFilter = NotifyFilters.LastAccess |
                                NotifyFilters.LastWrite |
                                    NotifyFilters.FileName |
                                          NotifyFilters.DirectoryName;
            // Created is the only event hooked, so LastAccess and LastWrite in the filter have no
            // handler here.
            fileWatcher.Created += new FileSystemEventHandler(OnChanged);

            // Events are raised only after EnableRaisingEvents is true, which is set last, once
            // the handler is attached.
            fileWatcher.EnableRaisingEvents = true;
            // A subfolder that cannot be watched, for example one removed or denied since the
            // listing, is skipped and the rest are still watched.
            for (int index = 0; index < Dirs.Length; index++)
            {
                try
                {
                    FileSystemWatcher fileWatch = new FileSystemWatcher();
                    watchers.Add(fileWatch);
                    fileWatch.Path = Dirs[index].ToString();

                    // Specify what is done when a file is changed, created, or deleted.
                    fileWatch.NotifyFilter = NotifyFilters.LastAccess |
                                                    NotifyFilters.LastWrite |
                                                        NotifyFilters.FileName |
                                                              NotifyFilters.DirectoryName;

                    // Add event handlers.
                    fileWatch.Created += new FileSystemEventHandler(OnChanged);

                    // Begin watching.
                    fileWatch.EnableRaisingEvents = true;
                }
                catch (Exception) { }
            }
        }
        /// <summary>
        /// Any new file in a watched folder triggers a rescan. Events that arrive while
        /// bgw_checkModifiedDirectory is running are dropped, so a burst of new files does not
        /// queue one rescan per file.
        /// </summary>
        private void OnChanged(object source, FileSystemEventArgs e)
        {
            lock (watcherLock)
            {
                if(!bgw_checkModifiedDirectory.IsBusy)
                bgw_checkModifiedDirectory.RunWorkerAsync();
            }
        }
        /// <summary>
        /// Shows the file mover's status text and progress bar from any thread;
        /// hideFileStatusLblAndProgress undoes it.
        /// </summary>
        public void showFileStatusLblAndProgress()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    lblFileStatus.Visibility = Visibility.Visible;
                    progressBar_fileMove.Visibility = Visibility.Visible;
                }));
            }
            catch (Exception)
            {
            }
        }
        public void hideFileStatusLblAndProgress()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    lblFileStatus.Visibility = Visibility.Hidden;
                    progressBar_fileMove.Visibility = Visibility.Hidden;
                }));
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Sets the status line to the path of the photo just moved, through the dispatcher so
        /// workers can call it.
        /// </summary>
        public void updateTextOfFileStatus(string sourceFolderName, string fullPath)
        {
            try
            {
                Dispatcher.Invoke((Action)(() => {
                    lblFileStatus.Text = "New photo found & is being organized : " + fullPath;
                }));

            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// The rescan started by OnChanged: GetAddedFoldersAndAccounts reloads the source list and
        /// rebuilds the watchers for every source folder.
        /// </summary>
        private void bgw_checkModifiedDirectory_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                GetAddedFoldersAndAccounts();
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        private void bgw_checkModifiedDirectory_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        #endregion
        #region retriving lat long/date&insert it into db
        /// <summary>
        /// Records photos under addedFolderPath that LatLongDetails does not list yet. For each
        /// image it reads GPS and the EXIF taken date, looks up the nearest known city within 50
        /// km, and inserts a row whose sourceFolderFullPath is baseFolderPath joined with the bare
        /// file name. Photos without GPS are stored with empty Lat and Lon. A failure on one file
        /// is reported and the scan moves on to the next.
        /// </summary>
        public void GetLatLongDateTimeAndInsertIntoDb_afterModified(string baseFolderPath, string addedFolderPath)
        {
            try
            {
                int count = 0;
                int totalFiles = 0;
                // Recursive listing. A missing folder throws here and the outer catch shows it
                // whatever showExceptionMessage says.
                string[] allFile = Directory.GetFiles(addedFolderPath, "*", SearchOption.AllDirectories);
                foreach (string fileName in allFile)
                {
                    totalFiles++;
                    try
                    {
                        string extSource = System.IO.Path.GetExtension(fileName);
                        // Only these extensions, in any letter case, count as photos; other files
                        // are passed over.
                        if (extSource.ToUpper() == ".JPG" || extSource.ToUpper() == ".JPEG" || extSource.ToUpper() == ".PNG" || extSource.ToUpper() == ".GIF" || extSource.ToUpper() == ".BMP" || extSource.ToUpper() == ".TIFF" || extSource.ToUpper() == ".TIF")
                        {
                            // Paths already in LatLongDetails are skipped, so a rescan adds only
                            // new files.
                            if (!CheckFileExistOrNot(fileName))
                            {
                                // Null when the file lacks any of the four GPS tags.
                                double[] LatLong = GetLatLongFromImage(fileName);
                                Uri uri = new Uri(fileName);
                                ExifMetaInfo info = new ExifMetaInfo(uri);
                                // DateImageTaken is nullable, so a photo without a taken date
                                // gives an empty string here.
                                string dateTime = info.DateImageTaken.ToString();

                                if (LatLong != null)
                                {
                                    List<double> arrayLat = new List<double>();
                                    List<double> arrayLon = new List<double>();
                                    string firstLat = LatLong[0].ToString();
                                    string firstLon = LatLong[1].ToString();

                                    DataTable tb = new DataTable();

                                    // Candidates are sorted by latitude difference only; the loop
                                    // below checks the true distance row by row. The latitude is
                                    // written with the invariant culture so SQL sees a dot as the
                                    // decimal mark.
                                    string query = "select City,Lat,Lon,total from addressDatabase where Lat is not null ORDER BY ABS(Lat - " + LatLong[0].ToString(CultureInfo.InvariantCulture) + ")";
                                    tb = pbmSqliteHelper.readerQuery(query);
                                    DataTable city = new DataTable();
                                    for (int i = 0; i < tb.Rows.Count; i++)
                                    {
                                        try
                                        {
                                            double lat = Convert.ToDouble(tb.Rows[i]["Lat"]);
                                            double lon = Convert.ToDouble(tb.Rows[i]["Lon"]);
                                            arrayLat.Add(lat);
                                            arrayLon.Add(lon);


                                            double num_Lat = Convert.ToDouble(firstLat);
                                            double closest_Lat = arrayLat.Aggregate((x, y) => Math.Abs(x - num_Lat) < Math.Abs(y - num_Lat) ? x : y);

                                            double num_Lon = Convert.ToDouble(firstLon);
                                            double closest_Lon = arrayLon.Aggregate((x, y) => Math.Abs(x - num_Lon) < Math.Abs(y - num_Lon) ? x : y);

                                            // GeoCoordinate takes the photo's position and the
                                            // candidate's position in decimal degrees.
                                            var sCoord = new GeoCoordinate(num_Lat, num_Lon);
                                            var eCoord = new GeoCoordinate(lat, lon);
                                            // GetDistanceTo returns metres; dividing by 1000 gives
                                            // km, and Convert.ToInt32 rounds, so 49.4 km becomes
                                            // 49 and qualifies while 49.6 km becomes 50 and does
                                            // not.
                                            var disnew = sCoord.GetDistanceTo(eCoord);
                                            var distKm = (disnew / 1000);
                                            int s = Convert.ToInt32(distKm);
                                            // The loop stops at the first candidate, in latitude
                                            // order, whose rounded distance is under 50 km.
                                            if (s < 50)
                                            {
                                                // Reads the row again by its Lat and Lon text to get
                                                // City and Country; if several rows share those
                                                // coordinates, the first one returned is used.
                                                string cityQuery = "select City,Country,Lat,Lon from addressDatabase where Lat is not null and Lat ='" + tb.Rows[i]["Lat"].ToString() + "' and Lon='" + tb.Rows[i]["Lon"].ToString() + "'";
                                                city = pbmSqliteHelper.readerQuery(cityQuery);
                                                break;
                                            }
                                        }
                                        catch (Exception ex) { if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString()); }
                                    }
                                    string fileOnly = Path.GetFileName(fileName);
                                    // The stored destination path is baseFolderPath plus the file
                                    // name alone, so subfolder structure under the source is not
                                    // kept.
                                    string destinationfilePath = Path.Combine(baseFolderPath, fileOnly);
                                    // City and Country are stored only when a candidate within 50
                                    // km was found; otherwise the shorter insert leaves them
                                    // unset.
                                    if (city.Rows.Count > 0)
                                        insertLatLongDateIntoDB(fileName, firstLat, firstLon, dateTime, destinationfilePath, addedFolderPath, city.Rows[0]["City"].ToString(), city.Rows[0]["Country"].ToString());
                                    else
                                        insertLatLongDateIntoDB(fileName, firstLat, firstLon, dateTime, destinationfilePath, addedFolderPath);
                                }
                                else
                                {
                                    string fileOnly = Path.GetFileName(fileName);
                                    string destinationfilePath = Path.Combine(baseFolderPath, fileOnly);
                                    insertLatLongDateIntoDB(fileName, "", "", dateTime, destinationfilePath, addedFolderPath);
                                }
                            }
                        }
                    }
                    catch (Exception ex) { if (StatsConst.showExceptionMessage) System.Windows.MessageBox.Show(ex.ToString()); }
                }
            }
            catch (Exception ex)
            {
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Inserts one LatLongDetails row with city and country. Text values pass through
        /// escapeSql; ImgDate is parsed and stored as yyyy-MM-dd, the form the strftime and date()
        /// queries elsewhere read. A date Convert.ToDateTime cannot parse throws before the insert
        /// and lands in the catch, so no row is written.
        /// </summary>
        private void insertLatLongDateIntoDB(string fileName, string lat, string lon, string ImgDate, string sourceFolderFullPath, string sourceFolderDirectory, string city, string country)
        {
            string query = "";
            try
            {
                query = "INSERT INTO LatLongDetails (FileName, Lat,Lon,Img_Date,sourceFolderFullPath,sourceFolder_directory,City,Country) VALUES ('" + escapeSql(fileName) + "','" + escapeSql(lat) + "','" + escapeSql(lon) + "','" + Convert.ToDateTime(ImgDate).ToString("yyyy-MM-dd") + "','" + escapeSql(sourceFolderFullPath) + "','" + escapeSql(sourceFolderDirectory) + "','" + escapeSql(city) + "','" + escapeSql(country) + "')";
                var obj = pbmSqliteHelper.insertDeleteUpdateQuery(query);
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Same insert without City and Country, for photos with no GPS or no city within 50 km;
        /// the same date rule applies.
        /// </summary>
        private void insertLatLongDateIntoDB(string fileName, string lat, string lon, string ImgDate, string sourceFolderFullPath, string sourceFolderDirectory)
        {
            string query = "";
            try
            {
                query = "INSERT INTO LatLongDetails (FileName, Lat,Lon,Img_Date,sourceFolderFullPath,sourceFolder_directory) VALUES ('" + escapeSql(fileName) + "','" + escapeSql(lat) + "','" + escapeSql(lon) + "','" + Convert.ToDateTime(ImgDate).ToString("yyyy-MM-dd") + "','" + escapeSql(sourceFolderFullPath) + "','" + escapeSql(sourceFolderDirectory) + "')";
                var obj = pbmSqliteHelper.insertDeleteUpdateQuery(query);
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// True when LatLongDetails already has a row with exactly this path. A query failure
        /// returns false, so the file is treated as new.
        /// </summary>
        public bool CheckFileExistOrNot(string fileName)
        {
            try
            {
                string query = "select FileName from LatLongDetails where FileName='" + escapeSql(fileName) + "'";
                var obj = pbmSqliteHelper.scalarQuery(query);
                if (obj == null)
                {
                    return false;
                }

                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// doubles single quotes so a value can be placed inside an SQL string literal
        /// </summary>
        private static string escapeSql(string value)
        {
            // Null becomes an empty string; otherwise every quote is doubled, so it's is written
            // as it''s and SQLite reads it back as it's.
            return value == null ? "" : value.Replace("'", "''");
        }
        #endregion
        #region "mac table manipulation"
        /// <summary>
        /// Inserts the login row into userInfo with the MAC address, platform and email, and
        /// returns the affected-row count, 0 after an error. GetCallFromGoogleFacebookBrowser
        /// continues only when this is 1.
        /// </summary>
        public int MAC_AddessExistOrNot(string macAddress, string platform,string loginEmail)
        {
            int n = 0;
            try
            {
                string query = "INSERT INTO userInfo (mac_id, platform,loginEmail) VALUES ('" + escapeSql(macAddress) + "','" + escapeSql(platform) + "','" + escapeSql(loginEmail) + "')";
                n = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                return n;

            }
            catch (Exception ex)
            {

                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
                return n;
            }

        }
        /// <summary>
        /// Returns only Mac or Windows. A Unix platform counts as Mac only when all four root
        /// folders exist (the single &amp; checks every one); any other Unix result returns
        /// Windows.
        /// </summary>
        public Platform RunningPlatform()
        {
            switch (Environment.OSVersion.Platform)
            {
                case PlatformID.Unix:
                    // Well, there are chances MacOSX is reported as Unix instead of MacOSX.
                    // Instead of platform check, we'll do a feature checks (Mac specific root folders)
                    if (Directory.Exists("/Applications")
                        & Directory.Exists("/System")
                        & Directory.Exists("/Users")
                        & Directory.Exists("/Volumes"))
                        return Platform.Mac;
                    else
                        return Platform.Windows;
                case PlatformID.MacOSX:
                    return Platform.Mac;
                default:
                    return Platform.Windows;
            }
        }
        /// <summary>
        /// To get any interface mac address
        /// </summary>
        /// <returns></returns>
        public string GetMACAddress()
        {
            // Takes the first adapter whose physical address text is not empty, since adapters
            // such as loopback report an empty one. The text is uppercase hex without separators,
            // or "" when no adapter has an address.
            NetworkInterface[] nics = NetworkInterface.GetAllNetworkInterfaces();
            String sMacAddress = string.Empty;
            foreach (NetworkInterface adapter in nics)
            {
                if (sMacAddress == String.Empty)
                {
                    IPInterfaceProperties properties = adapter.GetIPProperties();
                    sMacAddress = adapter.GetPhysicalAddress().ToString();
                }
            }
            return sMacAddress;
        }

        #endregion

        #region "update total"
        /// <summary>
        /// Fills addressDatabase.total with Lat + Lon for rows that lack it, e.g. 10.5 and 20.25
        /// give 30.75. Each row is matched back by its Lat and Lon text; a row that fails is
        /// reported and skipped.
        /// </summary>
        private void updateTotal()
        {
            try
            {
                DataTable tb = new DataTable();
                string lQuery = "select Lat,Lon from addressDatabase where Lat is not null and total is null";
                tb = pbmSqliteHelper.readerQuery(lQuery);
                int count = 0;
                for (int i = 0; i < tb.Rows.Count; i++)
                {
                    try
                    {
                        Double lat = Convert.ToDouble(tb.Rows[i]["Lat"]);
                        Double lon = Convert.ToDouble(tb.Rows[i]["Lon"]);
                        double total = lat + lon;
                        string updateQuery = "update addressDatabase set total='" + total + "' where Lat='" + tb.Rows[i]["Lat"] + "' and Lon='" + tb.Rows[i]["Lon"] + "'";
                        int k = pbmSqliteHelper.insertDeleteUpdateQuery(updateQuery);
                        // count only feeds the console progress message.
                        count++;
                        Console.WriteLine("Count is >> " + count);
                    }
                    catch (Exception ex)
                    {
                        if(StatsConst.showExceptionMessage)
                        MessageBox.Show(ex.ToString());
                    }
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #endregion
        #endregion
        #region photos home controls
        /// <summary>
        /// Hides the paging buttons and page text; it touches controls directly, so it must run on
        /// the UI thread.
        /// </summary>
        public void hidePagingContents()
        {
            try
            {
                btn_PrevPage.Visibility = System.Windows.Visibility.Hidden;
                btn_NextPage.Visibility = System.Windows.Visibility.Hidden;
                txb_showingPage.Visibility = System.Windows.Visibility.Hidden;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Shows the paging controls; displayPhotosBySelection calls it inside its own
        /// Dispatcher.Invoke.
        /// </summary>
        public void showPagingContents()
        {
            try
            {
                btn_PrevPage.Visibility = System.Windows.Visibility.Visible;
                btn_NextPage.Visibility = System.Windows.Visibility.Visible;
                txb_showingPage.Visibility = System.Windows.Visibility.Visible;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        #endregion
        #region "MISC"
        #region "to extract latlong from image"
        /// <summary>
        /// Returns {latitude, longitude} in signed decimal degrees, or null when any of the GPS
        /// latitude, longitude or their reference tags is missing. The reader is disposed on both
        /// paths; an exception from opening the file is not caught here and reaches the caller.
        /// </summary>
        public double[] GetLatLongFromImage(string imagePath)
        {
            ExifLib.ExifReader reader = new ExifLib.ExifReader(imagePath);

            // Parse the latitude
            double[] latitudeComponents;
            string latitudeRef;

            // Parse the longitude
            double[] longitudeComponents;
            string longitudeRef;



            // Short-circuit ||: the first missing tag ends the checks, and the out values are used
            // only when all four were found.
            if (!reader.GetTagValue(ExifLib.ExifTags.GPSLatitude, out latitudeComponents)
            || !reader.GetTagValue(ExifLib.ExifTags.GPSLongitude, out longitudeComponents)
            || !reader.GetTagValue(ExifLib.ExifTags.GPSLatitudeRef, out latitudeRef)
            || !reader.GetTagValue(ExifLib.ExifTags.GPSLongitudeRef, out longitudeRef))
            {
                reader.Dispose();
                return null;
            }

            // Each GPS tag holds degrees, minutes and seconds as three numbers.
            double latitude = ConvertDegreeAngleToDouble(latitudeComponents[0], latitudeComponents[1], latitudeComponents[2], latitudeRef);
            double longitude = ConvertDegreeAngleToDouble(longitudeComponents[0], longitudeComponents[1], longitudeComponents[2], longitudeRef);
            reader.Dispose();

            return new double[] { latitude, longitude };
        }
        /// <summary>
        /// Converts and applies the hemisphere: S and W make the value negative. Example: 33°52'12"
        /// S gives 33 + 0.8667 + 0.0033 = 33.87, returned as -33.87.
        /// </summary>
        public double ConvertDegreeAngleToDouble(double degrees, double minutes, double seconds, string latLongRef)
        {
            var result = ConvertDegreeAngleToDouble(degrees, minutes, seconds);
            if (latLongRef == "S" || latLongRef == "W")
            {
                result *= -1;
            }
            return result;
        }
        /// <summary>
        /// Degrees plus minutes/60 plus seconds/3600; 51°30'36" gives 51 + 0.5 + 0.01 = 51.51.
        /// </summary>
        public double ConvertDegreeAngleToDouble(double degrees, double minutes, double seconds)
        {
            return (degrees + (minutes / 60) + (seconds / 3600));
        }
        #endregion
        #region "choose folder / add account"

        /// <summary>
        /// Opens the add-account dialog modally, handing it this window.
        /// </summary>
        private void btn_ChooseActToAdd_Click(object sender, RoutedEventArgs e)
        {
            try
            {

                AddNewAct newAct = new AddNewAct(this);
                newAct.ShowDialog();
            }
            catch (Exception)
            {

            }
        }
        /// <summary>
        /// get all exist added folders to display
        /// </summary>
        public void GetAddedFolders_exist()
        {
            // Clears the shared source panel, then adds one folder control per folder row and
            // builds watchers for each path; the loop runs on the UI thread, watcher setup
            // included.
            try
            {
                DataTable tb_existOrNot = new DataTable();
                Dispatcher.Invoke((Action)(() =>
                {
                    StatsConst.stkpnl_UC_AddNEwFolder.Children.Clear();

                }));
                string query = "select folderOrUser_name,added_folderPath from FolderAccountDetails where added_type='folder'";
                tb_existOrNot = pbmSqliteHelper.readerQuery(query);
                if (tb_existOrNot.Rows.Count > 0)
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        for (int j = 0; j < tb_existOrNot.Rows.Count; j++)
                        {

                            StatsConst.stkpnl_UC_AddNEwFolder.Orientation = System.Windows.Controls.Orientation.Vertical;
                            uc_AddFolder uc_Add = new uc_AddFolder(tb_existOrNot.Rows[j]["folderOrUser_name"].ToString(), tb_existOrNot.Rows[j]["added_folderPath"].ToString(), this);
                            uc_Add.Margin = new Thickness(0, 0, 0, (double)2);
                            StatsConst.stkpnl_UC_AddNEwFolder.Children.Add((UIElement)uc_Add);
                            // The shared panel is assigned to the scroll viewer again each time;
                            // the same panel object is reused across rebuilds.
                            scroll_AddedFolderAndAccountCollection.Content = (object)StatsConst.stkpnl_UC_AddNEwFolder;
                            CreateFileWatcher(tb_existOrNot.Rows[j]["added_folderPath"].ToString());
                        }
                    }));

                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Rebuilds the source list from FolderAccountDetails, query included, inside one
        /// Dispatcher.Invoke, so callers on worker threads such as the timer check and the folder
        /// rescan wait until it finishes. FLICKR and SMUGMUG rows, in any letter case, become
        /// account controls with their stored tokens; every other row becomes a folder control and
        /// gets its watchers rebuilt through CreateFileWatcher.
        /// </summary>
        public void GetAddedFoldersAndAccounts()
        {
            try
            {
            Dispatcher.Invoke((Action)(() => {//ANOTHER THREAD CAN ACCESS FROM THIS BACKGROUND THREAD
                // Clearing first means rows removed from the table also disappear from the list.
                StatsConst.stkpnl_UC_AddNEwFolder.Children.Clear();
                
                    DataTable tb_existOrNot = new DataTable();
                    string query = "select folderOrUser_name,added_folderPath,account_type,user_id,access_token,auth_token,auth_token_secret from FolderAccountDetails where added_type='account' or added_type='folder'";
                    tb_existOrNot = pbmSqliteHelper.readerQuery(query);
                    if (tb_existOrNot.Rows.Count > 0)
                    {
                        
                        for (int j = 0; j < tb_existOrNot.Rows.Count; j++)
                        {
                            string accounType = tb_existOrNot.Rows[j]["account_type"].ToString();
                            
                            // An empty or unknown account_type falls through to the folder branch.
                            if (accounType.ToUpper() == "FLICKR" || accounType.ToUpper() == "SMUGMUG")
                            {
                                StatsConst.stkpnl_UC_AddNEwFolder.Orientation = System.Windows.Controls.Orientation.Vertical;
                                uc_AddFolder uc_Add = new uc_AddFolder(tb_existOrNot.Rows[j]["folderOrUser_name"].ToString(), tb_existOrNot.Rows[j]["user_id"].ToString(), tb_existOrNot.Rows[j]["account_type"].ToString(), this, tb_existOrNot.Rows[j]["access_token"].ToString(), tb_existOrNot.Rows[j]["auth_token"].ToString(), tb_existOrNot.Rows[j]["auth_token_secret"].ToString());
                                uc_Add.Margin = new Thickness(0, 0, 0, 2);
                                StatsConst.stkpnl_UC_AddNEwFolder.Children.Add(uc_Add);
                                scroll_AddedFolderAndAccountCollection.Content = StatsConst.stkpnl_UC_AddNEwFolder;
                            }
                            else
                            {
                                StatsConst.stkpnl_UC_AddNEwFolder.Orientation = System.Windows.Controls.Orientation.Vertical;
                                uc_AddFolder uc_Add = new uc_AddFolder(tb_existOrNot.Rows[j]["folderOrUser_name"].ToString(), tb_existOrNot.Rows[j]["added_folderPath"].ToString(), this);
                                uc_Add.Margin = new Thickness(0, 0, 0, (double)2);
                                StatsConst.stkpnl_UC_AddNEwFolder.Children.Add((UIElement)uc_Add);
                                scroll_AddedFolderAndAccountCollection.Content = StatsConst.stkpnl_UC_AddNEwFolder;
                                // Running this on each rescan replaces, rather than adds to, the
                                // watchers for this path; a path that no longer exists throws in
                                // CreateFileWatcher and ends this rebuild.
                                CreateFileWatcher(tb_existOrNot.Rows[j]["added_folderPath"].ToString());
                            }

                        }
                    }
                    else
                    {
                        
                    }
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Adds a control for a newly connected account together with its Flickr client object; it
        /// touches the panel directly, so it must be called on the UI thread.
        /// </summary>
        public void AddNewAccountToList(string UserName, string userid, string acntType, string user_token,FlickrNet.Flickr pram_Flickr)
        {
            try
            {
                StatsConst.stkpnl_UC_AddNEwFolder.Orientation = System.Windows.Controls.Orientation.Vertical;
                uc_AddFolder uc_Add = new uc_AddFolder(UserName, userid, acntType, this, user_token, pram_Flickr);
                uc_Add.Margin = new Thickness(0, 0, 0, 2);
                StatsConst.stkpnl_UC_AddNEwFolder.Children.Add(uc_Add);
                scroll_AddedFolderAndAccountCollection.Content = StatsConst.stkpnl_UC_AddNEwFolder;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// SmugMug counterpart, taking the token and token secret; also UI-thread only.
        /// </summary>
        public void AddNewAccountToList_Smugmug(string UserName, string userid, string acntType, string smg_auth_token, string smg_auth_token_secret)
        {
            try
            {
                StatsConst.stkpnl_UC_AddNEwFolder.Orientation = System.Windows.Controls.Orientation.Vertical;
                uc_AddFolder uc_Add = new uc_AddFolder(UserName, userid, acntType, this, smg_auth_token, smg_auth_token_secret);
                uc_Add.Margin = new Thickness(0, 0, 0, 2);
                StatsConst.stkpnl_UC_AddNEwFolder.Children.Add(uc_Add);
                scroll_AddedFolderAndAccountCollection.Content = StatsConst.stkpnl_UC_AddNEwFolder;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        private void bgw_addFolderToList_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() => {
                }));

            }
            catch (Exception)
            {
            }
        }

        private void bgw_addFolderToList_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        /// <summary>
        /// Appends a folder control named after the last path segment, e.g. C:\Photos\Trips gives
        /// Trips, with the path as given; UI-thread only.
        /// </summary>
        public void AddSeletedFolderIntoList(string folderPath)
        {
            try
            {
                DirectoryInfo dn = new System.IO.DirectoryInfo(folderPath);
                StatsConst.stkpnl_UC_AddNEwFolder.Orientation = System.Windows.Controls.Orientation.Vertical;
                uc_AddFolder uc_Add = new uc_AddFolder(dn.Name.ToString(), dn.ToString(), this);
                uc_Add.Margin = new Thickness(0, 0, 0, 2);
                StatsConst.stkpnl_UC_AddNEwFolder.Children.Add(uc_Add);
                scroll_AddedFolderAndAccountCollection.Content = StatsConst.stkpnl_UC_AddNEwFolder;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #endregion
        #region "move to organizer dir & create thumbs"
        /// <summary>
        /// Copies the chosen source folder into the master folder, then has
        /// StatsConst.GetLatLongDateTimeAndInsertIntoDb record the photos, in that order.
        /// </summary>
        private void bgw_moveFilesInOrganizer_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {

                MoveAllFilesInOrganizer(StatsConst.Directory_ForMovingFiles);
               StatsConst.GetLatLongDateTimeAndInsertIntoDb(StatsConst.Organizer_MasterFolder, StatsConst.Directory_ForMovingFiles);
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        private void bgw_moveFilesInOrganizer_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        /// <summary>
        /// copy to organizer work dir
        /// </summary>
        /// <param name="path"></param>
        private void MoveAllFilesInOrganizer(string path)
        {
            // Copies every file under path, subfolders included, into the top level of the master
            // folder, creating it if needed; .DS_Store files are skipped. A name clash raises
            // IOException: if the existing file has the same MD5 the copy is skipped, otherwise
            // the file is saved as name_1, name_2 and so on. Example: IMG.jpg clashes with
            // different content and IMG_1.jpg exists, so it becomes IMG_2.jpg.
            string fileNam = "";
            string dest = "";
            string fileNameWithoutExt = "";
            try
            {
                string ext = "";
                if (Directory.Exists(path))
                {
                    string[] file = Directory.GetFiles(path, "*", SearchOption.AllDirectories);
                    if (!Directory.Exists(StatsConst.Organizer_MasterFolder))
                    {
                        DirectoryInfo di = Directory.CreateDirectory(StatsConst.Organizer_MasterFolder);
                    }
                    foreach (string files in file)
                    {
                        try
                        {
                            string fileName = Path.GetFileName(files);
                            fileNameWithoutExt = Path.GetFileNameWithoutExtension(files);
                            ext = Path.GetExtension(files);
                            // Compared in upper case, so any spelling of .DS_Store is skipped.
                            if (fileName.ToUpper() == ".DS_Store".ToUpper())
                            {
                                continue;
                            }
                            string destinationfilePath = Path.Combine(StatsConst.Organizer_MasterFolder, fileName);
                            // fileNam and dest are set before File.Copy so the IOException handler
                            // knows which destination collided.
                            fileNam = fileName;
                            dest = destinationfilePath;
                            // File.Copy without overwrite throws IOException when the destination
                            // exists, which is what sends a clash to the checksum handler.
                            File.Copy(files, destinationfilePath);
                        }
                        catch (IOException)
                        {
                            #region Check CheckSum Files

                            FileInfo NewFile = new FileInfo(files);
                            long newFileLenth = NewFile.Length;
                            string newChecksum = calculateChecksum(files);
                            FileInfo OldFile = new FileInfo(dest);
                            long oldFileLenth = OldFile.Length;
                            string checksum = calculateChecksum(dest);
                            // Identical content means the photo is already in the master folder,
                            // so nothing is copied.
                            if (newChecksum != checksum)
                            {
                                int i = 0;
                                bool isNotSavedDestination = true;
                                while (isNotSavedDestination)
                                {
                                    i = i + 1;
                                    // The counter goes after the name and before the extension:
                                    // IMG_1.jpg, IMG_2.jpg.
                                    fileNam = fileNameWithoutExt + "_" + i;
                                    string destinationfilePath = Path.Combine(StatsConst.Organizer_MasterFolder, fileNam + ext);
                                    if (!File.Exists(destinationfilePath))
                                    {
                                        File.Copy(files, destinationfilePath);
                                        isNotSavedDestination = false;
                                    }
                                }

                            }
                            else
                            {
                            }
                            #endregion
                        }
                        catch (Exception ex)
                        {
                            if(StatsConst.showExceptionMessage)
                            MessageBox.Show(ex.ToString());
                        }
                    }
                }

            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// MD5 of the whole file read into memory, as 32 lowercase hex digits; a read failure
        /// returns "", and two such failures compare as equal.
        /// </summary>
        public static string calculateChecksum(string filePath)
        {
            try
            {
                byte[] fileContents = null;
                fileContents = File.ReadAllBytes(filePath);
                return calculateMD5Hash(fileContents);
            }
            catch (Exception)
            {
                return "";
            }
        }
        /// <summary>
        /// Each hash byte becomes two lowercase hex digits, e.g. 0x0a gives "0a"; a failure returns
        /// "".
        /// </summary>
        public static string calculateMD5Hash(byte[] image)
        {
            try
            {
                MD5 md5 = MD5.Create();
                byte[] hash = md5.ComputeHash(image);
                StringBuilder buffer = new StringBuilder();
                for (int i = 0; i < hash.Length; i++)
                    buffer.Append(hash[i].ToString("x2"));
                return buffer.ToString();
            }
            catch (Exception)
            {
                return "";
            }
        }

        #endregion
        #region "show added folder  if only 1 folder & 1 click on folder/browse"
        /// <summary>
        /// Adds the current Directory_ForMovingFiles to the source list on the UI thread.
        /// </summary>
        private void bgw_showAddedFolder_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() => {//ANOTHER THREAD CAN ACCESS FROM THIS BACKGROUND THREAD
                AddSeletedFolderIntoList(StatsConst.Directory_ForMovingFiles);
                }));

            }
            catch (Exception)
            {
            }
        }

        private void bgw_showAddedFolder_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        #endregion
        #region "Controls for 1 to 48 pages"
        /// <summary>
        /// Fills list_local with the first page and points DataContext at it. It expects
        /// currentPageIndex to be 0, as displayPhotosBySelection sets it, and leaves it at 1. With
        /// fewer photos than a page all are shown, e.g. 20 photos give "1 to 20 of 20"; otherwise
        /// the first items_per_page are shown, e.g. 100 photos at 48 per page give "1 to 48 of
        /// 100".
        /// </summary>
        public void loadPhotosIntoLocalList_FirstPage()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    list_local.Clear();
                    if (list.Count < StatsConst.items_per_page)
                    {
                        for (int i = StatsConst.currentPageIndex * StatsConst.items_per_page; i < list.Count; i++)
                        {
                            list_local.Add(list[i]);
                        }
                        StatsConst.currentPageIndex++;
                        txb_showingPage.Text = StatsConst.currentPageIndex + " to " + list.Count.ToString() + " of " + list.Count.ToString();
                        // The grid shows only the slice; the full list stays in list for the other
                        // pages.
                        DataContext = list_local;
                    }
                    else
                    {
                        for (int i = StatsConst.currentPageIndex * StatsConst.items_per_page; i < StatsConst.items_per_page; i++)
                        {
                            list_local.Add(list[i]);
                        }
                        StatsConst.currentPageIndex++;
                        txb_showingPage.Text = StatsConst.currentPageIndex + " to " + (StatsConst.currentPageIndex * StatsConst.items_per_page).ToString() + " of " + list.Count.ToString();
                        DataContext = list_local;
                    }

                }));

            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        #endregion
        /// <summary>
        /// Disposes every PhotoViewModel before clearing the list, then runs a full collection,
        /// waits for finalizers and collects again, so memory freed by finalizers is returned
        /// within this call.
        /// </summary>
        public void clrItems()
        {
            try
            {
                foreach (PhotoViewModel itm in list)
                    itm.Dispose();
                list.Clear();
                GC.Collect();
                GC.WaitForPendingFinalizers();
                GC.Collect();

            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #region "------------BUTTONS CLICK -------------------"
        /// <summary>
        /// Hides every page grid, splash included; navigation handlers call this first and then
        /// show only the grids they need. Works from any thread through the dispatcher.
        /// </summary>
        private void AllGridCoolapsed()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    grid_AllPhotosHome.Visibility = Visibility.Hidden;
                    grid_LoginWithGoogleFB.Visibility = Visibility.Hidden;
                    grid_DashboardAndPhotos.Visibility = Visibility.Hidden;
                    grid_TopMenu.Visibility = Visibility.Hidden;
                    grid_DashboardItems.Visibility = Visibility.Hidden;
                    grid_PhotosItems.Visibility = Visibility.Hidden;
                    grid_DisplayPhotos.Visibility = Visibility.Hidden;
                    grid_Help.Visibility = Visibility.Hidden;
                    grid_MyAccount.Visibility = Visibility.Hidden;
                    grid_SplashScreen.Visibility = Visibility.Hidden;
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        private void TopMenuIcon_Non_Active()
        {
        }
        /// <summary>
        /// Leaves only the top menu visible.
        /// </summary>
        private void img_AccountMenu_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                AllGridCoolapsed();
                grid_DisplayPhotos.Visibility = Visibility.Hidden;
                grid_TopMenu.Visibility = Visibility.Visible;
                TopMenuIcon_Non_Active();
                grid_AllPhotosHome.Visibility = Visibility.Hidden;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Rebuilds the side menu with three header controls in a fixed order: By Date at index 0,
        /// By Place at 1, By Custom at 2. load_AllPhotosControls_afterClick_DatePlace inserts the
        /// expanded panels by index relative to this order, so the order has to stay. Each header
        /// is created in its own Dispatcher.Invoke, so workers may call this.
        /// </summary>
        private void load_AllPhotosControls()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    StatsConst.stkpnl_AllPhotoControls.Orientation = System.Windows.Controls.Orientation.Vertical;
                    // Clearing also detaches any date, place or custom panel that was open.
                    StatsConst.stkpnl_AllPhotoControls.Children.Clear();
                }));

                for (int i = 0; i < 3; i++)
                {
                    try
                    {
                        switch (i)
                        {
                            case 0:
                                Dispatcher.Invoke((Action)(() =>
                                {
                                    uc_TopMenuPhotosAndDedupe uc_PhotoDedupe = new uc_TopMenuPhotosAndDedupe("By Date", "All photos", this);
                                    uc_PhotoDedupe.Width = 293;
                                    uc_PhotoDedupe.Height = 40;
                                    StatsConst.stkpnl_AllPhotoControls.Children.Add(uc_PhotoDedupe);
                                    scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                                }));
                                break;
                            case 1:
                                Dispatcher.Invoke((Action)(() =>
                                {
                                    uc_TopMenuPhotosAndDedupe uc_PhotoDedupe = new uc_TopMenuPhotosAndDedupe("By Place", "All photos", this);
                                    uc_PhotoDedupe.Width = 293;
                                    uc_PhotoDedupe.Height = 40;
                                    StatsConst.stkpnl_AllPhotoControls.Children.Add(uc_PhotoDedupe);
                                    scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                                }));
                                break;
                            case 2:
                                Dispatcher.Invoke((Action)(() =>
                                {
                                    uc_TopMenuPhotosAndDedupe uc_PhotoDedupe = new uc_TopMenuPhotosAndDedupe("By Custom", "All photos", this);
                                    uc_PhotoDedupe.Width = 293;
                                    uc_PhotoDedupe.Height = 40;
                                    StatsConst.stkpnl_AllPhotoControls.Children.Add(uc_PhotoDedupe);
                                    scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                                }));
                                break;
                        }
                    }
                    catch (Exception ex)
                    {
                        if(StatsConst.showExceptionMessage)
                        MessageBox.Show(ex.ToString());
                    }
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Counts the photos a custom folder would match, then stores the folder definition with
        /// that count, both on the UI thread.
        /// </summary>
        public void load_Customs_folders(string folderName,StringCollection cityNames, DateTime startDate, DateTime endDate)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    int photoCount = getPhotoCountOfCustoms(cityNames, startDate, endDate);
                    insertCustomFoldesIntoDb(folderName, cityNames, startDate, endDate, photoCount);
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Counts LatLongDetails rows matching a custom folder. With no cities it counts rows dated
        /// from startDate to endDate inclusive (SQL between). With cities it matches any of them,
        /// and adds the date range only when startDate is 1 January of a year other than 1; any
        /// other start date counts by city alone. An error returns the count reached so far,
        /// normally 0.
        /// </summary>
        public int getPhotoCountOfCustoms(StringCollection city, DateTime startDate, DateTime endDate)
        {
            int count = 0;
            try
            {
                if (city.Count == 0)
                {
                    DataTable tb = new DataTable();
                    // Dates are compared as yyyy-MM-dd text wrapped in date(), matching how
                    // Img_Date is stored.
                    string query = "Select sourceFolderFullPath from LatLongDetails  where Img_Date is not null and  Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";
                    tb = pbmSqliteHelper.readerQuery(query);
                    if (tb.Rows.Count > 0)
                    {
                        count = tb.Rows.Count;
                    }
                    else
                    {
                        count = tb.Rows.Count;
                    }
                }
                else
                {
                    string query = "Select sourceFolderFullPath from LatLongDetails where (City='";
                    StringBuilder sb = new StringBuilder();
                    int cityId = city.Count;
                    if (cityId > 0)
                    {
                        for (int i = 0; i < cityId; i++)
                        {
                            // Builds (City='a' or City='b' … with each value escaped; the loop
                            // leaves a trailing "' or City='" behind.
                            query = query + escapeSql(city[i]) + "' or City='";
                        }
                        // Cutting the last 9 characters removes "or City='" and keeps the closing
                        // quote and a space, so Paris and Rome end as (City='Paris' or City='Rome'
                        // ) .
                        query = query.Remove(query.Length - 9, 9) + ") ";
                    }
                    int year = startDate.Year;
                    int month = startDate.Month;
                    int day = startDate.Day;
                    DataTable tb_temp = new DataTable();
                    // year != 1 rules out DateTime.MinValue; the single & checks all three parts.
                    if (year != 1 & month == 1 & day == 1)
                    {
                        query = query + "and Img_Date is not null and Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "') order by Img_Date";

                        tb_temp = pbmSqliteHelper.readerQuery(query);
                        if (tb_temp.Rows.Count > 0)
                        {
                            count = tb_temp.Rows.Count;
                        }
                        else
                        {
                            count = tb_temp.Rows.Count;
                        }
                    }
                    else
                    {
                        tb_temp = pbmSqliteHelper.readerQuery(query);
                        if (tb_temp.Rows.Count > 0)
                        {
                            count = tb_temp.Rows.Count;
                        }
                        else
                        {
                            count = tb_temp.Rows.Count;
                        }
                    }
                }

                return count;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
                return count;
            }
        }
        /// <summary>
        /// Stores a custom folder with its cities joined by commas (Paris and Rome give
        /// "Paris,Rome", none gives ""), dates as yyyy-MM-dd and the photo count.
        /// </summary>
        public void insertCustomFoldesIntoDb(string folder_viewName, StringCollection cityNames, DateTime startDate, DateTime endDate, int photoCount)
        {
            try
            {
                StringBuilder sb = new StringBuilder();
                int cityId = cityNames.Count;
                if (cityId > 0)
                {
                    for (int i = 0; i < cityId; i++)
                    {
                        sb.Append(cityNames[i]).Append(",");
                    }
                    // Drops the final comma the loop added; with no cities this is skipped because
                    // the builder is empty.
                    sb.Remove(sb.Length - 1, 1);
                }

                string query = "INSERT INTO customFolders (folder_viewName, cityNames,startDate,endDate,photoCount) VALUES ('" + escapeSql(folder_viewName) + "','" + escapeSql(sb.ToString()) + "','" + startDate.ToString("yyyy-MM-dd") + "','" + endDate.ToString("yyyy-MM-dd") + "','" + photoCount + "')";
                var outMp3Folder = pbmSqliteHelper.insertDeleteUpdateQuery(query);
            }
            catch (Exception ex)
            {

                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #region "photos home clicked controls"

        /// <summary>
        /// Rebuilds the photos home page and side menus off the UI thread, in order: date and place
        /// cards from OrganizedFolders, the custom cards, the total count, then new
        /// OrganizedFolders rows from photo dates and cities, and last the date, place and custom
        /// side-menu panels. The organizing code restarts this worker after moves so the pages
        /// follow new folders.
        /// </summary>
        private void bgw_loadAllphotosHomeAtStart_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                photosHome_getYearsAndMonths_1();
                photosHome_getCity_1();
                Dispatcher.Invoke((Action)(() =>
                {
                    // Custom cards are cleared here as well as in photosHome_getCustomFolders.
                    wrapPanel_ByCustom.Children.Clear();
                }));
                photosHome_getCustomFolders();
                getAndShowTotalCount();
                photosHome_getYearsAndMonths_InsertSeperate();
                InsertCity();
                OpenDateView_SideMenu_1();
                OpenPlaceView_SideMenu_1();
                OpenCustom_SideMenu();
                
                
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_loadAllphotosHomeAtStart_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }

        /// <summary>
        /// Switches to the photos home page and resets the open-panel flags and counters, because
        /// load_AllPhotosControls then rebuilds the side menu with every panel closed.
        /// </summary>
        private void bgw_AllPhotosClick_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() => 
                {
                    AllGridCoolapsed();
                    TopMenuIcon_Non_Active();
                    grid_AllPhotosHome.Visibility = Visibility.Visible;
                    grid_DisplayPhotos.Visibility = Visibility.Hidden;
                    grid_TopMenu.Visibility = Visibility.Visible;
                    StatsConst.placeChildrenAdded = false;
                    StatsConst.dateChildrenAdded = false;
                    StatsConst.countUC_date = 0;
                    StatsConst.countUC_place = 0;
                    StatsConst.countUC_custom = 0;
                }));
                // Called outside the Invoke; it dispatches its own control changes.
                load_AllPhotosControls();
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Shows a given count in both labels. "0,0" with the invariant culture groups thousands
        /// with commas and keeps at least two digits: 1234567 shows as 1,234,567 and 7 as 07.
        /// </summary>
        public void getAndShowTotalCount_TEMP(int count)
        {
            try
            {
                Dispatcher.Invoke((Action)(() => {
                    lbl_ShowTotalPhotosCount.Content = (count.ToString("0,0", CultureInfo.InvariantCulture));
                    lbl_PhotosCount.Content = "(" + count.ToString("0,0", CultureInfo.InvariantCulture) + ")";
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Same display as getAndShowTotalCount_TEMP, using the number of organized photos; the
        /// query runs on the calling thread and only the label update is dispatched.
        /// </summary>
        public void getAndShowTotalCount()
        {
            try
            {
                int count = getTotalPhotoCount();
                Dispatcher.Invoke((Action)(() => {
                    lbl_ShowTotalPhotosCount.Content = (count.ToString("0,0", CultureInfo.InvariantCulture));
                    lbl_PhotosCount.Content = "(" + count.ToString("0,0", CultureInfo.InvariantCulture) + ")";
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Counts LatLongDetails rows with Organized=1, which updateFileAndStatus sets after a
        /// move; 0 on error.
        /// </summary>
        public int getTotalPhotoCount()
        {
            DataTable tb = new DataTable();
            try
            {

                string query = "select FileName from LatLongDetails where Organized=1";
                tb = pbmSqliteHelper.readerQuery(query);
                return tb.Rows.Count;
            }
            catch (Exception)
            {
                return tb.Rows.Count;
            }
        }
        private void bgw_AllPhotosClick_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        /// <summary>
        /// Opens the photos home page through a worker; clicks while it is running are ignored.
        /// </summary>
        private void img_PhotoMenu_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_AllPhotosClick.IsBusy)
                bgw_AllPhotosClick.RunWorkerAsync();
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Makes a control fill its container: stretch on both axes, and NaN width and height so
        /// WPF sizes it automatically.
        /// </summary>
        public void _Custom(System.Windows.Controls.Control control)
        {
            try
            {
                control.VerticalAlignment = VerticalAlignment.Stretch;
                control.HorizontalAlignment = HorizontalAlignment.Stretch;
                control.Width = double.NaN;
                control.Height = double.NaN;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Same fill-the-container sizing as _Custom.
        /// </summary>
        public void ShowControl_photoMenu(System.Windows.Controls.Control control)
        {
            try
            {
                control.VerticalAlignment = VerticalAlignment.Stretch;
                control.HorizontalAlignment = HorizontalAlignment.Stretch;
                control.Width = double.NaN;
                control.Height = double.NaN;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Queues an open or close of a side-menu panel. Menu and action are joined as "menu,open"
        /// and split again in the worker, e.g. "By Place,Open". Each call makes a new worker, so
        /// calls are not dropped.
        /// </summary>
        public void ShowControl_photoMenu_Test(int index, string menuChoosen, string openOrClose)
        {
            try
            {
                string thread = menuChoosen + "," + openOrClose;
                bgw_SideMenuDatePlaceCustom = new BackgroundWorker();
                bgw_SideMenuDatePlaceCustom.DoWork += new DoWorkEventHandler(bgw_SideMenuDatePlaceCustom_DoWork);
                bgw_SideMenuDatePlaceCustom.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_SideMenuDatePlaceCustom_RunWorkerCompleted);
                bgw_SideMenuDatePlaceCustom.RunWorkerAsync(thread);
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Same as the three-argument overload.
        /// </summary>
        public void ShowControl_photoMenu_Test(string menuChoosen, string openOrClose)
        {
            try
            {
                string thread = menuChoosen + "," + openOrClose;
                bgw_SideMenuDatePlaceCustom = new BackgroundWorker();
                bgw_SideMenuDatePlaceCustom.DoWork += new DoWorkEventHandler(bgw_SideMenuDatePlaceCustom_DoWork);
                bgw_SideMenuDatePlaceCustom.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_SideMenuDatePlaceCustom_RunWorkerCompleted);
                bgw_SideMenuDatePlaceCustom.RunWorkerAsync(thread);
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Splits the argument at commas into the menu name and the action, then applies them on
        /// the UI thread.
        /// </summary>
        private void bgw_SideMenuDatePlaceCustom_DoWork(object sender, DoWorkEventArgs e)
        {
            string menu = e.Argument.ToString().Split(new char[] { ',' })[0];
            string open = e.Argument.ToString().Split(new char[] { ',' })[1];
            load_AllPhotosControls_afterClick_DatePlace(menu, open);
        }

        private void bgw_SideMenuDatePlaceCustom_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }
        #region "side menu pull out method"
        /// <summary>
        /// Rebuilds the By Date side panel from OrganizedFolders rows that have a year, one child
        /// per row. The old panel is first taken out of the side menu if it has children, and a new
        /// empty panel replaces it; it is attached again only when the By Date header is opened.
        /// </summary>
        public void OpenDateView_SideMenu_1()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    if (StatsConst.dynamicWrapPanel_dateView.Children.Count > 0)
                    {
                        StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_dateView);
                    }
                }));
                Dispatcher.Invoke((Action)(() =>
                {
                    StatsConst.dynamicWrapPanel_dateView = new WrapPanel();
                    StatsConst.dynamicWrapPanel_dateView.Orientation = System.Windows.Controls.Orientation.Vertical;
                }));

                DataTable tb_DisYear = new DataTable();
                string query = "select folderName,year,month from OrganizedFolders where year is not null";
                tb_DisYear = pbmSqliteHelper.readerQuery(query);
                if (tb_DisYear.Rows.Count > 0)
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        // The header's arrow switches to the down arrow when at least one date
                        // folder exists.
                        StatsConst.temp_arrowIcon_date.Source = new BitmapImage(new Uri(@"pack://application:,,,/Images/down-arrow.png"));
                    }));
                }
                for (int i = 0; i < tb_DisYear.Rows.Count; i++)
                {
                    try
                    {
                        // Dispatcher.Invoke is synchronous, so the lambda reads i before the loop
                        // moves on.
                        Dispatcher.Invoke((Action)(() =>
                        {
                            ucDatePlaceCustomChild newFolder = new ucDatePlaceCustomChild(tb_DisYear.Rows[i]["month"].ToString(), tb_DisYear.Rows[i]["year"].ToString(), this, "By Date");
                            StatsConst.dynamicWrapPanel_dateView.Children.Add(newFolder);
                        }));
                    }
                    catch (Exception ex)
                    {
                        if(StatsConst.showExceptionMessage)
                        MessageBox.Show(ex.ToString());
                    }
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Place counterpart: one child per OrganizedFolders row with no year.
        /// </summary>
        public void OpenPlaceView_SideMenu_1()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    if (StatsConst.dynamicWrapPanel_placeView.Children.Count > 0)
                    {
                        StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_placeView);
                    }
                }));
                Dispatcher.Invoke((Action)(() =>
                {
                    StatsConst.dynamicWrapPanel_placeView = new WrapPanel();
                    StatsConst.dynamicWrapPanel_placeView.Orientation = System.Windows.Controls.Orientation.Vertical;
                }));
                DataTable tb_City = new DataTable();
                string query = "select folderName from OrganizedFolders where year is null";
                tb_City = pbmSqliteHelper.readerQuery(query);
                if (tb_City.Rows.Count > 0)
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        StatsConst.temp_arrowIcon_place.Source = new BitmapImage(new Uri(@"pack://application:,,,/Images/down-arrow.png"));
                    }));
                }
                for (int i = 0; i < tb_City.Rows.Count; i++)
                {
                    try
                    {
                        string city = tb_City.Rows[i]["folderName"].ToString();
                        Console.WriteLine(city);
                        Dispatcher.Invoke((Action)(() =>
                        {
                            ucDatePlaceCustomChild newFolder = new ucDatePlaceCustomChild(city, this, "By Place");
                            StatsConst.dynamicWrapPanel_placeView.Children.Add(newFolder);
                        }));
                    }
                    catch (Exception ex)
                    {
                        if(StatsConst.showExceptionMessage)
                        MessageBox.Show(ex.ToString());
                    }
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Builds the By Date side panel straight from LatLongDetails: for each distinct year, one
        /// child per distinct month, labelled with GetMonthName. A "Without Date" child is added
        /// when any row has an empty Img_Date.
        /// </summary>
        public void OpenDateView_SideMenu()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    if (StatsConst.dynamicWrapPanel_dateView.Children.Count > 0)
                    {
                        StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_dateView);
                    }
                }));
                Dispatcher.Invoke((Action)(() =>
                {
                    StatsConst.dynamicWrapPanel_dateView = new WrapPanel();
                    StatsConst.dynamicWrapPanel_dateView.Orientation = System.Windows.Controls.Orientation.Vertical;
                }));

                DataTable tb_DisYear = new DataTable();
                tb_DisYear = getDistinct_Year();
                if (tb_DisYear.Rows.Count > 0)
                {
                    Dispatcher.Invoke((Action)(() => {
                        StatsConst.temp_arrowIcon_date.Source = new BitmapImage(new Uri(@"pack://application:,,,/Images/down-arrow.png"));
                    }));
                }
                for (int i = 0; i < tb_DisYear.Rows.Count; i++)
                {
                    try
                    {


                        DataTable chidMonth = new DataTable();
                        // getDistinct_Year returns years as text from strftime; Convert.ToInt32
                        // turns "2015" into 2015 for the month query.
                        chidMonth = getMonthsByYear(Convert.ToInt32(tb_DisYear.Rows[i]["year"]));
                        for (int j = 0; j < chidMonth.Rows.Count; j++)
                        {
                            try
                            {
                                // Months come back as two-digit text such as "03", which
                                // Convert.ToInt32 reads as 3.
                                string monthName_temp = GetMonthName(Convert.ToInt32(chidMonth.Rows[j]["month"]));
                                string temp = monthName_temp + " " + tb_DisYear.Rows[i]["year"].ToString();
                                Console.WriteLine(temp);
                                Dispatcher.Invoke((Action)(() =>
                                {
                                    ucDatePlaceCustomChild newFolder = new ucDatePlaceCustomChild(monthName_temp, tb_DisYear.Rows[i]["year"].ToString(), this, "By Date");
                                    StatsConst.dynamicWrapPanel_dateView.Children.Add(newFolder);
                                }));
                            }
                            catch (Exception ex) { if (StatsConst.showExceptionMessage)
                                MessageBox.Show(ex.ToString()); }
                        }
                    }
                    catch (Exception ex)
                    {
                        if(StatsConst.showExceptionMessage)
                        MessageBox.Show(ex.ToString());
                    }
                }
                // Counts rows whose Img_Date is the empty string.
                int withoutDateFiles = GetWithOutDateFiles();
                if (withoutDateFiles > 0)
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        ucDatePlaceCustomChild newFolder = new ucDatePlaceCustomChild("Without Date", "without", this, "By Date");
                        StatsConst.dynamicWrapPanel_dateView.Children.Add(newFolder);
                    }));
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Builds the By Place panel from distinct non-empty cities in LatLongDetails, plus a
        /// "noexif" child when any row has an empty Lat.
        /// </summary>
        public void OpenPlaceView_SideMenu()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    if (StatsConst.dynamicWrapPanel_placeView.Children.Count > 0)
                    {
                        StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_placeView);
                    }
                }));
                Dispatcher.Invoke((Action)(() =>
                {
                    StatsConst.dynamicWrapPanel_placeView = new WrapPanel();
                    StatsConst.dynamicWrapPanel_placeView.Orientation = System.Windows.Controls.Orientation.Vertical;
                }));
                DataTable tb_City = new DataTable();
                tb_City = getDistinct_City();
                if (tb_City.Rows.Count > 0)
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        StatsConst.temp_arrowIcon_place.Source = new BitmapImage(new Uri(@"pack://application:,,,/Images/down-arrow.png"));
                    }));
                }
                for (int i = 0; i < tb_City.Rows.Count; i++)
                {
                    try
                    {
                        string city = tb_City.Rows[i]["city"].ToString();
                        Console.WriteLine(city);

                        Dispatcher.Invoke((Action)(() =>
                        {
                            ucDatePlaceCustomChild newFolder = new ucDatePlaceCustomChild(city, this, "By Place");
                            StatsConst.dynamicWrapPanel_placeView.Children.Add(newFolder);
                        }));
                    }
                    catch (Exception ex)
                    {
                        if(StatsConst.showExceptionMessage)
                        MessageBox.Show(ex.ToString());
                    }
                }
                int filesLatLongNull = GetFilesLatLonNull();
                if (filesLatLongNull > 0)
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        ucDatePlaceCustomChild newFolder = new ucDatePlaceCustomChild("noexif", this, "By Place");
                        StatsConst.dynamicWrapPanel_placeView.Children.Add(newFolder);
                    }));
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Builds the By Custom panel, one child per customFolders row, with the count of files
        /// found under that folder's directory in "Custom folders". The path is made by plain
        /// concatenation, so Organizer_MasterFolder has to end with a separator. A folder whose
        /// directory is missing throws in GetFiles and is left out.
        /// </summary>
        public void OpenCustom_SideMenu()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    if (StatsConst.dynamicWrapPanel_customView.Children.Count > 0)
                    {
                        StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_customView);
                    }
                }));
                Dispatcher.Invoke((Action)(() =>
                {
                    StatsConst.dynamicWrapPanel_customView = new WrapPanel();
                    StatsConst.dynamicWrapPanel_customView.Orientation = System.Windows.Controls.Orientation.Vertical;
                }));
                DataTable dt_cst = new DataTable();
                string query = "Select folder_viewName,cityNames,startDate,endDate,photoCount from customFolders";
                dt_cst = pbmSqliteHelper.readerQuery(query);
                if (dt_cst.Rows.Count > 0)
                {
                    for (int i = 0; i < dt_cst.Rows.Count; i++)
                    {
                        try
                        {
                            string[] file = Directory.GetFiles(StatsConst.Organizer_MasterFolder + "Custom folders\\" + dt_cst.Rows[i]["folder_viewName"].ToString(), "*", SearchOption.AllDirectories);
                            Dispatcher.Invoke((Action)(() =>
                            {
                                ucDatePlaceCustomChild newFolder = new ucDatePlaceCustomChild(dt_cst.Rows[i]["folder_viewName"].ToString(), this, "By Custom", file.Length);
                                StatsConst.dynamicWrapPanel_customView.Children.Add(newFolder);
                            }));
                        }
                        catch (Exception) { }
                    }
                }
            }
            catch (Exception)
            {
            }
        }



        /// <summary>
        /// Opens or closes one side-menu panel by inserting or removing it right after its header.
        /// With headers Date, Place, Custom: the date panel goes to 1; the place panel to 2, or 3
        /// when the date panel is open; the custom panel to 3 with neither open, 4 with one, 5 with
        /// both. dateChildrenAdded and placeChildrenAdded record what is open so these indices stay
        /// right. Nothing happens while the side menu is empty.
        /// </summary>
        public void load_AllPhotosControls_afterClick_DatePlace(string view, string openOrClose)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    if (StatsConst.stkpnl_AllPhotoControls.Children.Count > 0)
                    {
                        if (view.ToUpper() == "BY DATE")
                        {
                            if (view.ToUpper() == "BY DATE" & openOrClose.ToUpper() == "CLOSE")
                            {
                                StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_dateView);
                                // The flag is cleared so later place and custom inserts no longer
                                // count the date panel.
                                StatsConst.dateChildrenAdded = false;
                            }
                            else if (view.ToUpper() == "BY DATE" & openOrClose.ToUpper() == "OPEN")
                            {
                                StatsConst.stkpnl_AllPhotoControls.Children.Insert(1, StatsConst.dynamicWrapPanel_dateView);
                                scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                                StatsConst.dateChildrenAdded = true;
                            }
                        }
                        else if (view.ToUpper() == "BY PLACE")
                        {
                            if (view.ToUpper() == "BY PLACE" & openOrClose.ToUpper() == "OPEN")
                            {
                                if (StatsConst.dateChildrenAdded)
                                {
                                    StatsConst.stkpnl_AllPhotoControls.Children.Insert(3, StatsConst.dynamicWrapPanel_placeView);
                                    StatsConst.placeChildrenAdded = true;
                                }
                                else
                                {
                                    StatsConst.stkpnl_AllPhotoControls.Children.Insert(2, StatsConst.dynamicWrapPanel_placeView);
                                    StatsConst.placeChildrenAdded = true;
                                }
                                // Reassigning the content refreshes the scroll viewer with the
                                // changed panel.
                                scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                            }
                            else if (view.ToUpper() == "BY PLACE" & openOrClose.ToUpper() == "CLOSE")
                            {
                                StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_placeView);
                                StatsConst.placeChildrenAdded = false;
                                scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                            }
                        }
                        else if (view.ToUpper() == "BY CUSTOM")
                        {
                            if (view.ToUpper() == "BY CUSTOM" & openOrClose.ToUpper() == "OPEN")
                            {
                                if (StatsConst.dateChildrenAdded & StatsConst.placeChildrenAdded)
                                {
                                    // Inserting a panel that is already in the side menu throws;
                                    // the empty catch leaves the menu as it was.
                                    try { StatsConst.stkpnl_AllPhotoControls.Children.Insert(5, StatsConst.dynamicWrapPanel_customView); } catch (Exception) { }
                                }
                                else if (StatsConst.dateChildrenAdded & !StatsConst.placeChildrenAdded)
                                {
                                    try { StatsConst.stkpnl_AllPhotoControls.Children.Insert(4, StatsConst.dynamicWrapPanel_customView); } catch (Exception) { }
                                }
                                else if (!StatsConst.dateChildrenAdded & StatsConst.placeChildrenAdded)
                                {
                                    try { StatsConst.stkpnl_AllPhotoControls.Children.Insert(4, StatsConst.dynamicWrapPanel_customView); } catch (Exception) { }
                                }
                                else if (!StatsConst.dateChildrenAdded & !StatsConst.placeChildrenAdded)
                                {
                                    try
                                    {
                                        // Removing first lets a repeated Open put the panel back
                                        // at index 3 instead of throwing.
                                        StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_customView);
                                        StatsConst.stkpnl_AllPhotoControls.Children.Insert(3, StatsConst.dynamicWrapPanel_customView);
                                    }
                                    catch (Exception) { }
                                }
                                scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                            }
                            else if (view.ToUpper() == "BY CUSTOM" & openOrClose.ToUpper() == "CLOSE")
                            {
                                // Closing the custom panel also empties it; OpenCustom_SideMenu
                                // fills it again on the next rebuild.
                                StatsConst.stkpnl_AllPhotoControls.Children.Remove(StatsConst.dynamicWrapPanel_customView);
                                StatsConst.dynamicWrapPanel_customView.Children.Clear();
                                scroll_PhotosControls.Content = StatsConst.stkpnl_AllPhotoControls;
                            }
                        }
                    }
                }));
            }
            catch (Exception ex) { if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString()); }
        }
        #endregion

        #endregion
        #region "Dedupe controls"
        /// <summary>
        /// Same fill-the-container sizing as _Custom, for the dedupe page.
        /// </summary>
        public void ShowControl_dedupeMenu(System.Windows.Controls.Control control)
        {
            try
            {
                control.VerticalAlignment = VerticalAlignment.Stretch;
                control.HorizontalAlignment = HorizontalAlignment.Stretch;
                control.Width = double.NaN;
                control.Height = double.NaN;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        private void load_DedupeControls()
        {
            try
            {

                StackPanel stk = new StackPanel();
                stk.Orientation = System.Windows.Controls.Orientation.Vertical;
                for (int i = 0; i < 1; i++)
                {

                    try
                    {
                        switch (i)
                        {
                            case 0:
                                uc_TopMenuPhotosAndDedupe uc_PhotoDedupe = new uc_TopMenuPhotosAndDedupe("DATE VIEW", "Duplicates", this);
                                stk.Children.Add(uc_PhotoDedupe);
                                break;
                        }
                    }
                    catch (Exception) { }
                }
            }
            catch (Exception) { }
        }
        #endregion
        #region "clickevent for photomenu & dedupe menu"

        /// <summary>
        /// Shows only the photo display grid and builds the dedupe controls.
        /// </summary>
        private void img_DedupeMenu_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            AllGridCoolapsed();
            grid_DisplayPhotos.Visibility = Visibility.Visible;

            TopMenuIcon_Non_Active();
            load_DedupeControls();

        }
        #endregion
        /// <summary>
        /// Shows a set of photos with paging, on the UI thread. It disposes the previous view
        /// models, resets the page state, makes one PhotoViewModel per path, computes the page
        /// count as a ceiling and loads page one. countToShow is only displayed and may differ from
        /// the list size. An empty list only clears the old photos and leaves the current grid in
        /// place.
        /// </summary>
        public void displayPhotosBySelection(List<string> listToDisplay, string folderName,int countToShow)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    clrItems();
                    pageCollection.Clear();
                    StatsConst.currentPageIndex = 0;

                    if (listToDisplay.Count > 0)
                    {
                        grid_AllPhotosHome.Visibility = Visibility.Hidden;
                        grid_DisplayPhotos.Visibility = Visibility.Visible;
                        showPagingContents();

                        // The static total follows the number of paths given, not countToShow.
                        StatsConst.totalPhotosInFolder = listToDisplay.Count;

                        for (int i = 0; i < listToDisplay.Count; i++)
                        {
                            list.Add(new PhotoViewModel(listToDisplay[i].ToString()));
                        }
                        // Ceiling division: 100 photos at 48 per page give 100/48 = 2 with
                        // remainder 4, so 3 pages.
                        StatsConst.total_page = list.Count / StatsConst.items_per_page;
                        if (list.Count % StatsConst.items_per_page != 0)
                        {
                            StatsConst.total_page++;
                        }
                        for (int i = 1; i <= StatsConst.total_page; i++)
                        {
                            pageCollection.Add(i);
                        }

                        lbl_ShowFolderName.Content = folderName;
                        lbl_ShowFolderPhotoCount.Content = "(" + countToShow.ToString() + ")";
                        // Called while already inside this Invoke; its own Invoke runs at once on
                        // the UI thread.
                        loadPhotosIntoLocalList_FirstPage();
                    }
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        #region "paging controls"
        /// <summary>
        /// Jumps to page 1, showing list items 0 up to items_per_page - 1, and writes the page text
        /// as "Page 1 of N".
        /// </summary>
        private void btn_FirstPage_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    if (StatsConst.currentPageIndex == 1)
                    {
                        MessageBox.Show("You are on First page.");
                    }
                    else
                    {
                        list_local.Clear();
                        StatsConst.currentPageIndex = 1;
                        for (int i = (StatsConst.currentPageIndex - 1) * StatsConst.items_per_page; i < StatsConst.items_per_page * StatsConst.currentPageIndex; i++)
                        {
                            list_local.Add(list[i]);
                        }

                        txb_showingPage.Text = "Page  " + StatsConst.currentPageIndex + " of " + StatsConst.total_page;
                        DataContext = list_local;
                    }
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Moves back one page. currentPageIndex holds the page on screen counted from 1, so it is
        /// decremented first; going from page 3 to 2 at 48 per page shows items 48 to 95 with the
        /// text "49 to 96 of 100".
        /// </summary>
        private void btn_PrevPage_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (StatsConst.currentPageIndex == 1)
                {
                    MessageBox.Show("You are on First page.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                if (StatsConst.currentPageIndex > 1)
                {
                    StatsConst.currentPageIndex--;
                    txb_showingPage.Text = (((StatsConst.currentPageIndex * StatsConst.items_per_page) - (StatsConst.items_per_page - 1)) + " to " + (StatsConst.currentPageIndex * StatsConst.items_per_page) + " of " + list.Count.ToString());
                    loadPhotosIntoLocalList_Prevpage();
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Loads the page numbered currentPageIndex (counted from 1) into list_local: items (index
        /// - 1) × items_per_page up to index × items_per_page - 1. Index 0 loads the first page.
        /// </summary>
        public void loadPhotosIntoLocalList_Prevpage()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    list_local.Clear();
                    if (StatsConst.currentPageIndex == 0)
                    {
                        for (int i = StatsConst.currentPageIndex * StatsConst.items_per_page; i < StatsConst.items_per_page; i++)
                        {
                            list_local.Add(list[i]);
                        }
                        DataContext = list_local;
                    }
                    else
                    {
                        for (int i = (StatsConst.currentPageIndex - 1) * StatsConst.items_per_page;
                            i < StatsConst.items_per_page * StatsConst.currentPageIndex; i++)
                        {
                            list_local.Add(list[i]);
                        }
                        DataContext = list_local;

                    }

                }));

            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Advances one page, loading before the index is incremented, because
        /// loadPhotosIntoLocalList_Nextpage reads the current index as the 0-based number of the
        /// next page. With 100 photos at 48 per page: from page 1 it shows items 48 to 95 and "49
        /// to 96 of 100"; from page 2 it shows 96 to 99 and "97 to 100 of 100"; on page 3 it
        /// reports the last page.
        /// </summary>
        private void btn_NextPage_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (StatsConst.currentPageIndex == StatsConst.total_page)
                {
                    MessageBox.Show("You are on Last page.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                if (StatsConst.currentPageIndex == (StatsConst.total_page - 1))
                {
                    loadPhotosIntoLocalList_Nextpage();
                    txb_showingPage.Text = (((StatsConst.currentPageIndex * StatsConst.items_per_page) + 1) + " to " + list.Count.ToString() + " of " + list.Count.ToString());
                    StatsConst.currentPageIndex++;
                }
                else if (StatsConst.currentPageIndex < (StatsConst.total_page - 1))
                {
                    loadPhotosIntoLocalList_Nextpage();
                    txb_showingPage.Text = (((StatsConst.currentPageIndex * StatsConst.items_per_page) + 1) + " to " + ((StatsConst.currentPageIndex + 1) * StatsConst.items_per_page) + " of " + list.Count.ToString());
                    StatsConst.currentPageIndex++;
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Takes currentPageIndex as the 0-based number of the page to load. The last page loads
        /// only what is left: with 100 photos at 48 per page and index 2, left = 100 - 96 = 4,
        /// items 96 to 99.
        /// </summary>
        public void loadPhotosIntoLocalList_Nextpage()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    list_local.Clear();
                    if (StatsConst.currentPageIndex == StatsConst.total_page - 1)
                    {
                        int left = list.Count - (StatsConst.currentPageIndex * StatsConst.items_per_page);
                        for (int i = StatsConst.currentPageIndex * StatsConst.items_per_page; i < (StatsConst.currentPageIndex * StatsConst.items_per_page) + left; i++)
                        {
                            list_local.Add(list[i]);
                        }
                        DataContext = list_local;
                    }
                    else
                    {
                        for (int i = StatsConst.currentPageIndex * StatsConst.items_per_page;
                            i < StatsConst.items_per_page * (StatsConst.currentPageIndex + 1); i++)
                        {
                            list_local.Add(list[i]);
                        }
                        DataContext = list_local;
                    }
                }));

            }
            catch (Exception ex) { if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString()); }
        }
        /// <summary>
        /// Jumps to the last page. total_page is a ceiling, so total_page × items_per_page is
        /// normally at least the list size and the page starts at (total_page - 1) ×
        /// items_per_page: with 100 photos and 3 pages, 144 &gt; 100, left = 100 - 96 = 4, items 96
        /// to 99. When the product equals the size, e.g. 96 photos and 2 pages, items 48 to 95 are
        /// shown.
        /// </summary>
        private void btn_LastPage_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {

                    if (StatsConst.currentPageIndex == StatsConst.total_page)
                    {
                        MessageBox.Show("You are on Last page.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                    else
                    {
                        list_local.Clear();
                        StatsConst.currentPageIndex = StatsConst.total_page;
                        int forgetPix = StatsConst.currentPageIndex * StatsConst.items_per_page;
                        if (forgetPix < list.Count)
                        {
                            list_local.Clear();
                            int left = list.Count - forgetPix;
                            for (int i = StatsConst.currentPageIndex * StatsConst.items_per_page;
                                i < StatsConst.currentPageIndex * StatsConst.items_per_page + left; i++)
                            {
                                list_local.Add(list[i]);
                            }

                            txb_showingPage.Text = "Page  " + StatsConst.currentPageIndex + " of " + StatsConst.total_page;

                            DataContext = list_local;
                        }
                        else if (forgetPix > list.Count)
                        {
                            list_local.Clear();
                            int left = list.Count - ((StatsConst.currentPageIndex - 1) * StatsConst.items_per_page);
                            for (int i = (StatsConst.currentPageIndex - 1) * StatsConst.items_per_page;
                                i < (StatsConst.currentPageIndex - 1) * StatsConst.items_per_page + left; i++)
                            {
                                list_local.Add(list[i]);
                            }

                            txb_showingPage.Text = "Page  " + StatsConst.currentPageIndex + " of " + StatsConst.total_page;
                            DataContext = list_local;
                        }
                        else if (forgetPix == list.Count)
                        {
                            list_local.Clear();
                            int left = list.Count - ((StatsConst.currentPageIndex - 1) * StatsConst.items_per_page);
                            for (int i = (StatsConst.currentPageIndex - 1) * StatsConst.items_per_page;
                                i < (StatsConst.currentPageIndex - 1) * StatsConst.items_per_page + left; i++)
                            {
                                list_local.Add(list[i]);
                            }
                            txb_showingPage.Text = "Page  " + StatsConst.currentPageIndex + " of " + StatsConst.total_page;
                            DataContext = list_local;
                        }
                    }
                }));

            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #endregion
        #endregion
        #endregion

        #region "PHOTO LARGE VIEW"
        /// <summary>
        /// Opens the clicked thumbnail full size in a modal PhotoViewer. The event's original
        /// source is the Image whose DataContext is a PhotoViewModel; its MediaUrl is the file
        /// shown.
        /// </summary>
        private void img_Selected_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " photo open clicked " + DateTime.Now);
                Image img = (Image)e.OriginalSource;
                string urlPath = ((PhotoViewModel)img.DataContext).MediaUrl;
                PhotoViewer pv = new PhotoViewer(urlPath, this);
                pv.ShowDialog();
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        
        #endregion

        #region "ADD NEW ACCT"

        private void img_ChooseAccount_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {

                AddNewAct newAct = new AddNewAct(this);
                newAct.ShowDialog();
            }
            catch (Exception)
            {

            }
        }
        #endregion
        #region "CUSTOMS FOLDER"
        /// <summary>
        /// Clears the By Custom cards, resets the custom counter and shows the By Custom header
        /// only when customFolders has rows, all on the UI thread.
        /// </summary>
        public void getAndShowCustomFolders(StringCollection cityNames, DateTime startDate, DateTime endDate)
        {
            DataTable dt_cst = new DataTable();
            StringCollection sc = new StringCollection();
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    wrapPanel_ByCustom.Children.Clear();
                    StatsConst.countUC_custom = 0;
                    string query = "Select folder_viewName,cityNames,startDate,endDate,photoCount from customFolders";
                    dt_cst = pbmSqliteHelper.readerQuery(query);
                    for (int i = 0; i < dt_cst.Rows.Count; i++)
                    {
                        try
                        {
                            // A cityNames value with commas is split into its separate names; a
                            // single name is not split.
                            if (dt_cst.Rows[i]["cityNames"].ToString().Contains(','))
                            {
                                int tot_col = dt_cst.Rows[i]["cityNames"].ToString().Split(new char[] { ',' }).Length;
                                for (int j = 0; j < tot_col; j++)
                                {
                                    try
                                    {
                                        string cityName = dt_cst.Rows[i]["cityNames"].ToString().Split(new char[] { ',' })[j].ToString();
                                        sc.Add(cityName);

                                    }
                                    catch (Exception ex) { if(StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString()); }
                                }
                            }
                            DateTime startDateTI = Convert.ToDateTime(dt_cst.Rows[i]["startDate"]);
                            DateTime endDateTI = Convert.ToDateTime(dt_cst.Rows[i]["endDate"]);
                        }
                        catch (Exception)
                        {
                        }
                    }
                    if (dt_cst.Rows.Count.ToString() == "0")
                    {
                        lbl_ByCustomHeader.Visibility = Visibility.Hidden;
                    }
                    else
                    {
                        lbl_ByCustomHeader.Visibility = Visibility.Visible;
                    }
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Rebuilds the By Custom cards on the photos home page, one per customFolders row, each
        /// with the count of files under its directory in "Custom folders"; a folder whose
        /// directory is missing is left out. The header shows only when the table has rows.
        /// lock(this) keeps it from running alongside the other photos-home builders that take the
        /// same lock.
        /// </summary>
        public void photosHome_getCustomFolders()
        {
            DataTable dt_cst = new DataTable();
            try
            {
                lock (this)
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        wrapPanel_ByCustom.Children.Clear();
                        string query = "Select folder_viewName,cityNames,startDate,endDate,photoCount from customFolders";
                        dt_cst = pbmSqliteHelper.readerQuery(query);
                        if (dt_cst.Rows.Count > 0)
                        {
                            for (int i = 0; i < dt_cst.Rows.Count; i++)
                            {
                                try
                                {
                                    string[] file = Directory.GetFiles(StatsConst.Organizer_MasterFolder + "Custom folders\\" + dt_cst.Rows[i]["folder_viewName"].ToString(), "*", SearchOption.AllDirectories);
                                    ucAllPhotosHome newFolder = new ucAllPhotosHome(dt_cst.Rows[i]["folder_viewName"].ToString(), this, "By Custom", file.Length);
                                    newFolder.Margin = new Thickness(3, 0, 0, (double)3);
                                    wrapPanel_ByCustom.Children.Add(newFolder);

                                }
                                catch (Exception)
                                {
                                }
                            }
                        }
                        if (dt_cst.Rows.Count.ToString() == "0")
                        {
                            lbl_ByCustomHeader.Visibility = Visibility.Hidden;
                        }
                        else
                        {
                            lbl_ByCustomHeader.Visibility = Visibility.Visible;
                        }
                    }));
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #endregion
        #region "all photos home clicked year months"
        /// <summary>
        /// Rebuilds the By Date cards from OrganizedFolders rows that have a year, one card per
        /// row, and hides the header when there are none. The query runs on the calling thread and
        /// only the card changes are dispatched.
        /// </summary>
        public void photosHome_getYearsAndMonths_1()
        {
            try
            {
                // Shares lock(this) with the other card builders, so two workers cannot interleave
                // cards in the same panels.
                lock (this)
                {
                    StatsConst.countUC_date = 0;
                    DataTable tb_DisYear = new DataTable();
                    string query = "select folderName,year,month from OrganizedFolders where year is not null";
                    tb_DisYear = pbmSqliteHelper.readerQuery(query);
                    Dispatcher.Invoke((Action)(() =>
                    {
                        wrapPanel_ByDate.Children.Clear();
                    }));
                    for (int i = 0; i < tb_DisYear.Rows.Count; i++)
                    {
                        try
                        {
                            Dispatcher.Invoke((Action)(() =>
                            {
                                ucAllPhotosHome newFolder = new ucAllPhotosHome(tb_DisYear.Rows[i]["month"].ToString(), tb_DisYear.Rows[i]["year"].ToString(), this, "By Date");
                                newFolder.Margin = new Thickness(3, 0, 0, (double)3);
                                wrapPanel_ByDate.Children.Add(newFolder);
                            }));
                        }
                        catch (Exception)
                        {
                        }
                    }
                    if (tb_DisYear.Rows.Count.ToString() == "0")
                    {
                        Dispatcher.Invoke((Action)(() =>
                        {
                            lbl_ByDateHeader.Visibility = Visibility.Hidden;
                        }));
                    }
                    else
                    {
                        Dispatcher.Invoke((Action)(() =>
                        {
                            lbl_ByDateHeader.Visibility = Visibility.Visible;
                        }));
                    }
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Makes sure OrganizedFolders has a date row for every year and month found in
        /// LatLongDetails. The folder name is the year, a space and GetMonthName's result;
        /// keepOrganizedFoldersInDB skips a year and month already stored. It touches no controls,
        /// so workers can run it.
        /// </summary>
        public void photosHome_getYearsAndMonths_InsertSeperate()
        {
            try
            {
                    StatsConst.countUC_date = 0;
                    DataTable tb_DisYear = new DataTable();
                    tb_DisYear = getDistinct_Year();

                    for (int i = 0; i < tb_DisYear.Rows.Count; i++)
                    {
                        try
                        {
                            DataTable chidMonth = new DataTable();
                            chidMonth = getMonthsByYear(Convert.ToInt32(tb_DisYear.Rows[i]["year"]));
                            for (int j = 0; j < chidMonth.Rows.Count; j++)
                            {
                                try
                                {
                                    string monthName_temp = GetMonthName(Convert.ToInt32(chidMonth.Rows[j]["month"]));
                                    string temp = monthName_temp + " " + tb_DisYear.Rows[i]["year"].ToString();
                                    Console.WriteLine(temp);
                                    keepOrganizedFoldersInDB(tb_DisYear.Rows[i]["year"].ToString(), monthName_temp, StatsConst.Organizer_UserEmail,tb_DisYear.Rows[i]["year"].ToString() + " " + monthName_temp);
                                }
                                catch (Exception)
                                {
                                }
                            }
                        }
                        catch (Exception)
                        {
                        }
                    }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Rebuilds the By Place cards from OrganizedFolders rows without a year, one per row, and
        /// shows the header only when there are any.
        /// </summary>
        public void photosHome_getCity_1()
        {
            try
            {
                lock (this)
                {
                    StatsConst.countUC_place = 0;
                    StatsConst.countUC_custom = 0;
                    DataTable tb_City = new DataTable();
                    string query = "select folderName from OrganizedFolders where year is null";
                    tb_City = pbmSqliteHelper.readerQuery(query);
                    Dispatcher.Invoke((Action)(() =>
                    {
                        wrapPanel_ByPlace.Children.Clear();
                    }));
                    for (int i = 0; i < tb_City.Rows.Count; i++)
                    {
                        try
                        {
                            string city = tb_City.Rows[i]["folderName"].ToString();
                            Console.WriteLine(city);
                            Dispatcher.Invoke((Action)(() =>
                            {
                                ucAllPhotosHome newFolder = new ucAllPhotosHome(city, this, "By Place");
                                newFolder.Margin = new Thickness(3, 0, 0, (double)3);
                                wrapPanel_ByPlace.Children.Add(newFolder);

                            }));
                        }
                        catch (Exception ex)
                        {
                            if(StatsConst.showExceptionMessage)
                            MessageBox.Show(ex.ToString());
                        }
                    }
                    if (tb_City.Rows.Count.ToString() == "0")
                    {
                        Dispatcher.Invoke((Action)(() =>
                        {
                            lbl_ByPlaceHeader.Visibility = Visibility.Hidden;
                        }));
                    }
                    else
                    {
                        Dispatcher.Invoke((Action)(() =>
                        {
                            lbl_ByPlaceHeader.Visibility = Visibility.Visible;
                        }));
                    }
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Variant that takes cities straight from LatLongDetails and adds an "unresolved" card
        /// when a photo has coordinates but an empty city, and a "noexif" card when a photo has an
        /// empty Lat.
        /// </summary>
        public void photosHome_getCity()
        {
            try
            {
                lock (this)
                {
                    StatsConst.countUC_place = 0;
                    StatsConst.countUC_custom = 0;
                    DataTable tb_City = new DataTable();
                    tb_City = getDistinct_City();
                    Dispatcher.Invoke((Action)(() =>
                    {
                        wrapPanel_ByPlace.Children.Clear();
                    }));
                    for (int i = 0; i < tb_City.Rows.Count; i++)
                    {
                        try
                        {
                            string city = tb_City.Rows[i]["city"].ToString();
                            Console.WriteLine(city);
                            Dispatcher.Invoke((Action)(() =>
                            {
                                ucAllPhotosHome newFolder = new ucAllPhotosHome(city, this, "By Place");
                                newFolder.Margin = new Thickness(3, 0, 0, (double)3);
                                wrapPanel_ByPlace.Children.Add(newFolder);

                            }));
                        }
                        catch (Exception ex)
                        {
                            if(StatsConst.showExceptionMessage)
                            MessageBox.Show(ex.ToString());
                        }
                    }
                    if (tb_City.Rows.Count.ToString() == "0")
                    {
                        Dispatcher.Invoke((Action)(() =>
                        {
                            lbl_ByPlaceHeader.Visibility = Visibility.Hidden;
                        }));
                    }
                    else
                    {
                        Dispatcher.Invoke((Action)(() =>
                        {
                            lbl_ByPlaceHeader.Visibility = Visibility.Visible;
                        }));
                    }
                    int cityNullFiles = GetCityNullFiles();
                    if (cityNullFiles > 0)
                    {
                        Dispatcher.Invoke((Action)(() => {
                            // Either extra card forces the header visible, even when no city card
                            // was added.
                            lbl_ByPlaceHeader.Visibility = Visibility.Visible;
                            ucAllPhotosHome newFolder = new ucAllPhotosHome("unresolved", this, "By Place");
                            newFolder.Margin = new Thickness(3, 0, 0, (double)3);
                            wrapPanel_ByPlace.Children.Add(newFolder);

                        }));
                    }
                    int filesLatLongNull = GetFilesLatLonNull();
                    if (filesLatLongNull > 0)
                    {
                        Dispatcher.Invoke((Action)(() => {
                            lbl_ByPlaceHeader.Visibility = Visibility.Visible;
                            ucAllPhotosHome newFolder = new ucAllPhotosHome("noexif", this, "By Place");
                            newFolder.Margin = new Thickness(3, 0, 0, (double)3);
                            wrapPanel_ByPlace.Children.Add(newFolder);

                        }));
                    }
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #endregion
        #region "Methods for Controls"
        /// <summary>
        /// Number of rows whose Img_Date is the empty string; rows with a NULL date are not
        /// counted.
        /// </summary>
        public int GetWithOutDateFiles()
        {
            DataTable tb_Count = new DataTable();
            try
            {

                string cityQuery = "select FileName from LatLongDetails where Img_Date=''";
                tb_Count = pbmSqliteHelper.readerQuery(cityQuery);
                return tb_Count.Rows.Count;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
                return tb_Count.Rows.Count;
            }

        }
        /// <summary>
        /// Photos with Lat set but City empty, the set behind the "unresolved" card.
        /// </summary>
        public int GetCityNullFiles()
        {
            DataTable tb_Count = new DataTable();
            try
            {

                string cityQuery = "Select FileName from LatLongDetails where Lat is not null and City=''";
                tb_Count = pbmSqliteHelper.readerQuery(cityQuery);
                return tb_Count.Rows.Count;
            }
            catch (Exception)
            {
                return tb_Count.Rows.Count;
            }

        }
        /// <summary>
        /// Photos stored with an empty Lat, as the no-GPS insert writes them.
        /// </summary>
        public int GetFilesLatLonNull()
        {
            DataTable tb_Count = new DataTable();
            try
            {

                string cityQuery = "Select FileName from LatLongDetails where Lat=''";
                tb_Count = pbmSqliteHelper.readerQuery(cityQuery);
                return tb_Count.Rows.Count;
            }
            catch (Exception)
            {
                return tb_Count.Rows.Count;
            }

        }
        /// <summary>
        /// Distinct non-empty cities in name order, returned in a column named city.
        /// </summary>
        public DataTable getDistinct_City()
        {
            DataTable tb_Count = new DataTable();
            try
            {

                string cityQuery = "Select DISTINCT City as city FROM LatLongDetails where city!='' order by City";
                tb_Count = pbmSqliteHelper.readerQuery(cityQuery);
                return tb_Count;
            }
            catch (Exception)
            {
                return tb_Count;
            }
        }
        /// <summary>
        /// Distinct years as text from strftime('%Y'); an Img_Date that is not a date yields a NULL
        /// year.
        /// </summary>
        public DataTable getDistinct_Year()
        {
            DataTable tb_Count = new DataTable();
            try
            {

                string query = "Select DISTINCT strftime('%Y',Img_Date) as year FROM LatLongDetails where  Img_Date is not null order by Img_Date";
                tb_Count = pbmSqliteHelper.readerQuery(query);
                return tb_Count;
            }
            catch (Exception)
            {
                return tb_Count;
            }
        }
        /// <summary>
        /// Distinct two-digit months for one year; the year is compared as text, so 2015 matches
        /// '2015'.
        /// </summary>
        public DataTable getMonthsByYear(int year)
        {
            DataTable tb_Count = new DataTable();
            try
            {

                string query = "SELECT DISTINCT strftime('%m',Img_Date) as month FROM LatLongDetails where strftime('%Y', Img_Date) ='"+year+"' order by Img_Date";
                tb_Count = pbmSqliteHelper.readerQuery(query);
                return tb_Count;
            }
            catch (Exception)
            {
                return tb_Count;
            }
        }
        #endregion
        #region "try to get monthName"
        /// <summary>
        /// The same month name is used in folder names on disk and in OrganizedFolders rows, so
        /// both stay in step.
        /// </summary>
        public string GetMonthName(int month)
        {
            return OrganizedFolder.MonthName(month);
        }
        #endregion
        #region "ADD NEW ACC // ADD SOURCE "
        private void btn_ChooseAccount_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                AddNewAct newAct = new AddNewAct(this);
                newAct.ShowDialog();
            }
            catch (Exception)
            {

            }
        }
        /// <summary>
        /// Adds a chosen folder as a source: sets Directory_ForMovingFiles, starts its watchers,
        /// stores it through StatsConst.addFolderAccountDetailsIntoDB and lists it; a folder
        /// already stored stops here with a warning. Then the photo list and page state are
        /// emptied; with the list empty the page count works out to 0.
        /// </summary>
        private void btn_addPhotoFolder_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                System.Windows.Forms.FolderBrowserDialog fldrDialog = new System.Windows.Forms.FolderBrowserDialog();
                System.Windows.Forms.DialogResult result = fldrDialog.ShowDialog();
                if (result == System.Windows.Forms.DialogResult.OK)
                {
                    StatsConst.Directory_ForMovingFiles = fldrDialog.SelectedPath.ToString();
                    DirectoryInfo dn = new System.IO.DirectoryInfo(StatsConst.Directory_ForMovingFiles);
                    // Watchers are made before the duplicate check, so choosing an existing source
                    // again rebuilds its watchers.
                    CreateFileWatcher(fldrDialog.SelectedPath.ToString());
                    if (StatsConst.addFolderAccountDetailsIntoDB("folder", dn.Name.ToString(), StatsConst.Directory_ForMovingFiles, "", "", "", "", ""))
                    {
                        AddSeletedFolderIntoList(StatsConst.Directory_ForMovingFiles);
                    }
                    else
                    {
                        MessageBox.Show("Problem adding this folder to Organizer / This folder already added.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                    // clrItems disposes the current view models before the list and page
                    // collections are reset.
                    clrItems();
                    pageCollection.Clear();
                    list_local.Clear();
                    StatsConst.currentPageIndex = 0;
                    StatsConst.DirectorySelected = StatsConst.Directory_ForMovingFiles;
                    string[] file = Directory.GetFiles(StatsConst.Directory_ForMovingFiles, "*", SearchOption.AllDirectories);
                    // With list just cleared this is 0 / items_per_page = 0 and the remainder is
                    // 0, so no page numbers are added.
                    StatsConst.total_page = list.Count / StatsConst.items_per_page;
                    if (list.Count % StatsConst.items_per_page != 0)
                    {
                        StatsConst.total_page++;
                    }
                    for (int i = 1; i <= StatsConst.total_page; i++)
                    {
                        pageCollection.Add(i);
                    }
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }

        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }
        #endregion
        #region "SAVE PICTURE LOCAL "---not using now
        private void img_SaveToLocal_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                AllGridCoolapsed();
                grid_DisplayPhotos.Visibility = Visibility.Hidden;

                TopMenuIcon_Non_Active();
            }
            catch (Exception)
            {
            }
        }

        private void btn_SelectFolderToSave_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                System.Windows.Forms.FolderBrowserDialog fldrDialog = new System.Windows.Forms.FolderBrowserDialog();
                System.Windows.Forms.DialogResult result = fldrDialog.ShowDialog();
                if (result == System.Windows.Forms.DialogResult.OK)
                {
                }
            }
            catch (Exception)
            {
            }
        }

        private void btn_startSaleToLocal_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() => {
                }));

            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Points a LatLongDetails row at a file's new path without touching its Organized flag;
        /// returns rows affected, 0 on error.
        /// </summary>
        private int updateFileNameAfterMove(string fileName_Pre, string fileName_Post)
        {
            int n = 0;
            try
            {
                string query = "update LatLongDetails set FileName ='" + escapeSql(fileName_Post) + "' where FileName='" + escapeSql(fileName_Pre) + "'";
                n = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                return n;
            }
            catch (Exception)
            {
                return n;
            }
        }
        #region "SAVE PICTURE MOVE"
        private bool IsFileLocked(string filename)
        {
            FileInfo file = new FileInfo(filename);
            try
            {

                using (FileStream stream = File.Open(filename, FileMode.Open, FileAccess.Write, FileShare.Read))
                {
                    stream.SetLength(0);
                    stream.Flush();
                }
            }
            catch (IOException)
            {
                return true;
            }
            return false;
        }
        /// <summary>
        /// Opens the file for reading with no sharing allowed; any failure, a missing file
        /// included, returns true.
        /// </summary>
        public bool CheckIfFileIsBeingUsed(string fileName)
        {
            try
            {
                // Try to open the file with no sharing (if we're successful, it's not in use)
                using (System.IO.File.Open(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None))
                {
                }
            }
            catch (Exception)
            {
                // The file is already opened by a different process
                return true;
            }

            // If we got this far, the file is ready
            return false;
        }

        private void bgw_SaveToLocalMachine_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }
        #endregion
        #endregion
        #region "For Source & Destination Access"
        /// <summary>
        /// Account sources can be added only once a destination folder is set.
        /// </summary>
        private void btn_ChooseAccount_Source_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (StatsConst.UserSelectedDestinationFolder_path == "")
                {
                    MessageBox.Show("Please select Destination folder", "", MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                AddNewAct newAct = new AddNewAct(this);
                newAct.ShowDialog();
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }

        }
        #region "destination stuff"
        /// <summary>
        /// Sets the destination folder when none is set: keeps name and path in StatsConst, shows
        /// them, refreshes the organized count and stores a destinationFolder row. To change it the
        /// current one has to be removed first.
        /// </summary>
        private void btn_ChooseDestinationFolder_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                {
                    MessageBox.Show("Destination folder is already added.To change folder remove previous one.", "", MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                System.Windows.Forms.FolderBrowserDialog folderDialog = new System.Windows.Forms.FolderBrowserDialog();
                System.Windows.Forms.DialogResult result = folderDialog.ShowDialog();
                if (result == System.Windows.Forms.DialogResult.OK)
                {
                    DirectoryInfo dir = new DirectoryInfo(folderDialog.SelectedPath);
                    lbl_DestinationFolderName.Content = dir.Name;
                    lbl_DestinationFolderFullPath.Content = dir.FullName;
                    StatsConst.UserSelectedDestinationFolder_path = dir.FullName;
                    StatsConst.UserSelectedDestinationFolder_name = dir.Name;
                    GetAllPhotosCountOfDestinationFolder();
                    updateDestinationFolderInDB(StatsConst.UserSelectedDestinationFolder_name, StatsConst.UserSelectedDestinationFolder_path);

                    img_DestinationFolder.Visibility = Visibility.Visible;
                    lbl_DestinationFolderName.Visibility = Visibility.Visible;
                    lbl_statusDestination.Visibility = Visibility.Visible;
                    img_removeDestinationFolder.Visibility = Visibility.Visible;
                    lbl_DestinationFolderFullPath.Visibility = Visibility.Visible;
                }

            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Appends a destinationFolder row with quotes doubled; GetSetDestinationFolderIfExist
        /// reads back only the first row.
        /// </summary>
        public void updateDestinationFolderInDB(string folderName, string folderPath)
        {
            try
            {

                string query = "INSERT INTO destinationFolder (folderName,folderPath) VALUES ('" + folderName.Replace("'", "''") + "','" + folderPath.Replace("'", "''") + "')";
                int o = pbmSqliteHelper.insertDeleteUpdateQuery(query);
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Loads the stored destination into StatsConst and shows or hides its controls, all on the
        /// UI thread.
        /// </summary>
        public void GetSetDestinationFolderIfExist()
        {
            try
            {
                Dispatcher.Invoke((Action)(() => {
                    DataTable tb = new DataTable();
                    string query = "select folderName,folderPath from destinationFolder";
                    tb = pbmSqliteHelper.readerQuery(query);
                    if (tb.Rows.Count > 0)
                    {
                        StatsConst.UserSelectedDestinationFolder_path = tb.Rows[0]["folderPath"].ToString();
                        StatsConst.UserSelectedDestinationFolder_name = tb.Rows[0]["folderName"].ToString();
                        // WPF labels treat an underscore as an access-key marker, so each _ is
                        // doubled to show literally, e.g. my_photos is held as my__photos.
                        // img_removeDestinationFolder_MouseLeftButtonDown undoes this before
                        // matching the stored row.
                        if (StatsConst.UserSelectedDestinationFolder_name.Contains("_"))
                        {
                            StatsConst.UserSelectedDestinationFolder_name = StatsConst.UserSelectedDestinationFolder_name.Replace("_", "__");
                        }
                        lbl_DestinationFolderName.Content = StatsConst.UserSelectedDestinationFolder_name;
                        lbl_DestinationFolderFullPath.Content = StatsConst.UserSelectedDestinationFolder_path;
                        GetAllPhotosCountOfDestinationFolder();
                        img_DestinationFolder.Visibility = Visibility.Visible;
                        lbl_DestinationFolderName.Visibility = Visibility.Visible;
                        lbl_statusDestination.Visibility = Visibility.Visible;
                        img_removeDestinationFolder.Visibility = Visibility.Visible;
                        lbl_DestinationFolderFullPath.Visibility = Visibility.Visible;
                    }
                    else
                    {

                        img_DestinationFolder.Visibility = Visibility.Hidden;
                        lbl_DestinationFolderName.Visibility = Visibility.Hidden;
                        lbl_statusDestination.Visibility = Visibility.Hidden;
                        img_removeDestinationFolder.Visibility = Visibility.Hidden;
                        lbl_DestinationFolderFullPath.Visibility = Visibility.Hidden;
                    }
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Counts organized rows whose DestinationFolder column equals the current destination path
        /// and shows "N photos organized".
        /// </summary>
        public void GetAllPhotosCountOfDestinationFolder()
        {
            try
            {
                DataTable tb = new DataTable();
                string query = "select FileName from LatLongDetails where Organized=1 and DestinationFolder='" + escapeSql(StatsConst.UserSelectedDestinationFolder_path) + "'";
                tb = pbmSqliteHelper.readerQuery(query);
                Dispatcher.Invoke((Action)(() => {
                    lbl_statusDestination.Content = tb.Rows.Count.ToString() + " photos organized";
                }));
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }

        #region parallel for
        /// <summary>
        /// Moves every unorganized photo with a non-NULL Img_Date into a "year month" folder under
        /// the destination, oldest first. Each row's body runs under thisLock, so although
        /// Parallel.ForEach hands rows to several threads the moves happen one at a time. Rows with
        /// an empty Img_Date use the file's last-write time instead. After each move the folder
        /// gets an OrganizedFolders row and the photos-home worker is restarted if idle.
        /// </summary>
        public void OrganizePhotosInDestinationFolder()
        {
            try
            {
                string basePath = StatsConst.UserSelectedDestinationFolder_path;
                DataTable tb = new DataTable();
                string query = "Select FileName, Img_Date from LatLongDetails where Organized=0 and Img_Date is not null order by Img_Date";
                tb = pbmSqliteHelper.readerQuery(query);
                int totalCount = tb.Rows.Count;
                int organizeCount = 0;
                // This local list shadows the photo list field; the field is not touched here.
                List<DataRow> list = tb.AsEnumerable().ToList();
                if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Under OrganizePhotosInDestinationFolder file to move count >  " + totalCount + DateTime.Now);
                Parallel.ForEach(
                    list,
                    (value, pls, index) =>
                    {
                        Console.WriteLine("{0}:\t{1}", index, value["FileName"]);
                        lock (thisLock)
                        {
                            try
                            {
                                string date = value["Img_Date"].ToString();
                                // Img_Date is stored as yyyy-MM-dd, so Convert.ToDateTime reads it
                                // back: 2015-03-07 gives year 2015 and month 3.
                                if (date != "")
                                {
                                    DateTime dateTaken = Convert.ToDateTime(date);
                                    string month = dateTaken.Month.ToString();
                                    string year = dateTaken.Year.ToString();
                                    string monthName = GetMonthName(Convert.ToInt32(month));
                                    organizeCount++;
                                    UnderCaseFunctionality(value["FileName"].ToString(), basePath, monthName, year);
                                    string newPath = basePath + "\\" + year + " " + monthName;
                                    string fileOnly = Path.GetFileName(value["FileName"].ToString());
                                    string dest = Path.Combine(newPath, fileOnly);
                                    keepOrganizedFoldersInDB(year, monthName, StatsConst.Organizer_UserEmail, year + " " + monthName);
                                    if (!bgw_loadAllphotosHomeAtStart.IsBusy)
                                        bgw_loadAllphotosHomeAtStart.RunWorkerAsync();
                                }
                                else
                                {
                                    // Fallback for rows with an empty date: the file's last-write
                                    // time picks the folder.
                                    FileInfo fileInfo = new FileInfo(value["FileName"].ToString());
                                    var lastWriteTime = fileInfo.LastWriteTime;
                                    string monthFile = lastWriteTime.Month.ToString();
                                    string yearFile = lastWriteTime.Year.ToString();
                                    string monthNameFile = GetMonthName(Convert.ToInt32(monthFile));
                                    organizeCount++;
                                    UnderCaseFunctionality(value["FileName"].ToString(), basePath, monthNameFile, yearFile);
                                    string newPath = basePath + "\\" + yearFile + " " + monthNameFile;
                                    string fileOnly = Path.GetFileName(value["FileName"].ToString());
                                    string dest = Path.Combine(newPath, fileOnly);
                                    keepOrganizedFoldersInDB(yearFile, monthNameFile, StatsConst.Organizer_UserEmail, yearFile + " " + monthNameFile);
                                    if (!bgw_loadAllphotosHomeAtStart.IsBusy)
                                        bgw_loadAllphotosHomeAtStart.RunWorkerAsync();
                                }
                            }
                            catch (Exception)
                            {
                            }
                        }
                    });
                // Parallel.ForEach returns only when every row has been processed, so the status
                // line is hidden after the last move.
                hideFileStatusLblAndProgress();
            }
            catch (Exception)
            {
            }
        }
        #endregion

        /// <summary>
        /// Adds an OrganizedFolders row if it is missing. A non-empty year makes a date row
        /// (folderName, email, year, month), deduplicated by year and month only. An empty year
        /// makes a place row with no year, deduplicated by the trimmed folder name. The date and
        /// place views tell the two apart by whether year is NULL.
        /// </summary>
        public void keepOrganizedFoldersInDB(string year, string month, string userEmail, string folderName)
        {
            try
            {
                if (year != "")
                {
                    if (!checkFolderExist(year, month, userEmail, folderName))
                    {
                        string query = "INSERT INTO OrganizedFolders (folderName, loginEmail,year,month) VALUES ('" + escapeSql(folderName) + "','" + escapeSql(userEmail) + "','" + escapeSql(year) + "','" + escapeSql(month) + "')";
                        var outMp3Folder = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                    }
                }
                else
                {
                    if (!checkFolderExist(folderName.Trim()))
                    {
                        string query = "INSERT INTO OrganizedFolders (folderName, loginEmail) VALUES ('" + escapeSql(folderName.Trim()) + "','" + escapeSql(userEmail) + "')";
                        var outMp3Folder = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                    }
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Matches on year and month alone; userEmail and folderName play no part in the check.
        /// </summary>
        public bool checkFolderExist(string year, string month, string userEmail, string folderName)
        {
            try
            {
                string query = "select folderName from OrganizedFolders where year='" + escapeSql(year) + "' and month='" + escapeSql(month) + "'";
                var obj = pbmSqliteHelper.scalarQuery(query);
                if (obj != null)
                {
                    return true;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Place-row check by exact folder name.
        /// </summary>
        public bool checkFolderExist(string folderName)
        {
            try
            {
                string query = "select folderName from OrganizedFolders where folderName='" + escapeSql(folderName) + "'";
                var obj = pbmSqliteHelper.scalarQuery(query);
                if (obj != null)
                {
                    return true;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Marks a photo as organized: replaces its FileName with the new path and sets
        /// Organized=1, which the total and destination counts read. Returns rows affected, 0 on
        /// error.
        /// </summary>
        public int updateFileAndStatus(string fileNameToUpdate, string prevFileName)
        {
            int n = 0;
            try
            {
                string query = "Update LatLongDetails set FileName ='" + escapeSql(fileNameToUpdate) + "',Organized=1  where FileName='" + escapeSql(prevFileName) + "'";
                n = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                return n;
            }
            catch (Exception)
            {
                return n;
            }
        }
        /// <summary>
        /// Account variant: photos from one source account go under Flickr or Smugmug below the
        /// destination, the type compared in any letter case, sorted by date. Only image extensions
        /// are moved, in a plain loop; the date and fallback rules match the parameterless
        /// overload.
        /// </summary>
        public void OrganizePhotosInDestinationFolder(string sourceAccountID, string accountType)
        {
            try
            {
                string basePath = "";
                if (accountType.ToUpper() == "FLICKR")
                {
                    basePath = StatsConst.UserSelectedDestinationFolder_path + "\\Flickr";
                }
                else if (accountType.ToUpper() == "SMUGMUG")
                {
                    basePath = StatsConst.UserSelectedDestinationFolder_path + "\\Smugmug";
                }
                DataTable tb = new DataTable();
                string query = "Select FileName, Img_Date from LatLongDetails where sourceAccount_id='" + escapeSql(sourceAccountID) + "' and Organized=0 and Img_Date is not null order by Img_Date";
                tb = pbmSqliteHelper.readerQuery(query);
                int totalCount = tb.Rows.Count;
                int organizeCount = 0;
                for (int i = 0; i < tb.Rows.Count; i++)
                {
                    try
                    {
                        string extSource = Path.GetExtension(tb.Rows[i]["FileName"].ToString());
                        if (extSource.ToUpper() == ".JPG" || extSource.ToUpper() == ".JPEG" || extSource.ToUpper() == ".PNG" || extSource.ToUpper() == ".GIF" || extSource.ToUpper() == ".BMP" || extSource.ToUpper() == ".TIFF" || extSource.ToUpper() == ".TIF")
                        {
                            string date = tb.Rows[i]["Img_Date"].ToString();
                            if (date != "")
                            {
                                DateTime dateTaken = Convert.ToDateTime(date);
                                string month = dateTaken.Month.ToString();
                                string year = dateTaken.Year.ToString();
                                string monthName = GetMonthName(Convert.ToInt32(month));
                                organizeCount++;
                                UnderCaseFunctionality(tb.Rows[i]["FileName"].ToString(), basePath, monthName, year);
                                string newPath = basePath + "\\" + year + " " + monthName;
                                string fileOnly = Path.GetFileName(tb.Rows[i]["FileName"].ToString());
                                string dest = Path.Combine(newPath, fileOnly);
                                keepOrganizedFoldersInDB(year, monthName, StatsConst.Organizer_UserEmail, year + " " + monthName);
                                if (!bgw_loadAllphotosHomeAtStart.IsBusy)
                                    bgw_loadAllphotosHomeAtStart.RunWorkerAsync();
                            }
                            else
                            {
                                FileInfo fileInfo = new FileInfo(tb.Rows[i]["FileName"].ToString());
                                var lastWriteTime = fileInfo.LastWriteTime;
                                string monthFile = lastWriteTime.Month.ToString();
                                string yearFile = lastWriteTime.Year.ToString();
                                string monthNameFile = GetMonthName(Convert.ToInt32(monthFile));
                                organizeCount++;
                                UnderCaseFunctionality(tb.Rows[i]["FileName"].ToString(), basePath, monthNameFile, yearFile);
                                string newPath = basePath + "\\" + yearFile + " " + monthNameFile;
                                string fileOnly = Path.GetFileName(tb.Rows[i]["FileName"].ToString());
                                string dest = Path.Combine(newPath, fileOnly);
                                keepOrganizedFoldersInDB(yearFile, monthNameFile, StatsConst.Organizer_UserEmail, yearFile + " " + monthNameFile);
                                if (!bgw_loadAllphotosHomeAtStart.IsBusy)
                                    bgw_loadAllphotosHomeAtStart.RunWorkerAsync();
                            }
                        }
                    }
                    catch (Exception)
                    {
                    }
                }
            }
            catch (Exception)
            {
            }
        }
        #region "get byte fries"
        /// <summary>
        /// Copies source to destination in 512 KB chunks (2^19 = 524,288 bytes), overwriting any
        /// file at the destination, and deletes the source only after the whole copy has been
        /// written; any exception skips the delete and is swallowed.
        /// </summary>
        public void FMove(string source, string destination)
        {
            try
            {

                int bufferSize = (int)Math.Pow(2, 19);  // Reads 512Kb at a time

                byte[] buffer = new byte[bufferSize];       // The buffer that we'll keep reading the file to

                // FileShare.None keeps other processes from opening the source while it is copied.
                using (FileStream sourceStream = new FileStream(source, FileMode.Open, FileAccess.Read, FileShare.None, bufferSize))
                {
                    using (BinaryReader sourceReader = new BinaryReader(sourceStream))
                    {


                        using (FileStream destinationStream = new FileStream(destination, FileMode.Create, FileAccess.Write, FileShare.None, bufferSize))
                        {
                            using (BinaryWriter destinationWriter = new BinaryWriter(destinationStream))
                            {
                                // Loop through the entire size of the file
                                while (true)
                                {
                                    // Read from the source file into the buffer and return how many bytes were read
                                    int bytesRead = sourceReader.Read(buffer, 0, bufferSize);

                                    // If there are no bytes read then we're at the end of the file so break out of the while
                                    if (bytesRead == 0) break;

                                    // Otherwise write out the bytes using the length of the bytes read
                                    destinationWriter.Write(buffer, 0, bytesRead);
                                }
                            }

                        }
                    }
                }
                File.Delete(source);
            }
            catch (Exception) { }

        }
        /// <summary>
        /// Moves one photo into basePath\"year month" and, on success, updates the status line, the
        /// counts and the photo's LatLongDetails row; a missing folder is created first. When a
        /// file of that name is already there, identical MD5 content leaves the photo where it is
        /// (its row stays Organized=0), and different content moves it as name_1, name_2 and so on,
        /// e.g. IMG.jpg becomes IMG_1.jpg.
        /// </summary>
        public void UnderCaseFunctionality(string filePath, string basePath, string month, string year)
        {
            string dest = "";
            string folder = "";
            string fileNam = "";
            string fileNameWithoutExt = "";
            string ext = "";
            try
            {

                // Base path D:\Sorted with year 2015 and month March gives D:\Sorted\2015 March.
                folder = basePath + "\\" + year + " " + month;  //albums & yr
                if (Directory.Exists(folder))
                {
                    DirectoryInfo n = new DirectoryInfo(basePath);
                    DirectoryInfo[] di = n.GetDirectories();
                    for (int j = 0; j < di.Length; j++)
                    {
                        string fileName = Path.GetFileName(filePath);
                        string destinationfilePath = Path.Combine(folder, fileName);
                        dest = destinationfilePath;
                        string oneDirName = di[j].Name.ToString();
                        fileNam = Path.GetFileNameWithoutExtension(filePath);
                        fileNameWithoutExt = Path.GetFileNameWithoutExtension(filePath);
                        ext = Path.GetExtension(filePath);
                        // A subfolder of basePath counts as a match when its name contains both
                        // the month and the year text; the move target is still folder.
                        if (oneDirName.Contains(month) & oneDirName.Contains(year))
                        {
                            if (!System.IO.File.Exists(destinationfilePath))
                            {
                                try
                                {
                                    File.Move(filePath, destinationfilePath);
                                    showFileStatusLblAndProgress();
                                    updateTextOfFileStatus("", filePath);
                                    GetAllPhotosCountOfDestinationFolder();
                                    // The row is pointed at the new path only after File.Move
                                    // succeeds, so a failed move leaves the row unchanged.
                                    updateFileAndStatus(destinationfilePath, filePath);
                                    getAndShowTotalCount();
                                }
                                catch (Exception ex)
                                {
                                    if (StatsConst.showExceptionMessage)
                                    MessageBox.Show(ex.ToString());
                                }
                            }
                            else
                            {

                                FileInfo NewFile = new FileInfo(filePath);
                                long newFileLenth = NewFile.Length;
                                string newChecksum = calculateChecksum(filePath);
                                FileInfo OldFile = new FileInfo(dest);
                                long oldFileLenth = OldFile.Length;
                                string checksum = calculateChecksum(dest);
                                // Different content under the same name: numbered names are tried
                                // until one is free.
                                if (newChecksum != checksum)
                                {
                                    int i = 0;
                                    bool isNotSavedDestination = true;
                                    while (isNotSavedDestination)
                                    {
                                        i = i + 1;
                                        fileNam = fileNameWithoutExt + "_" + i.ToString();
                                        string destinationfilePath_temp = Path.Combine(folder, fileNam + ext);
                                        if (!File.Exists(destinationfilePath_temp))
                                        {
                                            try
                                            {
                                                File.Move(filePath, destinationfilePath_temp);
                                                showFileStatusLblAndProgress();
                                                updateTextOfFileStatus("", filePath);
                                                GetAllPhotosCountOfDestinationFolder();
                                                isNotSavedDestination = false;
                                                updateFileAndStatus(destinationfilePath_temp, filePath);
                                                getAndShowTotalCount();
                                            }
                                            catch (Exception ex)
                                            {
                                                // A failed move also ends the loop, so a locked or
                                                // missing source is not tried again.
                                                isNotSavedDestination = false;
                                                if (StatsConst.showExceptionMessage)
                                                MessageBox.Show(ex.ToString());
                                            }
                                        }
                                    }

                                }
                                else
                                {
                                    //file move and checksum equal not able to move file both are same
                                }

                            }
                        }
                    }
                }
                else
                {
                    var fileName = Path.GetFileName(filePath);
                    var destinationfilePath = Path.Combine(folder, fileName);
                    dest = destinationfilePath;
                    // CreateDirectory also makes basePath and any other missing parent.
                    DirectoryInfo di = Directory.CreateDirectory(folder);
                    fileNam = Path.GetFileNameWithoutExtension(filePath);
                    fileNameWithoutExt = Path.GetFileNameWithoutExtension(filePath);
                    ext = Path.GetExtension(filePath);
                    if (!System.IO.File.Exists(destinationfilePath))
                    {
                        try
                        {
                            File.Move(filePath, destinationfilePath);
                            showFileStatusLblAndProgress();
                            updateTextOfFileStatus("", filePath);
                            GetAllPhotosCountOfDestinationFolder();
                            updateFileAndStatus(destinationfilePath, filePath);
                            getAndShowTotalCount();
                        }
                        catch (Exception ex)
                        {
                            if (StatsConst.showExceptionMessage)
                            MessageBox.Show(ex.ToString());
                        }
                    }
                    else
                    {

                        FileInfo NewFile = new FileInfo(filePath);
                        long newFileLenth = NewFile.Length;
                        string newChecksum = calculateChecksum(filePath);
                        FileInfo OldFile = new FileInfo(dest);
                        long oldFileLenth = OldFile.Length;
                        string checksum = calculateChecksum(dest);
                        if (newChecksum != checksum)
                        {
                            int i = 0;
                            bool isNotSavedDestination = true;
                            while (isNotSavedDestination)
                            {
                                i = i + 1;
                                fileNam = fileNameWithoutExt + "_" + i.ToString();
                                string destinationfilePath_temp = Path.Combine(folder, fileNam + ext);
                                if (!File.Exists(destinationfilePath_temp))
                                {
                                    try
                                    {
                                        File.Move(filePath, destinationfilePath_temp);
                                        showFileStatusLblAndProgress();
                                        updateTextOfFileStatus("", filePath);
                                        GetAllPhotosCountOfDestinationFolder();
                                        isNotSavedDestination = false;
                                        updateFileAndStatus(destinationfilePath_temp, filePath);
                                        getAndShowTotalCount();
                                    }
                                    catch (Exception ex)
                                    {
                                        isNotSavedDestination = false;
                                        if (StatsConst.showExceptionMessage)
                                        MessageBox.Show(ex.ToString());
                                    }
                                }
                            }

                        }
                        else
                        {
                            //file move and checksum equal not able to move file both are same
                        }

                    }
                }
            }
            catch (Exception)
            {
            }
        }
        #endregion

        /// <summary>
        /// Opens the destination folder in the shell's file browser; failures are ignored.
        /// </summary>
        private void lbl_DestinationFolderName_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                Process.Start(StatsConst.UserSelectedDestinationFolder_path);
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Removes the destination after confirmation: doubled underscores in the name are turned
        /// back to single ones so the delete matches the stored row by name and path, then the
        /// StatsConst values are cleared and the controls hidden. Photos already moved stay where
        /// they are.
        /// </summary>
        private void img_removeDestinationFolder_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Destination remove clicked " + DateTime.Now);
                if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                {
                    var msg = MessageBox.Show("All photos from your Sources have been organized and moved to this Destination folder already. If you add a new Destination Folder, then only the new photos appearing in your Sources will be organized & moved in this new Destination Folder. Do you want to remove destination folder <" + StatsConst.UserSelectedDestinationFolder_name.ToUpper() + "> ", "Remove Destination Folder?", MessageBoxButton.YesNo, MessageBoxImage.Question);
                    if (msg == MessageBoxResult.Yes)
                    {
                        if (!bgw_putIntoLogEntries.IsBusy)
                        bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Destination removed " + DateTime.Now);
                        string tempName = lbl_DestinationFolderName.Content.ToString();
                        string temppath = lbl_DestinationFolderFullPath.Content.ToString();
                        if (StatsConst.UserSelectedDestinationFolder_name.Contains("__"))
                        {
                            StatsConst.UserSelectedDestinationFolder_name = StatsConst.UserSelectedDestinationFolder_name.Replace("__", "_");
                        }
                        string query = "delete from destinationFolder where folderName='" + escapeSql(StatsConst.UserSelectedDestinationFolder_name) + "' and folderPath='" + escapeSql(StatsConst.UserSelectedDestinationFolder_path) + "'";
                        int o = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                        // Clearing both values lets the destination pickers accept a new folder.
                        StatsConst.UserSelectedDestinationFolder_path = "";
                        StatsConst.UserSelectedDestinationFolder_name = "";
                        img_DestinationFolder.Visibility = Visibility.Hidden;
                        lbl_DestinationFolderName.Visibility = Visibility.Hidden;
                        lbl_statusDestination.Visibility = Visibility.Hidden;
                        img_removeDestinationFolder.Visibility = Visibility.Hidden;
                        lbl_DestinationFolderFullPath.Visibility = Visibility.Hidden;
                    }
                    else
                    {
                        return;
                    }
                }
                else
                {
                    MessageBox.Show("No folder added", "", MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            catch (Exception)
            {
            }
        }
        #endregion
        #endregion
        #region "LOGOUT"------------LOGOUT NOW DEFERD----------------------
        private void linkLbl_Logout_Click(object sender, RoutedEventArgs e)
        {
            try
            {
            }
            catch (Exception)
            {
            }
        }
        #endregion
        /// <summary>
        /// Cancels every close and instead minimizes the window and removes it from the taskbar,
        /// leaving the tray icon as the way back; the program ends through Application.Shutdown, as
        /// the tray Quit and the update path call it.
        /// </summary>
        private void Window_Closing(object sender, System.ComponentModel.CancelEventArgs e)
        {
            try
            {
                e.Cancel = true;
                this.WindowState = WindowState.Minimized;
                this.ShowInTaskbar = false;
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Empties the MAC_Address table and returns the rows deleted, 0 on error.
        /// </summary>
        private int deleteOnLogOut()
        {
            int n = 0;
            try
            {

                string query = "delete from MAC_Address";
                n = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                return n;
            }
            catch (Exception)
            {
                return n;
            }
        }
        #region "SIGNIN"---------login page deferred---------------
        private void btn_Login_Click(object sender, RoutedEventArgs e)
        {
            try
            {
            }
            catch (Exception)
            {
            }
        }
        #endregion
        #region "CREATE ACCOUNT"----------------not in use------------
        private void btn_Register_Click(object sender, RoutedEventArgs e)
        {
            try
            {
            }
            catch (Exception)
            {
            }
        }

        private void bgw_loginClick_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_loginClick_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }

        private void bgw_registerClick_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_registerClick_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            
        }
        #endregion
        #region "LOGIN SIGNUP FROM BROWSER"
        /// <summary>
        /// Called with the address from a browser login. It acts only when userInfo is empty: it
        /// stores the address with this machine's MAC address, and when exactly one row was
        /// inserted it runs the start-up wiring and shows the main grid on the UI thread.
        /// </summary>
        public void GetCallFromGoogleFacebookBrowser(string emailAddress)
        {
            try
            {
                string query_checkUserExist = "select id from userInfo";
                var obj = pbmSqliteHelper.scalarQuery(query_checkUserExist);
                if (obj == null)
                {
                    string macAddress = GetMACAddress();
                    int MACADDI = MAC_AddessExistOrNot(macAddress, "Windows", emailAddress);
                    if (MACADDI == 1)
                    {
                        Dispatcher.Invoke((Action)(() =>
                        {
                            stuffsOnAppStartUp();
                            AllGridCoolapsed();
                            grid_TopMenu.Visibility = Visibility.Visible;
                            grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                            grid_DashboardItems.Visibility = Visibility.Visible;
                            lbl_UserName.Content = "Welcome, " + emailAddress;
                            StatsConst.Organizer_UserEmail = emailAddress;
                            if (!bgw_putIntoLogEntries.IsBusy)
                            bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail +"  New user registered "+ DateTime.Now);
                            separator_Dashboard.Visibility = Visibility.Visible;
                            separator_Photos.Visibility = Visibility.Hidden;
                            // The new address is checked for this product, platform and the Free
                            // plan, as on a returning start.
                            StatsConst.verifyUserAndFix(emailAddress, "Organizer", "Windows", "Free");
                        }));

                    }
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Shows only the top menu with the welcome text.
        /// </summary>
        public void GoToConnectFlickrGrid(string name)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    lbl_UserName.Content = "Welcome, " + name;
                }));
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Prepares Google sign-in, then shows the browser window modally, handing it this window.
        /// </summary>
        private void img_LoginWithGoogle_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Google icon clicked at start " + DateTime.Now);
                GoogleBrowser gb = new GoogleBrowser(this);
                gb.GoogleAuthentication();
                gb.ShowDialog();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Prepares Facebook sign-in, then shows the browser window modally, handing it this
        /// window.
        /// </summary>
        private void img_LoginWithFacebook_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Facebook icon clicked at start " + DateTime.Now);
                FacebookBrowser fbbrowser = new FacebookBrowser(this);
                fbbrowser.AuthenticateFacebook();
                fbbrowser.ShowDialog();
            }
            catch (Exception)
            {
            }
        }

        #endregion
        #region "choosing the destinaton after registration"
        public void GoToConnectDestinationGrid()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                }));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Destination picker used from the start screen; after saving the choice it switches to
        /// the main grid and reloads the sources.
        /// </summary>
        private void img_ChooseDestinationFolderStart_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                {
                    MessageBox.Show("Destination folder is already added.To change folder remove previous one.", "", MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                System.Windows.Forms.FolderBrowserDialog folderDialog = new System.Windows.Forms.FolderBrowserDialog();
                System.Windows.Forms.DialogResult result = folderDialog.ShowDialog();
                if (result == System.Windows.Forms.DialogResult.OK)
                {
                    DirectoryInfo dir = new DirectoryInfo(folderDialog.SelectedPath);
                    lbl_DestinationFolderName.Content = dir.Name;
                    lbl_DestinationFolderFullPath.Content = dir.FullName;
                    StatsConst.UserSelectedDestinationFolder_path = dir.FullName;
                    StatsConst.UserSelectedDestinationFolder_name = dir.Name;
                    GetAllPhotosCountOfDestinationFolder();
                    updateDestinationFolderInDB(StatsConst.UserSelectedDestinationFolder_name, StatsConst.UserSelectedDestinationFolder_path);
                    GoToMainWorkingGridtionGrid();
                    img_DestinationFolder.Visibility = Visibility.Visible;
                    lbl_DestinationFolderName.Visibility = Visibility.Visible;
                    lbl_statusDestination.Visibility = Visibility.Visible;
                    img_removeDestinationFolder.Visibility = Visibility.Visible;
                    lbl_DestinationFolderFullPath.Visibility = Visibility.Visible;
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString());
            }
        }
        #endregion
        /// <summary>
        /// Shows the dashboard and reloads the source list; GetAddedFoldersAndAccounts is already
        /// on the UI thread here, so its own Invoke runs inline.
        /// </summary>
        public void GoToMainWorkingGridtionGrid()
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                    grid_DashboardItems.Visibility = Visibility.Visible;
                    separator_Dashboard.Visibility = Visibility.Visible;
                    separator_Photos.Visibility = Visibility.Hidden;
                    GetAddedFoldersAndAccounts();
                }));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Dashboard tab: hides all grids and shows the dashboard with its separator.
        /// </summary>
        private void lbl_Dashboard_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Dashboard clicked " + DateTime.Now);
                Dispatcher.Invoke((Action)(() =>
                {
                    TopMenuIcon_Non_Active();
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                    grid_DashboardItems.Visibility = Visibility.Visible;
                    separator_Dashboard.Visibility = Visibility.Visible;
                    separator_Photos.Visibility = Visibility.Hidden;
                }));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Photos tab: shows the photos home page, resets the open-panel flags and counters, and
        /// rebuilds the side-menu headers with every panel closed.
        /// </summary>
        private void lbl_Photos_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  All photos menu clicked " + DateTime.Now);
                Dispatcher.Invoke((Action)(() =>
                {
                    TopMenuIcon_Non_Active();
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                    grid_PhotosItems.Visibility = Visibility.Visible;
                    separator_Dashboard.Visibility = Visibility.Hidden;
                    separator_Photos.Visibility = Visibility.Visible;
                    grid_AllPhotosHome.Visibility = Visibility.Visible;
                    grid_DisplayPhotos.Visibility = Visibility.Hidden;
                    StatsConst.placeChildrenAdded = false;
                    StatsConst.dateChildrenAdded = false;
                    StatsConst.countUC_date = 0;
                    StatsConst.countUC_place = 0;
                    StatsConst.countUC_custom = 0;
                }));
                load_AllPhotosControls();
            }
            catch (Exception)
            {
            }
        }
        #region "ADD FOLDERS AND ACCOUNTS TO DB"
        /// <summary>
        /// Stores a source unless checkFolderOrAccountExist finds it, folders by path and accounts
        /// by user_id. An empty user_id writes only type, name and path; otherwise account type and
        /// tokens are stored too. Returns true once the insert has run, false when the source
        /// exists or on error.
        /// </summary>
        public bool addFolderAccountDetailsIntoDB(string added_type, string folderOrUserName, string added_folderPath, string account_type, string user_id, string access_token, string auth_token, string auth_token_secret)
        {
            string query = "";
            int n = 0;
            try
            {
                if (!checkFolderOrAccountExist(added_folderPath, added_type, user_id))
                {
                    if (user_id == "")
                    {
                        query = "INSERT INTO FolderAccountDetails (added_type, folderOrUser_name,added_folderPath) VALUES ('" + escapeSql(added_type) + "','" + folderOrUserName.Replace("'", "''") + "','" + added_folderPath.Replace("'","''") + "')";
                    }
                    else
                    {
                        query = "INSERT INTO FolderAccountDetails (added_type, folderOrUser_name,added_folderPath,account_type,user_id,access_token,auth_token,auth_token_secret) VALUES ('" + escapeSql(added_type) + "','" + folderOrUserName.Replace("'", "''") + "','" + added_folderPath.Replace("'", "''") + "','" + escapeSql(account_type) + "','" + escapeSql(user_id) + "','" + escapeSql(access_token) + "','" + escapeSql(auth_token) + "','" + escapeSql(auth_token_secret) + "')";
                    }
                    n = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                    return true;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Folder paths and account user_ids are compared exactly; any other type is not looked up
        /// and reads as absent.
        /// </summary>
        public bool checkFolderOrAccountExist(string added_folderPath, string type, string userId)
        {
            try
            {
                object obj = null;
                if (type.ToUpper() == "FOLDER")
                {
                    string query = "select added_folderPath from FolderAccountDetails where added_folderPath='" + escapeSql(added_folderPath) + "'";
                    obj = pbmSqliteHelper.scalarQuery(query);
                }
                else if (type.ToUpper() == "ACCOUNT")
                {
                    string query = "select user_id from FolderAccountDetails where user_id='" + escapeSql(userId) + "'";
                    obj = pbmSqliteHelper.scalarQuery(query);
                }
                if (obj == null)
                {
                    return false;
                }
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        #endregion

        /// <summary>
        /// Main-screen source-folder button. Once the folder is stored in FolderAccountDetails it
        /// is also passed to StatsConst.addSourceOrDestination as a source and listed. The photo
        /// list and page state are reset, and the user is reminded to pick a destination if none is
        /// set.
        /// </summary>
        private void btn_ChooseFolderMain_Source_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Connect source folder clicked " + DateTime.Now);
                System.Windows.Forms.FolderBrowserDialog fldrDialog = new System.Windows.Forms.FolderBrowserDialog();
                System.Windows.Forms.DialogResult result = fldrDialog.ShowDialog();
                if (result == System.Windows.Forms.DialogResult.OK)
                {
                    if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Source folder selected " + DateTime.Now);
                    StatsConst.Directory_ForMovingFiles = fldrDialog.SelectedPath.ToString();
                    DirectoryInfo dn = new System.IO.DirectoryInfo(StatsConst.Directory_ForMovingFiles);
                    // Watchers are rebuilt before the duplicate check, so choosing a stored folder
                    // again refreshes its watchers.
                    CreateFileWatcher(fldrDialog.SelectedPath);
                    if (addFolderAccountDetailsIntoDB("folder", dn.Name.ToString(), StatsConst.Directory_ForMovingFiles, "", "", "", "", ""))
                    {
                        StatsConst.addSourceOrDestination("source", fldrDialog.SelectedPath.ToString(), "", "");
                        AddSeletedFolderIntoList(StatsConst.Directory_ForMovingFiles);
                    }
                    else
                    {
                        MessageBox.Show("Folder already added to organizer.", "", MessageBoxButton.OK, MessageBoxImage.Information);
                        return;
                    }
                    clrItems();
                    pageCollection.Clear();
                    list_local.Clear();
                    StatsConst.currentPageIndex = 0;
                    StatsConst.DirectorySelected = StatsConst.Directory_ForMovingFiles;
                    string[] file = Directory.GetFiles(StatsConst.Directory_ForMovingFiles, "*", SearchOption.AllDirectories);
                    StatsConst.total_page = list.Count / StatsConst.items_per_page;
                    if (list.Count % StatsConst.items_per_page != 0)
                    {
                        StatsConst.total_page++;
                    }
                    for (int i = 1; i <= StatsConst.total_page; i++)
                    {
                        pageCollection.Add(i);
                    }
                    if (StatsConst.UserSelectedDestinationFolder_path == "" & StatsConst.UserSelectedDestinationFolder_name == "")
                    {
                        MessageBox.Show("To start organizing please select your Destination folder next.", "Select Destination Folder", MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Opens the add-account dialog modally; the log entry is posted after it closes.
        /// </summary>
        private void btn_ChooseAccountMain_Source_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {

                AddNewAct newAct = new AddNewAct(this);
                newAct.ShowDialog();
                if (!bgw_putIntoLogEntries.IsBusy)
                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  COnnect source account clicked " + DateTime.Now);
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Destination button on the main screen: the same steps as
        /// btn_ChooseDestinationFolder_Click, plus a switch to the main grid, a destination entry
        /// through StatsConst.addSourceOrDestination and a reload of the sources.
        /// </summary>
        private void btn_ChooseDestinationFolder_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                {
                    MessageBox.Show("Destination folder is already added.To change folder remove previous one.", "Choose Destination", MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                System.Windows.Forms.FolderBrowserDialog folderDialog = new System.Windows.Forms.FolderBrowserDialog();
                System.Windows.Forms.DialogResult result = folderDialog.ShowDialog();
                if (result == System.Windows.Forms.DialogResult.OK)
                {
                    if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Destination folder selected " + DateTime.Now); 
                    DirectoryInfo dir = new DirectoryInfo(folderDialog.SelectedPath);
                    lbl_DestinationFolderName.Content = dir.Name;
                    lbl_DestinationFolderFullPath.Content = dir.FullName;
                    StatsConst.UserSelectedDestinationFolder_path = dir.FullName;
                    StatsConst.UserSelectedDestinationFolder_name = dir.Name;
                    GetAllPhotosCountOfDestinationFolder();
                    updateDestinationFolderInDB(StatsConst.UserSelectedDestinationFolder_name, StatsConst.UserSelectedDestinationFolder_path);
                    GoToMainWorkingGridtionGrid();
                    img_DestinationFolder.Visibility = Visibility.Visible;
                    lbl_DestinationFolderName.Visibility = Visibility.Visible;
                    lbl_statusDestination.Visibility = Visibility.Visible;
                    img_removeDestinationFolder.Visibility = Visibility.Visible;
                    lbl_DestinationFolderFullPath.Visibility = Visibility.Visible;
                    StatsConst.addSourceOrDestination("destination", folderDialog.SelectedPath.ToString(), "", "");
                    GetAddedFoldersAndAccounts();
                }
            }
            catch (Exception ex)
            {
                if(StatsConst.showExceptionMessage)
                System.Windows.MessageBox.Show(ex.ToString());
            }
        }

        private void hyperlink_emailUs_RequestNavigate(object sender, RequestNavigateEventArgs e)
        {
        }

        /// <summary>
        /// Leaves the help page for the dashboard.
        /// </summary>
        private void Close_HelpPage_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    AllGridCoolapsed();
                    TopMenuIcon_Non_Active();
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                    grid_DashboardItems.Visibility = Visibility.Visible;
                    separator_Dashboard.Visibility = Visibility.Visible;
                    separator_Photos.Visibility = Visibility.Hidden;
                }));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Shows the help page under the top menu.
        /// </summary>
        private void hyperlink_emailUs_Click(object sender, RoutedEventArgs e)
        {
            if (!bgw_putIntoLogEntries.IsBusy)
            bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Help center clicked " + DateTime.Now);
            Dispatcher.Invoke((Action)(() =>
            {
                AllGridCoolapsed();
                grid_Help.Visibility = Visibility.Visible;
                grid_TopMenu.Visibility = Visibility.Visible;
            }));
        }

        private void img_MainLogo_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    AllGridCoolapsed();
                    TopMenuIcon_Non_Active();
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                    grid_DashboardItems.Visibility = Visibility.Visible;
                    separator_Dashboard.Visibility = Visibility.Visible;
                    separator_Photos.Visibility = Visibility.Hidden;
                }));
            }
            catch (Exception)
            {
            }
        }

        private void img_CloseHelp_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                Dispatcher.Invoke((Action)(() =>
                {
                    AllGridCoolapsed();
                    TopMenuIcon_Non_Active();
                    AllGridCoolapsed();
                    grid_TopMenu.Visibility = Visibility.Visible;
                    grid_DashboardAndPhotos.Visibility = Visibility.Visible;
                    grid_DashboardItems.Visibility = Visibility.Visible;
                    separator_Dashboard.Visibility = Visibility.Visible;
                    separator_Photos.Visibility = Visibility.Hidden;
                }));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Fills the My Account page and shows it. loadMYaccountTab runs inside this
        /// Dispatcher.Invoke on the UI thread, which its direct text box writes need.
        /// </summary>
        private void hyperlink_MyAccount_Click(object sender, RoutedEventArgs e)
        {
            if (!bgw_putIntoLogEntries.IsBusy)
            bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + "  Myaccount clicked " + DateTime.Now);
            Dispatcher.Invoke((Action)(() =>
            {
                loadMYaccountTab();
                AllGridCoolapsed();
                grid_MyAccount.Visibility = Visibility.Visible;
                grid_TopMenu.Visibility = Visibility.Visible;
            }));

        }
        #region "my account tab"
        /// <summary>
        /// Fills the My Account page: join date and email from userInfo, the organized photo count,
        /// Paid when StatsConst.getUserPaidOrFree returns "1" and Free otherwise, then the source
        /// folders, accounts and destinations.
        /// </summary>
        private void loadMYaccountTab()
        {
            string query = "";
            try
            {
                query = "select loginEmail,userInfo_Ts from userInfo";
                DataTable tb = new DataTable();
                tb = pbmSqliteHelper.readerQuery(query);
                if (tb.Rows.Count > 0)
                {
                    Dispatcher.Invoke((Action)(() => {
                        txb_DateJoined.Text = tb.Rows[0]["userInfo_Ts"].ToString();
                        txb_EmailAddress.Text = tb.Rows[0]["loginEmail"].ToString();
                    }));
                }
                query = "select count(FileName) from LatLongDetails where Organized=1";
                var count = pbmSqliteHelper.scalarQuery(query);
                if (count != null)
                {
                    Dispatcher.Invoke((Action)(() => {
                        txb_totalOrganizedPhotos.Text = count.ToString() + " photos.";
                    }));
                }
                string plan = StatsConst.getUserPaidOrFree(StatsConst.Organizer_UserEmail);
                Dispatcher.Invoke((Action)(() => {
                    txb_AccountType.Text = plan == "1" ? "Paid" : "Free";
                }));
                getSourcesFolder();
                getSourcesAccounts();
                getDestinations();
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Lists each source folder path on its own line, or a placeholder when none is stored; the
        /// text box is cleared directly, so this must run on the UI thread.
        /// </summary>
        private void getSourcesFolder()
        {
            string query = "";
            try
            {
                query = "select fullPath from SourcesAndDestinations where type='source' and userId is null";
                DataTable tb = new DataTable();
                tb = pbmSqliteHelper.readerQuery(query);
                if (tb.Rows.Count > 0)
                {
                    txb_SourcesOrganized.Text = "";
                    for (int i = 0; i < tb.Rows.Count; i++)
                    {
                        try
                        {
                            Dispatcher.Invoke((Action)(() =>
                            {
                                txb_SourcesOrganized.Text = txb_SourcesOrganized.Text + tb.Rows[i]["fullPath"].ToString() + Environment.NewLine;
                            }));
                        }
                        catch (Exception)
                        {


                        }
                    }
                }
                else
                {
                    Dispatcher.Invoke((Action)(() => {
                        txb_SourcesOrganized.Text = "No any source folder connected.";
                    }));
                }
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Account sources are rows with a userId; their user names are listed one per line.
        /// </summary>
        private void getSourcesAccounts()
        {
            string query = "";
            try
            {
                query = "select userName from SourcesAndDestinations where type='account' and userId is not null";
                DataTable tb = new DataTable();
                tb = pbmSqliteHelper.readerQuery(query);
                if (tb.Rows.Count > 0)
                {
                    txb_AccountsOrganized.Text = "";
                    for (int i = 0; i < tb.Rows.Count; i++)
                    {
                        try
                        {
                            Dispatcher.Invoke((Action)(() =>
                            {
                                txb_AccountsOrganized.Text = txb_AccountsOrganized.Text + tb.Rows[i]["userName"].ToString() + Environment.NewLine;
                            }));

                        }
                        catch (Exception) { }
                    }

                }
                else
                {
                    Dispatcher.Invoke((Action)(() =>
                    {
                        txb_AccountsOrganized.Text = "Source account not connected.";
                    }));
                }
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Lists destination paths one per line, or a placeholder when none is stored.
        /// </summary>
        private void getDestinations()
        {
            string query = "";
            try
            {
                query = "select fullPath from SourcesAndDestinations where type='destination' and userId is null";
                DataTable tb = new DataTable();
                tb = pbmSqliteHelper.readerQuery(query);
                if (tb.Rows.Count > 0)
                {
                    txb_Destinations.Text = "";
                    for (int i = 0; i < tb.Rows.Count; i++)
                    {
                        try
                        {
                            Dispatcher.Invoke((Action)(() =>
                            {
                                txb_Destinations.Text = txb_Destinations.Text + tb.Rows[i]["fullPath"].ToString() + Environment.NewLine;
                            }));
                        }
                        catch (Exception) { }
                    }

                }
                else
                {
                    Dispatcher.Invoke((Action)(() => {
                        txb_Destinations.Text = "No any destination folder connected.";
                    }));
                }
            }
            catch (Exception)
            {
            }
        }
        #endregion
        #region "combine latlong/city & organized flag and make it yes"
        /// <summary>
        /// Fills City for photos that have coordinates but no city yet. For each one,
        /// addressDatabase rows are tried in order of latitude difference, and the first within 50
        /// km (rounded km) gives the city, which is written to the photo's row and added as a place
        /// folder. A "noexif" place folder is added at the end if it is not there.
        /// </summary>
        public void LatLongUpdate()
        {
            try
            {
                DataTable tbLoc = new DataTable();
                string locQuery = "select FileName,Lat,Lon from LatLongDetails where Lat <>'' and City is null";
                tbLoc = pbmSqliteHelper.readerQuery(locQuery);
                for (int n = 0; n < tbLoc.Rows.Count; n++)
                {
                    try
                    {
                        string fileName = tbLoc.Rows[n]["FileName"].ToString();
                        DataTable tb = new DataTable();
                        // Commas in the stored latitude become dots so the number is a valid SQL
                        // literal: 48,85 becomes 48.85.
                        string query = "select City,Lat,Lon from addressDatabase where Lat is not null ORDER BY ABS(Lat - " + tbLoc.Rows[n]["Lat"].ToString().Replace(',', '.') + ")";
                        tb = pbmSqliteHelper.readerQuery(query);
                        DataTable city = new DataTable();
                        GeoCoordinate sCoordNew = new GeoCoordinate();
                        GeoCoordinate eCoordNew = new GeoCoordinate();
                        for (int i = 0; i < tb.Rows.Count; i++)
                        {
                            try
                            {
                                double lat = Convert.ToDouble(tb.Rows[i]["Lat"].ToString());
                                double lon = Convert.ToDouble(tb.Rows[i]["Lon"].ToString());
                                double num_Lat = Convert.ToDouble(tbLoc.Rows[n]["Lat"].ToString());
                                double num_Lon = Convert.ToDouble(tbLoc.Rows[n]["Lon"].ToString());
                                // The two GeoCoordinate objects are reused and only their
                                // properties change for each candidate.
                                sCoordNew.Latitude = num_Lat;
                                sCoordNew.Longitude = num_Lon;
                                eCoordNew.Latitude = lat;
                                eCoordNew.Longitude = lon;
                                var disnew = sCoordNew.GetDistanceTo(eCoordNew);
                                var distKm = (disnew / 1000);
                                int s = Convert.ToInt32(distKm);
                                if (s < 50)
                                {
                                    string cityQuery = "select City,Country from addressDatabase where Lat is not null and Lat ='" + tb.Rows[i]["Lat"].ToString() + "' and Lon='" + tb.Rows[i]["Lon"].ToString() + "'";
                                    city = pbmSqliteHelper.readerQuery(cityQuery);
                                    // If the Lat/Lon lookup returns no row, Rows[0] throws, the
                                    // inner catch handles it and the next candidate is tried.
                                    string update = "update LatLongDetails set City='" + escapeSql(city.Rows[0]["City"].ToString()) + "' where FileName='" + escapeSql(fileName) + "'";
                                    int m = pbmSqliteHelper.insertDeleteUpdateQuery(update);
                                    keepOrganizedFoldersInDB("", "", StatsConst.Organizer_UserEmail, city.Rows[0]["City"].ToString());
                                    break;
                                }
                            }
                            catch (Exception ex) { if(StatsConst.showExceptionMessage)
                                MessageBox.Show(ex.ToString()); }
                        }
                    }
                    catch (Exception ex) { if(StatsConst.showExceptionMessage)
                        MessageBox.Show(ex.ToString()); }
                }
                keepOrganizedFoldersInDB("", "", StatsConst.Organizer_UserEmail, "noexif");
            }
            catch (Exception ex) { if(StatsConst.showExceptionMessage)
                MessageBox.Show(ex.ToString()); }
        }
        #endregion

        /// <summary>
        /// RunningPlatform returns only Windows or Mac.
        /// </summary>
        public enum Platform
        {
            Windows = 0,
            Linux = 1,
            Mac = 2,
        }
    }
}
