/*
 * Represents one photo source in the organizer's list, either a local folder or a Flickr or
 * SmugMug account, and imports that source's photos into the local SQLite catalogue as soon as the
 * control is built. The constructor overload the caller picks fixes the source kind; when a
 * destination folder has been chosen in StatsConst, it starts one import BackgroundWorker. The
 * folder worker scans the folder and adds LatLongDetails rows. The account workers list remote
 * photos into pbmHttpUrl, download each file under the master folder, read its EXIF GPS position
 * and date, and add LatLongDetails rows for it. Each import also starts a two-minute timer that
 * reruns the MainWindow refresh sequence; when the import finishes it runs the same sequence,
 * updates the per-source and total organized counts, and fills the progress bar. State is shared
 * through the SQLite tables, StatsConst settings and the owning MainWindow, and labels change
 * through the Dispatcher because the work runs off the UI thread.
 */
using System;
using System.Collections.Generic;
using System.Device.Location;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using System.IO;
using Path = System.IO.Path;
using FlickrNet;
using System.Net;
using ExifLib;
using System.ComponentModel;
using Facebook;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Security.Cryptography;
using System.Data.SQLite;
using System.Threading;
using System.Xml;
using System.Windows.Threading;
using System.Data;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for uc_AddFolder.xaml
    /// </summary>
    public partial class uc_AddFolder
    {
        /// <summary>
        /// Runs the local-folder import. Only the folder constructor creates and starts it, so in
        /// account controls it stays null.
        /// </summary>
        private BackgroundWorker bgw_moveFilesInOrganizer=null;
        /// <summary>
        /// Runs the Flickr import. It is created by the Flickr constructor and by the
        /// seven-argument constructor, and stays null in the folder and six-argument ones.
        /// </summary>
        private BackgroundWorker bgw_loadHttpUrl_Flickr=null;
        /// <summary>
        /// Runs the SmugMug import. It is created by the six- and seven-argument constructors and
        /// stays null in the folder and Flickr ones.
        /// </summary>
        private BackgroundWorker bgw_loadHttpUrl_Smugmug=null;
        /// <summary>
        /// Started from the folder import's DoWork. Its own DoWork only launches a thread that sets
        /// up the two-minute refresh timer for a folder source.
        /// </summary>
        private BackgroundWorker bgw_organizePhotoInDestination = null;
        /// <summary>
        /// Account counterpart of the worker above, started by the Flickr and SmugMug import
        /// workers. Its timer counts organized rows by account id instead of by folder path.
        /// </summary>
        private BackgroundWorker bgw_organizePhotoInDestination_Acnt = null;

        /// <summary>
        /// Flickr client that loadFlickrPhotoHttpUrls uses to list photosets and their photos. The
        /// Flickr constructors set the app key, the shared secret and this account's auth token on
        /// it before any import starts.
        /// </summary>
        private Flickr FlickrParam_Loc;

        /// <summary>
        /// Folder name exactly as shown in the label, with every underscore already doubled. The
        /// remove handler halves the underscores again before it matches the FolderAccountDetails
        /// row.
        /// </summary>
        private string SelectedFolderName = "";
         /// <summary>
         /// Source folder path. Only the folder constructor sets it, so it stays empty for
         /// accounts, and the name-click handler then has nothing to open.
         /// </summary>
         private string SelectedFolderPath = "";
        /// <summary>
        /// Id of the Flickr or SmugMug account. It is passed with type "account" to
        /// GetPerFolderOrganizedPhotos, so the label counts LatLongDetails rows by
        /// sourceAccount_id.
        /// </summary>
        private string selectedAccountId = "";
        private string flickrUser_actName = "";
        /// <summary>
        /// Flickr account id. It keys pbmHttpUrl rows through sourceActUserId, forms the first part
        /// of every Flickr duplicate key, and names the account's download folder under
        /// masterFolder_Loc.
        /// </summary>
        private string flickrUser_actID = "";
        /// <summary>
        /// Access token that the Flickr constructors put on FlickrParam_Loc as its AuthToken.
        /// </summary>
        private string flickrUser_token = "";
        private string flickrUser_actType = "";

        //smugmug
        private string Smugmug_userName = "";
        private string Smugmug_user_act_type = "";
        /// <summary>
        /// SmugMug account id. Like flickrUser_actID, it keys pbmHttpUrl rows, starts the duplicate
        /// key and names the download folder, here for SmugMug sources.
        /// </summary>
        private string Smugmug_userID = "";
        /// <summary>
        /// OAuth access token which, with the secret on the next line, signs every SmugMug request
        /// that getSmugmugResponse makes.
        /// </summary>
        private string Smugmug_user_auth_Token = "";
        private string Smugmug_user_auth_Token_secret = "";

        /// <summary>
        /// Account type string as the caller passed it. The remove handler upper-cases it to pick
        /// which main-database account entry to update.
        /// </summary>
        private string mixAccount_type = "";
        /// <summary>
        /// Base path for this source's files. Folder controls take it from
        /// UserSelectedDestinationFolder_path; account controls take it from
        /// Organizer_MasterFolder, and downloads then go to masterFolder_Loc + "Flickr\" or
        /// "Smugmug\" + account id.
        /// </summary>
        private string masterFolder_Loc ="";


        
        /// <summary>
        /// Owning window. Its refresh methods are called from BackgroundWorker and timer threads
        /// here, not from the UI thread.
        /// </summary>
        private MainWindow mainFrm;
        /// <summary>
        /// Empty for a folder source and set to the account id for an account source. The remove
        /// handler branches on exactly this to decide whether it deletes a folder row or an account
        /// row.
        /// </summary>
        private string getIdToDeleteAccount="";
        /// <summary>
        /// Album name whose photos insertHttpUrlInDb refuses to record. The comparison is
        /// case-insensitive and happens after illegal path characters are stripped from the album
        /// name.
        /// </summary>
        public string dedeupeIgnoreThisAlbumName = "DravoTia DUPLICATES";
        private string accountIdPublic = "";
        private string accountTypePublic = "";
        /// <summary>
        /// Refers to the XAML progressBarForUpload. It spins as indeterminate while the import
        /// runs, and setTickToGreen then sets it to a full 100.
        /// </summary>
        private ProgressBar progressBarP;
        /// <summary>
        /// Sends one log message at a time. Every caller checks IsBusy first, so a message that
        /// arrives while the previous one is still posting is dropped rather than queued.
        /// </summary>
        private BackgroundWorker bgw_putIntoLogEntries=null;

        /// <summary>
        /// Parameterless form: it builds the UI and hides the path label, but creates no workers
        /// and starts no import.
        /// </summary>
        public uc_AddFolder()
        {
            InitializeComponent();          
            lbl_folderPath.Visibility = Visibility.Hidden;
        }


        /// <summary>
        /// Builds the control for a local folder source. Every worker is wired before any is
        /// started, because the folder import starts bgw_organizePhotoInDestination from its own
        /// DoWork and logs through bgw_putIntoLogEntries.
        /// </summary>
        public uc_AddFolder(string Folder_Name, string Folder_Path, MainWindow mainLoc)
        {
            InitializeComponent();
           

            try
            {

                bgw_moveFilesInOrganizer = new BackgroundWorker();
                bgw_moveFilesInOrganizer.DoWork += new DoWorkEventHandler(bgw_moveFilesInOrganizer_DoWork);                
                bgw_moveFilesInOrganizer.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_moveFilesInOrganizer_RunWorkerCompleted);


                bgw_organizePhotoInDestination = new BackgroundWorker();
                bgw_organizePhotoInDestination.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_DoWork);
                bgw_organizePhotoInDestination.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_RunWorkerCompleted);


                bgw_organizePhotoInDestination_Acnt = new BackgroundWorker();
                bgw_organizePhotoInDestination_Acnt.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_Acnt_DoWork);
                bgw_organizePhotoInDestination_Acnt.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_Acnt_RunWorkerCompleted);

                bgw_putIntoLogEntries = new BackgroundWorker();
                bgw_putIntoLogEntries.DoWork += new DoWorkEventHandler(bgw_putIntoLogEntries_DoWork);
                bgw_putIntoLogEntries.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_putIntoLogEntries_RunWorkerCompleted);

                progressBarP = new ProgressBar();
                // From here on progressBarP is the XAML bar, so setTickToGreen fills the bar the
                // user actually sees.
                progressBarP = progressBarForUpload;
                progressBarP.IsIndeterminate = true;

                mainFrm = mainLoc;
           
                lbl_folderPath.Visibility = Visibility.Hidden;

                // A WPF Label treats a single underscore as an access-key marker and shows a
                // doubled one as a literal underscore. So "my_photos" becomes "my__photos" and is
                // displayed as "my_photos". SelectedFolderName keeps the doubled form too.
                if (Folder_Name.Contains("_"))
                {
                    Folder_Name = Folder_Name.Replace("_", "__");
                }
                lbl_FolderName.Content = Folder_Name;
                lbl_folderPath.Content = Folder_Path;

                SelectedFolderName = Folder_Name;
                SelectedFolderPath = Folder_Path;

                // For a folder source, the catalogue rows record this destination path as the base
                // folder.
                masterFolder_Loc = StatsConst.UserSelectedDestinationFolder_path;

                // The import runs only when both the destination path and its name are set.
                // Otherwise the control just shows the folder and nothing is catalogued.
                if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name !="")
                {
                    if (!bgw_moveFilesInOrganizer.IsBusy)
                        bgw_moveFilesInOrganizer.RunWorkerAsync();
                }
                else{
                  
                }

            }
            catch (Exception loadExec)
            {
                // Setup failures surface only as a message box, and only when
                // StatsConst.showExceptionMessage is on. The control stays in the list either way.
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(loadExec.ToString());
            }
        }




        /// <summary>
        /// Builds the control for a Flickr account, using a client supplied by the caller.
        /// masterFolder_Loc is the organizer master folder here, so downloads land in its
        /// Flickr\&lt;account id&gt; subfolder.
        /// </summary>
        public uc_AddFolder(string account_Name, string account_id, string account_Type, MainWindow mainLoc, string user_Token, Flickr Flickr_Param)
        {
            InitializeComponent();          

            try
            {


                mainFrm = mainLoc;

                masterFolder_Loc = StatsConst.Organizer_MasterFolder;

                progressBarP = new ProgressBar();
                progressBarP = progressBarForUpload;
                progressBarP.IsIndeterminate = true;
             
                lbl_folderPath.Visibility = Visibility.Hidden;
               
                  
                bgw_loadHttpUrl_Flickr = new BackgroundWorker();
                bgw_loadHttpUrl_Flickr.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Flickr_DoWork);
                bgw_loadHttpUrl_Flickr.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Flickr_RunWorkerCompleted);

                bgw_organizePhotoInDestination = new BackgroundWorker();
                bgw_organizePhotoInDestination.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_DoWork);
                bgw_organizePhotoInDestination.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_RunWorkerCompleted);

                bgw_organizePhotoInDestination_Acnt = new BackgroundWorker();
                bgw_organizePhotoInDestination_Acnt.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_Acnt_DoWork);
                bgw_organizePhotoInDestination_Acnt.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_Acnt_RunWorkerCompleted);


                bgw_putIntoLogEntries = new BackgroundWorker();
                bgw_putIntoLogEntries.DoWork += new DoWorkEventHandler(bgw_putIntoLogEntries_DoWork);
                bgw_putIntoLogEntries.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_putIntoLogEntries_RunWorkerCompleted);


                FlickrParam_Loc = new Flickr();
                // FlickrParam_Loc now refers to the caller's client. The lines below put this
                // app's key, its shared secret and the account token on that same client.
                FlickrParam_Loc = Flickr_Param;

                flickrUser_actName = account_Name;
                flickrUser_actID = account_id;
                selectedAccountId = flickrUser_actID;

                flickrUser_actType = account_Type;
                flickrUser_token = user_Token;


                mixAccount_type = account_Type;


                FlickrParam_Loc.ApiKey = StatsConst.flickr_ApiKey;
                FlickrParam_Loc.ApiSecret = StatsConst.flickr_SharedSecret;
                FlickrParam_Loc.AuthToken = flickrUser_token;
            
               

                // Setting the account id here makes the remove handler treat this control as an
                // account, not a folder.
                getIdToDeleteAccount = flickrUser_actID;


                lbl_FolderName.Content = account_Name;

                accountIdPublic = flickrUser_actID;
                // Set to "flickr" whatever account_Type holds. Only the icon and the import start
                // below depend on account_Type being FLICKR.
                accountTypePublic = "flickr";
                 

                // The comparison is done upper-cased, so "flickr" and "Flickr" both match. Any
                // other type leaves the default icon and starts no import.
                if (account_Type.ToUpper() == "FLICKR")
                {
                    img_FolderIcon.Source = new BitmapImage(new Uri("/Images/logoFlicker.png", UriKind.Relative));

                    // Same gate as the folder constructor: both destination settings must be
                    // non-empty before the Flickr import starts.
                    if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                    {
                        if (!bgw_loadHttpUrl_Flickr.IsBusy)
                            bgw_loadHttpUrl_Flickr.RunWorkerAsync();
                    }
                    else
                    {
                      
                    }


                }



            }
            catch (Exception loadExec)
            {
            }
        }




     

        /// <summary>
        /// Builds the control for a SmugMug account from its OAuth token and token secret. These
        /// are kept in fields because validateSmugmugNew and getSmugmugResponse sign each request
        /// with them. Construction errors are swallowed without any message.
        /// </summary>
        public uc_AddFolder(string account_Name, string account_id, string account_Type, MainWindow mainLoc, string SmgAuth_Token, string SmgAuth_token_secret)
        {
            InitializeComponent();
           
            
            try
            {

                mainFrm = mainLoc;

                masterFolder_Loc = StatsConst.Organizer_MasterFolder;

                progressBarP = new ProgressBar();
                progressBarP = progressBarForUpload;
                progressBarP.IsIndeterminate = true;
                lbl_folderPath.Visibility = Visibility.Hidden;


                bgw_loadHttpUrl_Smugmug = new BackgroundWorker();
                bgw_loadHttpUrl_Smugmug.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Smugmug_DoWork);
                bgw_loadHttpUrl_Smugmug.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Smugmug_RunWorkerCompleted);



              
                bgw_organizePhotoInDestination = new BackgroundWorker();
                bgw_organizePhotoInDestination.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_DoWork);
                bgw_organizePhotoInDestination.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_RunWorkerCompleted);

                bgw_organizePhotoInDestination_Acnt = new BackgroundWorker();
                bgw_organizePhotoInDestination_Acnt.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_Acnt_DoWork);
                bgw_organizePhotoInDestination_Acnt.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_Acnt_RunWorkerCompleted);

                bgw_putIntoLogEntries = new BackgroundWorker();
                bgw_putIntoLogEntries.DoWork += new DoWorkEventHandler(bgw_putIntoLogEntries_DoWork);
                bgw_putIntoLogEntries.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_putIntoLogEntries_RunWorkerCompleted);


                // selectedAccountId and getIdToDeleteAccount both take the SmugMug id, so the
                // refresh counts and the remove handler address this account.
                Smugmug_userID = account_id;
                selectedAccountId = Smugmug_userID;
                Smugmug_userName = account_Name;
                Smugmug_user_act_type = account_Type;
                Smugmug_user_auth_Token = SmgAuth_Token;
                Smugmug_user_auth_Token_secret = SmgAuth_token_secret;
                mixAccount_type = account_Type;

                lbl_FolderName.Content = account_Name;
                getIdToDeleteAccount = Smugmug_userID;

                accountIdPublic = Smugmug_userID;
                accountTypePublic = "smugmug";

                   

                if (account_Type.ToUpper() == "FLICKR")
                {
                    img_FolderIcon.Source = new BitmapImage(new Uri("/Images/logoFlicker.png", UriKind.Relative));


                    if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                    {
                        if (!bgw_loadHttpUrl_Flickr.IsBusy)
                            bgw_loadHttpUrl_Flickr.RunWorkerAsync();
                    }
                    else
                    {
                        
                    }

                }
                else if (account_Type.ToUpper() == "SMUGMUG")
                {
                    // SmugMug branch: shows the SmugMug icon and starts the import only when both
                    // destination settings are set.
                    img_FolderIcon.Source = new BitmapImage(new Uri("/Images/smugmug_icon.png", UriKind.Relative));


                    if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                    {
                        if (!bgw_loadHttpUrl_Smugmug.IsBusy)
                            bgw_loadHttpUrl_Smugmug.RunWorkerAsync();
                    }
                    else
                    {
                      
                    }
                }


            }
            catch (Exception loadExec)
            {
            }
        }



        /// <summary>
        /// Builds an account control whose service is chosen at run time. Both import workers are
        /// wired, and the branch on account_Type copies only the matching credentials, so the
        /// fields for the other service stay empty. A type other than FLICKR or SMUGMUG sets only
        /// the name label.
        /// </summary>
        public uc_AddFolder(string account_Name, string account_id, string account_Type, MainWindow mainLoc, string flickr_accessToken, string smg_authToken, string smg_authToken_secret)
        {
            InitializeComponent();
            

            try
            {

                mainFrm = mainLoc;

                masterFolder_Loc = StatsConst.Organizer_MasterFolder;

                progressBarP = new ProgressBar();
                progressBarP = progressBarForUpload;
                progressBarP.IsIndeterminate = true;
                lbl_folderPath.Visibility = Visibility.Hidden;


                // Both import workers exist on this path, so either branch below can start its own
                // worker.
                bgw_loadHttpUrl_Flickr = new BackgroundWorker();
                bgw_loadHttpUrl_Flickr.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Flickr_DoWork);
                bgw_loadHttpUrl_Flickr.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Flickr_RunWorkerCompleted);


                bgw_loadHttpUrl_Smugmug = new BackgroundWorker();
                bgw_loadHttpUrl_Smugmug.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Smugmug_DoWork);
                bgw_loadHttpUrl_Smugmug.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Smugmug_RunWorkerCompleted);


                
                bgw_organizePhotoInDestination = new BackgroundWorker();
                bgw_organizePhotoInDestination.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_DoWork);
                bgw_organizePhotoInDestination.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_RunWorkerCompleted);

                bgw_organizePhotoInDestination_Acnt = new BackgroundWorker();
                bgw_organizePhotoInDestination_Acnt.DoWork += new DoWorkEventHandler(bgw_organizePhotoInDestination_Acnt_DoWork);
                bgw_organizePhotoInDestination_Acnt.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_organizePhotoInDestination_Acnt_RunWorkerCompleted);

                bgw_putIntoLogEntries = new BackgroundWorker();
                bgw_putIntoLogEntries.DoWork += new DoWorkEventHandler(bgw_putIntoLogEntries_DoWork);
                bgw_putIntoLogEntries.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_putIntoLogEntries_RunWorkerCompleted);


                lbl_FolderName.Content = account_Name;


                if (account_Type.ToUpper() == "FLICKR")
                {

                    // The Flickr fields, the delete id and the public account values are filled
                    // only inside this branch, so a SmugMug control built here keeps them empty.
                    mixAccount_type = account_Type;
                    flickrUser_actName = account_Name;
                    flickrUser_actID = account_id;
                    selectedAccountId = flickrUser_actID;

                    flickrUser_actType = account_Type;
                    flickrUser_token = flickr_accessToken;

                    // Unlike the Flickr-only constructor, this path creates its own client. It
                    // configures the client with the app key, the shared secret and this account's
                    // access token.
                    FlickrParam_Loc = new Flickr();

                    FlickrParam_Loc.ApiKey = StatsConst.flickr_ApiKey;
                    FlickrParam_Loc.ApiSecret = StatsConst.flickr_SharedSecret;
                    FlickrParam_Loc.AuthToken = flickrUser_token;
                    getIdToDeleteAccount = flickrUser_actID;
                    
                    
                        
                    img_FolderIcon.Source = new BitmapImage(new Uri("/Images/logoFlicker.png", UriKind.Relative));

                    accountIdPublic = flickrUser_actID;
                    accountTypePublic = "flickr";

                    // The Flickr import starts only when both destination settings are present.
                    if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                    {
                        if (!bgw_loadHttpUrl_Flickr.IsBusy)
                            bgw_loadHttpUrl_Flickr.RunWorkerAsync();
                    }
                    else
                    {
                        
                    }
                }
                else if (account_Type.ToUpper() == "SMUGMUG")
                {
                    // The SmugMug credentials used for signing requests are set only on this
                    // branch.
                    mixAccount_type = account_Type;
                    Smugmug_userID = account_id;
                    selectedAccountId = Smugmug_userID;
                    Smugmug_userName = account_Name;
                    Smugmug_user_act_type = account_Type;
                    Smugmug_user_auth_Token = smg_authToken;
                    Smugmug_user_auth_Token_secret = smg_authToken_secret;


                    getIdToDeleteAccount = Smugmug_userID;

                    accountIdPublic = Smugmug_userID;
                    accountTypePublic = "smugmug";


                    img_FolderIcon.Source = new BitmapImage(new Uri("/Images/smugmug_icon.png", UriKind.Relative));

                    // Same destination gate, here for the SmugMug import.
                    if (StatsConst.UserSelectedDestinationFolder_path != "" & StatsConst.UserSelectedDestinationFolder_name != "")
                    {
                        if (!bgw_loadHttpUrl_Smugmug.IsBusy)
                            bgw_loadHttpUrl_Smugmug.RunWorkerAsync();
                    }
                    else
                    {
                      
                    }
                }


            }
            catch (Exception loadExec)
            {
            }
        }


        #region Putting Log Records
        /// <summary>
        /// Runs on a pool thread and posts the message with the current time appended, using the
        /// organizer log token. A null argument or a failed post throws inside the try and is
        /// swallowed, so the caller never sees a logging error.
        /// </summary>
        private void bgw_putIntoLogEntries_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                string toLog = e.Argument.ToString();
                StatsConst.postToLogentries(StatsConst.token_log_organizer, (toLog + DateTime.Now));
            }
            catch (Exception inittex)
            {
            }
        }
        private void bgw_putIntoLogEntries_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        #endregion




        #region Inserting / Getting Geo Location
        #region Local files

        /// <summary>
        /// The worker does not run the timer itself. It starts a separate thread whose only job is
        /// to create the refresh timer, and then finishes at once.
        /// </summary>
        private void bgw_organizePhotoInDestination_DoWork(object sender, DoWorkEventArgs e)
        {
            System.Threading.Thread thread1 = new System.Threading.Thread(WorkThreadFunction);
            thread1.Start();
        }
        /// <summary>
        /// Account version: the thread it starts sets up the timer whose handler counts organized
        /// rows by account id.
        /// </summary>
        private void bgw_organizePhotoInDestination_Acnt_DoWork(object sender, DoWorkEventArgs e)
        {
            System.Threading.Thread thread1 = new System.Threading.Thread(WorkThreadFunction_Acnt);
            thread1.Start();
        }

        /// <summary>
        /// Shared by both timer setups. A control starts only one of the two import paths, so only
        /// one setup assigns this field.
        /// </summary>
        System.Timers.Timer Timer_MovePhotoInFolder =null;
        /// <summary>
        /// Creates a one-shot System.Timers.Timer with a 120000 ms (two-minute) interval. Because
        /// AutoReset is off, OnElapsedTime restarts the timer at the end of each run, so refreshes
        /// repeat every two minutes plus the time each run takes. Elapsed fires on a thread-pool
        /// thread.
        /// </summary>
        public void WorkThreadFunction()
        {
            try
            {
                Timer_MovePhotoInFolder = new System.Timers.Timer();
                this.Timer_MovePhotoInFolder.Elapsed += new System.Timers.ElapsedEventHandler(OnElapsedTime);
                Timer_MovePhotoInFolder.Enabled = true;
                Timer_MovePhotoInFolder.AutoReset = false;  
                Timer_MovePhotoInFolder.Interval = 120000;
                Timer_MovePhotoInFolder.Start();
            }
            catch (Exception execPop)
            {

            }
        }
        /// <summary>
        /// Same two-minute one-shot timer, but its Elapsed handler is OnElapsedTime_Acnt, the
        /// account-counting refresh.
        /// </summary>
        public void WorkThreadFunction_Acnt()
        {
            try
            {


                Timer_MovePhotoInFolder = new System.Timers.Timer();
                this.Timer_MovePhotoInFolder.Elapsed += new System.Timers.ElapsedEventHandler(OnElapsedTime_Acnt);
                Timer_MovePhotoInFolder.Enabled = true;
                Timer_MovePhotoInFolder.AutoReset = false;  
                Timer_MovePhotoInFolder.Interval = 120000;
                Timer_MovePhotoInFolder.Start();


            
            }
            catch (Exception execPop)
            {

            }
        }

        /// <summary>
        /// Periodic refresh for a folder source. It runs the same MainWindow sequence as the end of
        /// the folder import and counts organized rows by SelectedFolderPath. The timer is stopped
        /// while this runs.
        /// </summary>
        private void OnElapsedTime(object source, System.Timers.ElapsedEventArgs e)
        {
            try
            {
                this.Timer_MovePhotoInFolder.Stop();
                Timer_MovePhotoInFolder.Enabled = false;

                mainFrm.OrganizePhotosInDestinationFolder();//Organize photos in destination folder
                mainFrm.GetAllPhotosCountOfDestinationFolder();
                GetPerFolderOrganizedPhotos(SelectedFolderPath);//output organized photos for folder
                mainFrm.LatLongUpdate();
                mainFrm.photosHome_getYearsAndMonths_InsertSeperate();//Insert year and months 
                mainFrm.InsertCity();//Insert City for Source Folder
                mainFrm.photosHome_getYearsAndMonths_1();//Get Years and months        
                mainFrm.photosHome_getCity_1();//Get City
                mainFrm.OpenDateView_SideMenu_1();
                mainFrm.OpenPlaceView_SideMenu_1();
                mainFrm.OpenCustom_SideMenu();
            }
            catch (Exception execUp)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(execUp.ToString());
            }
            finally
            {
                // Restarting in finally means a refresh that throws still schedules the next run,
                // two minutes later.
                Timer_MovePhotoInFolder.Interval = 120000;
                Timer_MovePhotoInFolder.Enabled = true;
                Timer_MovePhotoInFolder.Start();
            }
        }


        /// <summary>
        /// Periodic refresh for an account source. It matches OnElapsedTime except that the
        /// per-source count is taken by selectedAccountId with type "account".
        /// </summary>
        private void OnElapsedTime_Acnt(object source, System.Timers.ElapsedEventArgs e)
        {
            try
            {

                this.Timer_MovePhotoInFolder.Stop();
                Timer_MovePhotoInFolder.Enabled = false;


                mainFrm.OrganizePhotosInDestinationFolder();//Organize photos in destination folder
                mainFrm.GetAllPhotosCountOfDestinationFolder();
                GetPerFolderOrganizedPhotos(selectedAccountId, "account");//output organized photos for folder
                mainFrm.LatLongUpdate();
                mainFrm.photosHome_getYearsAndMonths_InsertSeperate();//Insert year and months 
                mainFrm.InsertCity();//Insert City for Source Folder
                mainFrm.photosHome_getYearsAndMonths_1();//Get Years and months        
                mainFrm.photosHome_getCity_1();//Get City
                mainFrm.OpenDateView_SideMenu_1();
                mainFrm.OpenPlaceView_SideMenu_1();
                mainFrm.OpenCustom_SideMenu();


            }
            catch (Exception pop_Err)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(pop_Err.ToString());
            }
            finally
            {
                // As in the folder handler, finally re-arms the timer whether or not the refresh
                // threw.
                Timer_MovePhotoInFolder.Interval = 120000;
                Timer_MovePhotoInFolder.Enabled = true;
                Timer_MovePhotoInFolder.Start();
            }
        }

        private void timer_Tick(object sender, EventArgs e)
        {
           

        }

        private void bgw_organizePhotoInDestination_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        private void bgw_organizePhotoInDestination_Acnt_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        #endregion

        #region Dispatcher Timere
        private void dispatcherTimer_Tick(object sender, EventArgs e)
        {
        }
        #endregion
        #endregion

        #region Flickr and Smugmug Source Account
        #region Flickr
        /// <summary>
        /// Runs the whole Flickr import on the worker thread. The remove icon and the window's
        /// destination-removal control are disabled first and enabled again only after the refresh,
        /// so the source cannot be removed mid-import. If an exception escapes, the catch runs
        /// instead and both stay disabled.
        /// </summary>
        private void bgw_loadHttpUrl_Flickr_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                // Dispatcher.Invoke runs the change on the UI thread and waits for it, because WPF
                // controls cannot be touched from this worker thread.
                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveFolder.IsEnabled = false;
                }));
                // Starts the two-minute refresh timer for this account, running alongside the
                // import.
                bgw_organizePhotoInDestination_Acnt.RunWorkerAsync();

                mainFrm.disableDestinationRemove();
              
                // Lists every Flickr photoset, records new URLs, and downloads and catalogues
                // them. The call returns only after all photosets have been handled.
                loadFlickrPhotoHttpUrls();//Load Http Urls

               
                mainFrm.OrganizePhotosInDestinationFolder();//Organize photos in destination folder

                DataTable getData = new DataTable();
                string Query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(flickrUser_actID) + "'";
                getData = pbmSqliteHelper.readerQuery(Query);
                
                DataTable tb_url_down = new DataTable();
                // Counts this account's URLs that are both downloaded and organized, for the
                // interim "photos moved" label.
                string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(flickrUser_actID) + "' and downloaded=1 and organized=1";
                tb_url_down = pbmSqliteHelper.readerQuery(query);

                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos moved";
                }));
                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveFolder.IsEnabled = true;
                }));
                // Same refresh order as the timer handlers; keep them in step when changing
                // either. GetPerFolderOrganizedPhotos below overwrites the label with the count of
                // organized LatLongDetails rows for the account.
                mainFrm.OrganizePhotosInDestinationFolder();
                mainFrm.GetAllPhotosCountOfDestinationFolder();
                GetPerFolderOrganizedPhotos(selectedAccountId, "account");//output organized photos for folder
                mainFrm.LatLongUpdate();
                mainFrm.photosHome_getYearsAndMonths_InsertSeperate();//Insert year and months 
                mainFrm.InsertCity();//Insert City for Source Folder
                mainFrm.photosHome_getYearsAndMonths_1();//Get Years and months        
                mainFrm.photosHome_getCity_1();//Get City
                mainFrm.OpenDateView_SideMenu_1();
                mainFrm.OpenPlaceView_SideMenu_1();
                mainFrm.OpenCustom_SideMenu();

                // Pushes the user's total organized count, across all sources, to StatsConst
                // before the bar is filled.
                getTotalPhotosOrganized();
                setTickToGreen();
                
                mainFrm.enableDestinationRemove();
           

            }
            catch (Exception loadExec)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(loadExec.ToString());
            }
        }

        private void bgw_loadHttpUrl_Flickr_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
           
        }





        /// <summary>
        /// Fills pbmHttpUrl from the account's Flickr photosets and downloads as it goes. It first
        /// shows how many URLs are already stored and runs one download pass over them, so photos
        /// recorded by an earlier run are fetched before the remote listing starts. Then each newly
        /// inserted URL triggers another pass.
        /// </summary>
        private void loadFlickrPhotoHttpUrls()
        {
            try
            {
                int count = 0;
                int pCount = 0;
            
                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = "Initializing...";
                }));

                DataTable getData = new DataTable();
                string Query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(flickrUser_actID) + "'";
                getData = pbmSqliteHelper.readerQuery(Query);

                // With no stored rows, the label keeps "Initializing..." until the first new URL
                // is found.
                if (getData.Rows.Count > 0)
                {
                    count = getData.Rows.Count;
                    this.Dispatcher.Invoke(new Action(() =>
                    {
                        lblCheck.Content = count.ToString() + " photos";
                        
                    }));
                }


                if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Under loadFlickrHttpUrl " + DateTime.Now);

                // Catch-up pass over URLs saved by earlier runs, done before any Flickr request is
                // made.
                DownloadAndSaveToComputer_Test("FLICKR", flickrUser_actID);

                // Turns off the client's response cache so the photoset list reflects the account
                // as it is now.
                FlickrParam_Loc.InstanceCacheDisabled = true;
                PhotosetCollection Psets = FlickrParam_Loc.PhotosetsGetList();

                foreach (Photoset psc in Psets)
                {
                    try
                    {
                        pCount = Psets.Count;
                        // Page count from the photoset's photo and video totals, at 500 per page.
                        // For example, 1201 items gives Ceiling(2.402) = 3, and 0 items gives 0,
                        // so an empty set is never requested.
                        int pagecount = Convert.ToInt32(Math.Ceiling((psc.NumberOfVideos + psc.NumberOfPhotos) / 500.0));
                        int pageInc = 1;

                        while (pageInc <= pagecount)
                        {

                            // Pages are 1-based, and the page size of 500 must match the divisor
                            // above or photos would be missed.
                            PhotosetPhotoCollection photos = FlickrParam_Loc.PhotosetsGetPhotos(psc.PhotosetId, pageInc, 500);
                            pageInc++;

                            #region Insert Photo Urls

                            foreach (Photo photo in photos)
                            {
                                string selectedPhotoUrl = "";
                                string smallPhotoUrl = "";

                                #region Get Urls
                                // Videos get no URL, so the empty-URL check below skips them and
                                // they are never recorded.
                                if (photo.Media == "video")
                                {
                                }
                                else
                                {
                                    // Takes the largest size the API returned: original, then
                                    // large, then medium. If none is set the URL stays empty and
                                    // the photo is skipped.
                                    if (photo.OriginalUrl != null)
                                        selectedPhotoUrl = photo.OriginalUrl;
                                    else if (photo.LargeUrl != null)
                                        selectedPhotoUrl = photo.LargeUrl;
                                    else if (photo.MediumUrl != null)
                                        selectedPhotoUrl = photo.MediumUrl;


                                    if (photo.Title == "")
                                    {
                                        photo.Title = photo.Title + photo.PhotoId + "." + selectedPhotoUrl.Split('.')[selectedPhotoUrl.Split('.').Count() - 1];
                                    }
                                    else
                                    {
                                        photo.Title = photo.Title.Replace('.', '_');
                                        photo.Title = photo.Title + "." + selectedPhotoUrl.Split('.')[selectedPhotoUrl.Split('.').Count() - 1];
                                    }

                                }
                                #endregion


                                if (selectedPhotoUrl != "")
                                {
                                    // The photoset id becomes the folder id and the photoset title
                                    // the album. The title argument here is smallPhotoUrl, which
                                    // is empty, so insertHttpUrlInDb takes the extension from the
                                    // URL.
                                    int out_result = insertHttpUrlInDb(selectedPhotoUrl, photo.PhotoId, psc.PhotosetId, psc.Title, smallPhotoUrl, Convert.ToDateTime(photo.DateTaken), "FLICKR");
                                    // A result of 1 means a new row. A known photo returns 0 and
                                    // triggers nothing, so a rerun only handles photos added since
                                    // the last run.
                                    if (out_result == 1)
                                    {
                                        count = count + 1;

                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = count.ToString() + " photos found";
                                        }));
                                        if (!bgw_putIntoLogEntries.IsBusy)
                                            bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Under loadFlickrHttpUrl url count  > " + count.ToString() + DateTime.Now);


                                       // Each new URL triggers a pass over every stored URL of the
                                       // account. Files already on disk are skipped by that pass,
                                       // so in effect the new photo is downloaded and catalogued
                                       // right away.
                                       DownloadAndSaveToComputer_Test("FLICKR", flickrUser_actID, pCount);
                                    
                                    }
                                }
                            }
                            #endregion

                        }

                    }
                    catch (Exception)
                    {
                    }
                }

            }
            catch (Exception loadExec)
            {
                // Failures outside a single photoset, such as PhotosetsGetList throwing, end the
                // listing; a message box appears only if the StatsConst flag is on.
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(loadExec.ToString());
            }
        }

        /// <summary>
        /// Records one remote photo URL in pbmHttpUrl unless it is already known. It returns 1 when
        /// a row was written, and 0 when the photo is skipped or on any error. The duplicate key
        /// joins account id, photo id, folder id, cleaned album name and type, so the same photo in
        /// two albums yields two rows.
        /// </summary>
        private int insertHttpUrlInDb(string url, string photoId, string folderId, string albumName, string photoVideoTitle, DateTime photoVideoDate, string account_type)
        {
            string Query = "";

            int photoVideoInserted = 0;
            try
            {
                string sc_url = url;

                // The query string is dropped only for the extension and title work. For example,
                // ".../p.jpg?s=2" becomes ".../p.jpg", while the stored url column keeps the full
                // sc_url.
                url = url.Split('?')[0];


                // Removes the characters Windows does not allow in file names. For example, "Trip:
                // 2/3" becomes "Trip 23".
                albumName = albumName.Replace(@"\", "");
                albumName = albumName.Replace("/", "");
                albumName = albumName.Replace(":", "");
                albumName = albumName.Replace("*", "");
                albumName = albumName.Replace("?", "");
                albumName = albumName.Replace("\"", "");
                albumName = albumName.Replace("<", "");
                albumName = albumName.Replace(">", "");
                albumName = albumName.Replace("|", "");

                // Photos in the album named by dedeupeIgnoreThisAlbumName are never recorded.
                if (albumName.ToUpper() == dedeupeIgnoreThisAlbumName.ToUpper())                //Skip dedupe album
                {
                    return 0;
                }

                string checksumSimple = "";

                string phototitleNew = photoVideoTitle;
                if (photoVideoTitle == "")
                {
                    phototitleNew = url.Split('/')[url.Split('/').Length-1];
                }
                if (account_type.ToUpper() == "FLICKR")
                {
                    checksumSimple = flickrUser_actID + "_" + photoId + "_" + folderId + "_" + albumName + "_" + account_type;
                }
                else if (account_type.ToUpper() == "SMUGMUG")
                {
                    checksumSimple = Smugmug_userID + "_" + photoId + "_" + folderId + "_" + albumName + "_" + account_type;
                }


                // Only checksumSimple decides whether a photo is new. A known key leaves the
                // result at 0 and writes nothing.
                Query = "SELECT pbmHttpUrlId from pbmHttpUrl where checksumSimple = '" + checksumSimple.Replace("'","''") + "'";
                object sc_checkExist = pbmSqliteHelper.scalarQuery(Query);

                if (sc_checkExist == null)
                {
                    string Checksum = "";


                    // A title without a dot gets the URL's extension. Flickr passes an empty
                    // title, so ".../123_o.jpg" gives the title ".jpg".
                    if (!photoVideoTitle.Contains("."))
                    {
                        photoVideoTitle = photoVideoTitle + "." + url.Split('.')[url.Split('.').Count() - 1];
                    }

                    // The date is stored as text in the form "2015-06-01 14:30:00".
                    string photoTakenNew = String.Format("{0:yyyy-MM-dd HH:mm:ss}", photoVideoDate);


                    string[] spUrl = url.Split('.');
                    // finalCheck is the URL's extension with its dot. For example, ".../a.JPG"
                    // gives ".JPG".
                    string finalCheck = spUrl[spUrl.Count() -1];
                    finalCheck = "." + finalCheck;


                    // After the step above, the title always contains a dot. With exactly one dot,
                    // its own extension is checked: ".jpg" splits into "" and "jpg". With more
                    // dots, as in "IMG.1.jpg", the URL's extension is checked instead. Neither a
                    // photo nor a video extension means 0.
                    if (photoVideoTitle.Split('.').Count() == 2)
                    {
                        if (!isExtensionPhoto("." + photoVideoTitle.Split('.')[1]) && !isExtensionVideo("." + photoVideoTitle.Split('.')[1]))
                            return 0;
                    }
                    else
                    {
                        if (!isExtensionPhoto(finalCheck) && !isExtensionVideo(finalCheck))
                            return 0;
                    }

                    // A blank album name is only written to the console, and the row is still
                    // inserted.
                    if (albumName == "")
                        System.Console.WriteLine("Blank album name");

                    if (account_type.ToUpper() == "FLICKR")
                    {
                        // The account id column comes from the account field of the matching
                        // service, not from a parameter.
                        Query = "INSERT INTO pbmHttpUrl (pbmUserEmail,sourceActUserId, url, accountType, photoId, checksum, albumName, photoVideoTitle, photoVideoDate, folderId, checksumSimple) VALUES ('" + EscapeSql(StatsConst.Organizer_UserEmail) + "','" + EscapeSql(flickrUser_actID) + "','" + EscapeSql(sc_url) + "','" + EscapeSql(account_type) + "','" + EscapeSql(photoId) + "','" + Checksum + "','" + albumName.Replace("'", "''") + "','" + photoVideoTitle.Replace("'", "''") + "','" + photoTakenNew + "','" + folderId.Replace("'", "''") + "','" + checksumSimple.Replace("'", "''") + "')";
                    }
                    else if (account_type.ToUpper() == "SMUGMUG")
                    {
                        Query = "INSERT INTO pbmHttpUrl (pbmUserEmail,sourceActUserId, url, accountType, photoId, checksum, albumName, photoVideoTitle, photoVideoDate, folderId, checksumSimple) VALUES ('" + EscapeSql(StatsConst.Organizer_UserEmail) + "','" + EscapeSql(Smugmug_userID) + "','" + EscapeSql(sc_url) + "','" + EscapeSql(account_type) + "','" + EscapeSql(photoId) + "','" + Checksum + "','" + albumName.Replace("'", "''") + "','" + photoVideoTitle.Replace("'", "''") + "','" + photoTakenNew + "','" + folderId.Replace("'", "''") + "','" + checksumSimple.Replace("'", "''") + "')";
                    }


                    // Returns what the helper reports for the insert. Callers count only 1 as a
                    // new photo.
                    photoVideoInserted = pbmSqliteHelper.insertDeleteUpdateQuery(Query);

                }
                else
                {
                }

                return photoVideoInserted;

            }
            catch (Exception execGetInfo)
            {
                return 0;
            }
        }

        /// <summary>
        /// Case-insensitive match against the photo extensions, dot included. ".Jpg" gives true and
        /// ".TIF" gives false. A null extension throws inside the try and returns false.
        /// </summary>
        public bool isExtensionPhoto(string ext)
        {
            try
            {
                if (ext.ToUpper().Equals(".JPG") || ext.ToUpper().Equals(".PNG") || ext.ToUpper().Equals(".GIF") || ext.ToUpper().Equals(".JPEG") ||
                ext.ToUpper().Equals(".BMP") || ext.ToUpper().Equals(".TIFF"))
                    return true;
                else
                    return false;
            }
            catch (Exception exec) { return false; }
        }

        /// <summary>
        /// Case-insensitive match against the video extensions, dot included. ".mp4" gives true,
        /// and null gives false through the catch.
        /// </summary>
        public bool isExtensionVideo(string ext)
        {
            try
            {
                if (ext.ToUpper().Equals(".3GP") || ext.ToUpper().Equals(".MPG") || ext.ToUpper().Equals(".MKV") || ext.ToUpper().Equals(".MPEG") ||
                ext.ToUpper().Equals(".MP4") || ext.ToUpper().Equals(".AVI") || ext.ToUpper().Equals(".MOV") || ext.ToUpper().Equals(".WMV") || ext.ToUpper().Equals(".FLV") || ext.ToUpper().Equals(".MTS") || ext.ToUpper().Equals(".M2TS") || ext.ToUpper().Equals(".M2T") || ext.ToUpper().Equals(".M4V"))
                    return true;
                else
                    return false;
            }
            catch (Exception exec) { return false; }
        }



        /// <summary>
        /// Walks every URL stored for the account. For each one not yet on disk, it downloads the
        /// file, marks it downloaded, catalogues it and marks it organized. lock(this) makes calls
        /// on the same control run one after another. It matches the two-argument overload except
        /// for the label text.
        /// </summary>
        private void DownloadAndSaveToComputer_Test(string actType, string ActUserId,int albumCount)
        {

            try
            {
                lock (this)
                {
                    int out_result = 0;

                    string sFolderPath = "";

                    string Query = "";



                    if (actType.ToUpper() == "FLICKR")
                    {
                        // Joined by plain concatenation, so masterFolder_Loc must end with a
                        // separator. For example, "D:\Org\" + "Flickr\" + "42" gives
                        // "D:\Org\Flickr\42".
                        sFolderPath = masterFolder_Loc + "Flickr\\" + ActUserId;
                    }
                    else if (actType.ToUpper() == "SMUGMUG")
                    {
                        sFolderPath = masterFolder_Loc + "Smugmug\\" + ActUserId;
                    }


                    DataTable dt_select_all_url_w_act = new DataTable();
                    // Every URL of the account is re-read on each pass, whatever its downloaded or
                    // organized flags say.
                    Query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "'";
                    dt_select_all_url_w_act = pbmSqliteHelper.readerQuery(Query);

                    for (int i = 0; i <= (dt_select_all_url_w_act.Rows.Count) - 1; i++)
                    {
                        try
                        {
                            // Only the first row ever takes this branch: it creates the folder and
                            // then does the same work as the else branch below.
                            if (!Directory.Exists(sFolderPath))
                            {
                                DirectoryInfo di = Directory.CreateDirectory(sFolderPath);




                                // The file on disk is named after the URL's last path segment. For
                                // example, ".../77_ab_o.jpg" is saved as "77_ab_o.jpg".
                                string fileName = Path.GetFileName(dt_select_all_url_w_act.Rows[i]["url"].ToString());
                                if (fileName != "")
                                {
                                    string dwPath = Path.Combine(sFolderPath, fileName);

                                    // A file already present is neither downloaded nor catalogued
                                    // again. The else branch only refreshes the label.
                                    if (!File.Exists(dwPath))
                                    {

                                        // Returns false without downloading when the URL is
                                        // already marked downloaded=1, so nothing further happens
                                        // for that row.
                                        if (DownloadImageAsynch_Test(dt_select_all_url_w_act.Rows[i]["url"].ToString(), dwPath))
                                        {
                                            // The downloaded flag is set before cataloguing. A
                                            // cataloguing failure therefore leaves downloaded=1
                                            // and organized=0, and later passes skip the file
                                            // because it exists.
                                            string updateUrlDownload = "update pbmHttpUrl set downloaded='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                            int out_updateUrlDownload = pbmSqliteHelper.insertDeleteUpdateQuery(updateUrlDownload);


                                            //Organize photo here
                                            int OrganizeFilefolderYearMonth = GetLatLongDateTimeAndInsertIntoDb_Test(dwPath, dwPath, ActUserId);
                                            // 1 also comes back when LatLongDetails already held
                                            // the file for this account, so organized gets set on
                                            // a repeat as well.
                                            if (OrganizeFilefolderYearMonth == 1)
                                            {
                                                string updatePhotoOrganized = "update pbmHttpUrl set organized='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                                int out_updatePhotoOrganized = pbmSqliteHelper.insertDeleteUpdateQuery(updatePhotoOrganized);

                                                if (out_updatePhotoOrganized == 1)
                                                {
                                                   
                                                        DataTable tb_url_down = new DataTable();                                                      
                                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                                        // Re-counts the rows that are both downloaded and
                                                        // organized, so the label shows the running total
                                                        // rather than this pass's count.
                                                        tb_url_down = pbmSqliteHelper.readerQuery(query);
                                                    

                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos found";
                                                    }));
                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query);

                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }

                                            }
                                        }
                                        else
                                        {

                                        }
                                    }
                                    else
                                    {

                                        // File already on disk: the label still shows the current
                                        // downloaded-and-organized total.
                                        DataTable tb_url_down = new DataTable();
                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query);

                                        out_result = out_result + 1;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos found";
                                        }));
                                    }
                                }
                            }
                            else
                            {
                                string fileName = Path.GetFileName(dt_select_all_url_w_act.Rows[i]["url"].ToString());
                                if (fileName != "")
                                {
                                    // Same steps as the branch above, for the usual case where the
                                    // account folder already exists.
                                    string dwPath = Path.Combine(sFolderPath, fileName);

                                    if (!File.Exists(dwPath))
                                    {

                                        if (DownloadImageAsynch_Test(dt_select_all_url_w_act.Rows[i]["url"].ToString(), dwPath))
                                        {
                                            string updateUrlDownload = "update pbmHttpUrl set downloaded='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                            int out_updateUrlDownload = pbmSqliteHelper.insertDeleteUpdateQuery(updateUrlDownload);


                                            //Organize photo here
                                            int OrganizeFilefolderYearMonth = GetLatLongDateTimeAndInsertIntoDb_Test(dwPath, dwPath, ActUserId);
                                            if (OrganizeFilefolderYearMonth == 1)
                                            {
                                                string updatePhotoOrganized = "update pbmHttpUrl set organized='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                                int out_updatePhotoOrganized = pbmSqliteHelper.insertDeleteUpdateQuery(updatePhotoOrganized);

                                                if (out_updatePhotoOrganized == 1)
                                                {
                                                    
                                                        DataTable tb_url_down = new DataTable();
                                                        
                                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                                        tb_url_down = pbmSqliteHelper.readerQuery(query);
                                                   
                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos found";
                                                    }));
                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query);

                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }

                                            }
                                        }
                                        else
                                        {

                                        }
                                    }
                                    else
                                    {

                                        DataTable tb_url_down = new DataTable();
                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query);

                                        out_result = out_result + 1;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos found";
                                        }));
                                    }
                                }
                            }
                        }
                        catch (Exception urlExec)
                        {

                        }
                    }
                }

            }
            catch (Exception exec)
            {
                // Only a failure outside the per-row try reaches here, for example the URL query
                // itself throwing.
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(exec.ToString());
            }
        }




        /// <summary>
        /// Same pass as the three-argument overload. It is used for the catch-up pass before the
        /// remote listing, and its label reads "N photos" instead of "N photos found".
        /// </summary>
        private void DownloadAndSaveToComputer_Test(string actType, string ActUserId)
        {

            try
            {
                lock (this)
                {
                    int out_result = 0;

                    string sFolderPath = "";

                    string Query = "";



                    if (actType.ToUpper() == "FLICKR")
                    {
                        // Same path rule as the other overload: masterFolder_Loc, then the service
                        // folder, then the account id.
                        sFolderPath = masterFolder_Loc + "Flickr\\" + ActUserId;
                    }
                    else if (actType.ToUpper() == "SMUGMUG")
                    {
                        sFolderPath = masterFolder_Loc + "Smugmug\\" + ActUserId;
                    }


                    DataTable dt_select_all_url_w_act = new DataTable();
                    Query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "'";
                    // All stored URLs for the account, re-read on every call.
                    dt_select_all_url_w_act = pbmSqliteHelper.readerQuery(Query);

                    for (int i = 0; i <= (dt_select_all_url_w_act.Rows.Count) - 1; i++)
                    {
                        try
                        {
                            if (!Directory.Exists(sFolderPath))
                            {
                                DirectoryInfo di = Directory.CreateDirectory(sFolderPath);




                                string fileName = Path.GetFileName(dt_select_all_url_w_act.Rows[i]["url"].ToString());
                                if (fileName != "")
                                {
                                    string dwPath = Path.Combine(sFolderPath, fileName);

                                    // Existing files skip both the download and the cataloguing
                                    // step.
                                    if (!File.Exists(dwPath))
                                    {

                                        if (DownloadImageAsynch_Test(dt_select_all_url_w_act.Rows[i]["url"].ToString(), dwPath))
                                        {
                                            string updateUrlDownload = "update pbmHttpUrl set downloaded='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                            int out_updateUrlDownload = pbmSqliteHelper.insertDeleteUpdateQuery(updateUrlDownload);


                                            //Organize photo here
                                            int OrganizeFilefolderYearMonth = GetLatLongDateTimeAndInsertIntoDb_Test(dwPath, dwPath, ActUserId);
                                            if (OrganizeFilefolderYearMonth == 1)
                                            {
                                                string updatePhotoOrganized = "update pbmHttpUrl set organized='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                                int out_updatePhotoOrganized = pbmSqliteHelper.insertDeleteUpdateQuery(updatePhotoOrganized);

                                                if (out_updatePhotoOrganized == 1)
                                                {
                                                    
                                                        DataTable tb_url_down = new DataTable();
                                                     
                                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                                        tb_url_down = pbmSqliteHelper.readerQuery(query);
                                                   
                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos";
                                                    }));
                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query);

                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }

                                            }
                                        }
                                        else
                                        {

                                        }
                                    }
                                    else
                                    {

                                        DataTable tb_url_down = new DataTable();
                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query);

                                        out_result = out_result + 1;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos";
                                        }));
                                    }
                                }
                            }
                            else
                            {
                                string fileName = Path.GetFileName(dt_select_all_url_w_act.Rows[i]["url"].ToString());
                                if (fileName != "")
                                {
                                    string dwPath = Path.Combine(sFolderPath, fileName);

                                    if (!File.Exists(dwPath))
                                    {

                                        if (DownloadImageAsynch_Test(dt_select_all_url_w_act.Rows[i]["url"].ToString(), dwPath))
                                        {
                                            string updateUrlDownload = "update pbmHttpUrl set downloaded='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                            int out_updateUrlDownload = pbmSqliteHelper.insertDeleteUpdateQuery(updateUrlDownload);


                                            //Organize photo here
                                            int OrganizeFilefolderYearMonth = GetLatLongDateTimeAndInsertIntoDb_Test(dwPath, dwPath, ActUserId);
                                            if (OrganizeFilefolderYearMonth == 1)
                                            {
                                                string updatePhotoOrganized = "update pbmHttpUrl set organized='1' where url='" + EscapeSql(dt_select_all_url_w_act.Rows[i]["url"].ToString()) + "'";
                                                int out_updatePhotoOrganized = pbmSqliteHelper.insertDeleteUpdateQuery(updatePhotoOrganized);

                                                if (out_updatePhotoOrganized == 1)
                                                {
                                                    
                                                        DataTable tb_url_down = new DataTable();
                                                        
                                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                                        tb_url_down = pbmSqliteHelper.readerQuery(query);
                                                    

                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos";
                                                    }));
                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query);

                                                    out_result = out_result + 1;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }

                                            }
                                        }
                                        else
                                        {

                                        }
                                    }
                                    else
                                    {

                                        DataTable tb_url_down = new DataTable();
                                        string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query);

                                        out_result = out_result + 1;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos";
                                        }));
                                    }
                                }
                            }
                        }
                        catch (Exception urlExec)
                        {

                        }
                    }
                }

            }
            catch (Exception exec)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(exec.ToString());
            }
        }






        /// <summary>
        /// Downloads one URL to pathToDownload unless the database already marks it downloaded. It
        /// returns true only when a download actually ran. Any failure returns false, so the caller
        /// does not set the downloaded flag.
        /// </summary>
        public bool DownloadImageAsynch_Test(string photo_url, string pathToDownload)
        {
            try
            {
                // The database flag, not the file on disk, decides here. A URL marked downloaded=1
                // is refused even if its file was deleted.
                string query = "Select url from pbmHttpUrl where url='" + EscapeSql(photo_url) + "' and downloaded=1";
                object out_result = pbmSqliteHelper.scalarQuery(query);
                if (out_result == null)
                {
                    using (var client = new WebClient())
                    {
                        // WebClient.DownloadFile blocks until the whole file is written, and
                        // throws on HTTP or I/O errors; the catches below turn those into false.
                        client.DownloadFile(new Uri(photo_url), pathToDownload);
                    }
                    return true;
                }
                else
                    return false;
            }
            catch (OutOfMemoryException out_Mem) {
                // An OutOfMemoryException is reported to the user as a free-space message,
                // whatever the flag setting.
                MessageBox.Show("You have not enough free space to continue this process. Please free some space and try again.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                return false;
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
                return false;
            }
        }






        /// <summary>
        /// Catalogues one downloaded file for an account. It skips the file when LatLongDetails
        /// already has it for this account; otherwise it reads the GPS position and EXIF date and
        /// inserts a row through insertLatLongDateIntoDB_Account. It returns 1 when the file is
        /// recorded or already was, and 0 when a step around the insert throws.
        /// </summary>
        public int GetLatLongDateTimeAndInsertIntoDb_Test(string baseFolderPath, string addedFolderPath, string sourceAct_id)
        {
            try
            {
                int OrganizeFilefolderYearMonth = 0;


                // Already recorded for this account: nothing is read or written, and the method
                // falls through to return 1.
                if (!CheckFileExistOrNot(baseFolderPath, sourceAct_id))
                {
                    // Null when any of the four GPS tags is missing or the file cannot be read,
                    // which leads to the no-location branch below.
                    double[] LatLon = GetLatLongFromImage(baseFolderPath);//send filename (fullpath name) to get lat long
                    Uri LocalpathImage = new Uri(baseFolderPath);
                    var info = new ExifMetaInfo(LocalpathImage);         
                    // Date-taken text from the image. If it is empty,
                    // insertLatLongDateIntoDB_Account uses the file's creation time instead.
                    string LocalImgDate = info.DateImageTaken.ToString();


                   
                    if (LatLon != null)
                    {
                        List<int> Lat_RetInt = new List<int>();
                        List<int> Lon_RetInt = new List<int>();

                        List<double> Lat_List = new List<double>();
                        List<double> Lon_List = new List<double>();

                        // The coordinates are turned into text with the current culture. The SQL
                        // ORDER BY below uses the invariant form, so it is always a plain number.
                        string ImgLat = LatLon[0].ToString();
                        string ImgLong = LatLon[1].ToString();


                        DataTable dt = new DataTable();
                        object r = null;
                        DataTable getLat = new DataTable();


                        // Sorts addressDatabase by latitude distance only. For an image at 18.52,
                        // a row at 18.50 comes before one at 19.00, even if that row's longitude
                        // is far away.
                        string Query = "select City,Lat,Lon,total from addressDatabase where Lat is not null ORDER BY ABS(Lat - " + LatLon[0].ToString(System.Globalization.CultureInfo.InvariantCulture) + ")";
                        dt = pbmSqliteHelper.readerQuery(Query);
                      


                        // The loop body always leaves on its first pass. It either inserts the row
                        // and breaks when the nearest entry is under 50 km away, or inserts the row
                        // and returns 1. In practice only the first sorted row is looked at.
                        for (int i = 0; i <= dt.Rows.Count - 1; i++)
                        {
                            try
                            {
                                double db_Lat = Convert.ToDouble(dt.Rows[i]["Lat"]);
                                double db_Lon = Convert.ToDouble(dt.Rows[i]["Lon"]);

                                Lat_List.Add(db_Lat);
                                Lon_List.Add(db_Lon);




                                double num_Lat = Convert.ToDouble(ImgLat);
                                double num_Lon = Convert.ToDouble(ImgLong);

                                // Each list holds a single value, because the loop never gets past
                                // its first row. Aggregate therefore returns the first sorted
                                // row's own latitude and longitude.
                                double ret_Lat_val = Lat_List.Aggregate((x, y) => Math.Abs(x - num_Lat) < Math.Abs(y - num_Lat) ? x : y);
                                double Ret_Lon_val = Lon_List.Aggregate((x, y) => Math.Abs(x - num_Lon) < Math.Abs(y - num_Lon) ? x : y);


                                var sCoord = new GeoCoordinate(num_Lat, num_Lon);
                                var eCoord = new GeoCoordinate(ret_Lat_val, Ret_Lon_val);

                                // GeoCoordinate.GetDistanceTo returns metres, so the value is
                                // divided by 1000 to get kilometres. GeoCoordinate throws for a
                                // latitude outside -90 to 90, and the catch then returns 0.
                                double dist_Met = sCoord.GetDistanceTo(eCoord);
                                double to_KM = dist_Met / 1000;

                                // Convert.ToInt32 rounds to the nearest whole number, with halves
                                // going to even. So 49.4 km gives 49 and passes, while 49.6 km
                                // gives 50 and fails.
                                int to_KMInt = Convert.ToInt32(to_KM);
                                // Both outcomes insert the same row. The near case also loads the
                                // matching addressDatabase row and skips the window refresh that
                                // the far case runs.
                                if (to_KMInt < 50)
                                {
                                    string Query1 = "select City,Country,Lat,Lon from addressDatabase where Lat is not null and Lat ='" + EscapeSql(dt.Rows[i]["Lat"].ToString()) + "' and Lon='" + EscapeSql(dt.Rows[i]["Lon"].ToString()) + "'";
                                    getLat = pbmSqliteHelper.readerQuery(Query1);
                                    // The row is inserted before the break, and the lookup result
                                    // is kept in getLat. The method then returns 1 from its end.
                                    insertLatLongDateIntoDB_Account(baseFolderPath, ImgLat, ImgLong, LocalImgDate, baseFolderPath, sourceAct_id);
                                    break;
                                }

                                string fileName = Path.GetFileName(baseFolderPath);//get only filename from complete path
                                string destinationFilePath = Path.Combine(baseFolderPath, fileName);//get complete path for file

                                insertLatLongDateIntoDB_Account(baseFolderPath, ImgLat, ImgLong, LocalImgDate, baseFolderPath, sourceAct_id);

                                // Refreshes the window's total count and its year/month and city
                                // lists after this file. On this path that happens only when the
                                // nearest entry is 50 km or more away.
                                mainFrm.getAndShowTotalCount();

                                mainFrm.photosHome_getYearsAndMonths_1();
                                mainFrm.photosHome_getCity_1();

                                return 1;
                            }
                            catch (Exception ex)
                            {
                                if (StatsConst.showExceptionMessage)
                                    MessageBox.Show(ex.ToString());
                                // A failure inside the loop, such as a non-numeric Lat value,
                                // returns 0, and the caller then leaves organized unset.
                                return 0;
                            }

                        }

                    }
                    else
                    {
                        // No GPS data: the row is stored with empty latitude and longitude and the
                        // window counts are refreshed, so the photo is still catalogued by date.
                        string fileName = Path.GetFileName(baseFolderPath);
                        string destinationFilePath = Path.Combine(baseFolderPath, fileName);

                        insertLatLongDateIntoDB_Account(baseFolderPath, "", "", LocalImgDate, baseFolderPath, sourceAct_id);

                        mainFrm.getAndShowTotalCount();

                        mainFrm.photosHome_getYearsAndMonths_1();
                        mainFrm.photosHome_getCity_1();

                        return 1;
                    }

                }
                // Reached when the file was already recorded, after the under-50 km break, and
                // when addressDatabase has no row with a latitude; in that last case nothing was
                // inserted.
                return 1;
            }
            catch (Exception exec)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(exec.ToString());
                return 0;
            }
        }

        /// <summary>
        /// True when LatLongDetails has a row with this exact FileName for this account id. A query
        /// failure returns false, which the caller treats as "not recorded yet".
        /// </summary>
        public bool CheckFileExistOrNot(string fileName, string act_id)
        {
            try
            {

                string Query = "select FileName from LatLongDetails where FileName='" + EscapeSql(fileName) + "' and sourceAccount_id ='"+ EscapeSql(act_id) +"'";
                object scFileExist = pbmSqliteHelper.scalarQuery(Query);
                if (scFileExist == null)
                {
                    return false;
                }
                else
                {
                    return true;
                }

            }
            catch (Exception execChk)
            {
                return false;
            }
        }
        #endregion






        /// <summary>
        /// SmugMug counterpart of the Flickr import worker. It has the same disable,
        /// list-and-download, refresh and re-enable order, keyed by Smugmug_userID.
        /// </summary>
        private void bgw_loadHttpUrl_Smugmug_DoWork(object sender, DoWorkEventArgs e)
        {


            try
            {
                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveFolder.IsEnabled = false;
                }));
               
                // Starts the two-minute account refresh timer alongside the import.
                bgw_organizePhotoInDestination_Acnt.RunWorkerAsync();

                mainFrm.disableDestinationRemove();
                
                // Validates the token, then lists albums, images and image details, downloading as
                // it goes; the call returns when every album is done.
                loadSmugmugPhotoHttpUrls();//Load Http Urls
                
                
                mainFrm.OrganizePhotosInDestinationFolder();//Organize photos in destination folder

                DataTable getData = new DataTable();
                string Query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(Smugmug_userID) + "'";
                getData = pbmSqliteHelper.readerQuery(Query);
                
                DataTable tb_url_down = new DataTable();
                // Downloaded-and-organized count for the interim "photos moved" label.
                // GetPerFolderOrganizedPhotos below replaces it with the LatLongDetails count.
                string query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(Smugmug_userID) + "' and downloaded=1 and organized=1";
                tb_url_down = pbmSqliteHelper.readerQuery(query);

                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos moved";
                }));

                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveFolder.IsEnabled = true;
                }));
                // Same refresh order as the Flickr worker and the timer handlers.
                mainFrm.OrganizePhotosInDestinationFolder();
                mainFrm.GetAllPhotosCountOfDestinationFolder();
                GetPerFolderOrganizedPhotos(selectedAccountId, "account");//output organized photos for folder
                mainFrm.LatLongUpdate();
                mainFrm.photosHome_getYearsAndMonths_InsertSeperate();//Insert year and months 
                mainFrm.InsertCity();//Insert City for Source Folder
                mainFrm.photosHome_getYearsAndMonths_1();//Get Years and months        
                mainFrm.photosHome_getCity_1();//Get City
                mainFrm.OpenDateView_SideMenu_1();
                mainFrm.OpenPlaceView_SideMenu_1();
                mainFrm.OpenCustom_SideMenu();

                getTotalPhotosOrganized();
                setTickToGreen();
                
                mainFrm.enableDestinationRemove();

            }
            catch (Exception loadExec)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(loadExec.ToString());
            }
        }

        private void bgw_loadHttpUrl_Smugmug_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }


        /// <summary>
        /// Fills pbmHttpUrl from the SmugMug account and downloads as it goes. It shows the stored
        /// count, runs a catch-up download pass, and checks the token; only then does it make three
        /// levels of API calls: albums, images per album, and details per image.
        /// </summary>
        private void loadSmugmugPhotoHttpUrls()
        {
            try
            {
                
                int counter = 0;
                int aCount = 0;
            
                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = "Initializing...";
                }));
                DataTable getData = new DataTable();
                string Query = "select url from pbmHttpUrl where sourceActUserId='" + EscapeSql(Smugmug_userID) + "'";
                getData = pbmSqliteHelper.readerQuery(Query);

                // With no stored rows, the label keeps "Initializing..." until later passes update
                // it.
                if (getData.Rows.Count > 0)
                {
                    counter = getData.Rows.Count;
                    this.Dispatcher.Invoke(new Action(() =>
                    {
                        lblCheck.Content = counter.ToString() + " photos";
                    }));
                }


                // The catch-up pass over URLs saved by earlier runs happens before the token
                // check, so it runs even when the token has expired.
                DownloadAndSaveToComputer_Test("SMUGMUG", Smugmug_userID);


                if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Under loadHttpUrl Smugmug >  " + DateTime.Now);


                // A network error inside validateSmugmugNew propagates to the outer catch of this
                // method and ends the listing without any message.
                if (validateSmugmugNew(Smugmug_user_auth_Token, Smugmug_user_auth_Token_secret))
                {
                    // getSmugmugResponse returns "" on failure, so JObject.Parse throws and the
                    // outer catch silently ends the listing. A response without "Albums" simply
                    // records nothing.
                    JObject AlbumObj = JObject.Parse(getSmugmugResponse("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.albums.get"));
                    if (AlbumObj["Albums"] != null)
                    {

                        foreach (var c in AlbumObj["Albums"])
                        {
                            try
                            {

                            aCount++;

                                // Each album is fetched by both its id and its key. An album whose
                                // response lacks Album.Images throws in the loop below, and the
                                // album-level catch moves on to the next album.
                                JObject photoObj = JObject.Parse(getSmugmugResponse("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.images.get&AlbumID=" + c["id"] + "&AlbumKey=" + c["Key"]));

                                #region Insert Album Photos
                                foreach (var d in photoObj["Album"]["Images"])
                                {
                                    try
                                    {

                                        // One signed request per image, so a large account makes
                                        // as many detail calls as it has images.
                                        JObject photoSizeObj = JObject.Parse(getSmugmugResponse("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.images.getInfo&ImageID=" + d["id"] + "&ImageKey=" + d["Key"]));


                                        string selectedPhotoUrl = "";

                                        // Only images whose details include OriginalURL are
                                        // recorded. The others are skipped without a message.
                                        if (photoSizeObj["Image"]["OriginalURL"] != null)
                                        {
                                            selectedPhotoUrl = photoSizeObj["Image"]["OriginalURL"].ToString();

                                            // The image's file name becomes the title and the
                                            // album id the folder id. The date text goes through
                                            // Convert.ToDateTime in the current culture; if
                                            // parsing fails, only this image is skipped by the
                                            // per-image catch.
                                            int out_result = insertHttpUrlInDb(selectedPhotoUrl, photoSizeObj["Image"]["id"].ToString(), c["id"].ToString(), c["Title"].ToString(), photoSizeObj["Image"]["FileName"].ToString(), Convert.ToDateTime(photoSizeObj["Image"]["Date"].ToString()), "SMUGMUG");
                                            if (out_result == 1)
                                            {
                                                counter = counter + 1;

                                                this.Dispatcher.Invoke(new Action(() =>
                                                {
                                                }));

                                                // As on the Flickr side, each new row triggers a
                                                // pass over all stored URLs. Files already on disk
                                                // are skipped, so the new image is fetched right
                                                // away.
                                                DownloadAndSaveToComputer_Test("SMUGMUG", Smugmug_userID, aCount);
                                            }
                                        }



                                    }
                                    catch (Exception par_Exec)
                                    {
                                    }
                                }
                                #endregion
                            }
                            catch (Exception a_Exec)
                            {
                                // Album-level failures show a message only when the flag is on;
                                // the loop then continues with the next album.
                                if (StatsConst.showExceptionMessage)
                                    MessageBox.Show(a_Exec.ToString());
                            }
                        }
                    }
                }
                else
                {
                    this.Dispatcher.Invoke(new Action(() =>
                    {

                        // Shown on the UI thread through the Dispatcher, naming the account whose
                        // token was rejected.
                        MessageBox.Show(" <" + Smugmug_userName + ">  Token invalid/expired.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);

                    }));
                }

            }
            catch (Exception loadExec)
            {
            }
        }



        /// <summary>
        /// Checks the stored SmugMug token by calling checkAccessToken with an OAuth 1.0 HMAC-SHA1
        /// signed GET. It returns true unless the response body contains "fail". Network or signing
        /// errors are passed on to the caller.
        /// </summary>
        public bool validateSmugmugNew(string token, string secret)
        {
            try
            {
                #region Check Token Validation
                Console.WriteLine("calling validateSmugmugNew under loadSmugmugPhotoHttpUrls...");
                Organizer.OAuth.OAuthBase oAuth = new Organizer.OAuth.OAuthBase();

                string nonce = oAuth.GenerateNonce();
                string normalizedUrl;
                string normalizedRequestParameters;

                string timeStamp = oAuth.GenerateTimeStamp();
                Uri uri = new Uri("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.auth.checkAccessToken");
                oAuth.includeVersion = true;
                string consumerKey1 = StatsConst.Smugmug_CONSUMER_KEY;
                string consumerSecret1 = StatsConst.Smugmug_CONSUMER_SECRET;

                // The signature covers the URL with its method query parameter, the app consumer
                // key and secret, and the trimmed token and secret. The normalized URL and
                // parameters come back through the out arguments.
                string signature = oAuth.GenerateSignature(uri, consumerKey1, consumerSecret1,token.Trim(), secret.Trim(), "GET", timeStamp, nonce, Organizer.OAuth.OAuthBase.SignatureTypes.HMACSHA1, out normalizedUrl, out normalizedRequestParameters);
                Console.WriteLine(DateTime.Now.ToString() + " > validateSmugmugNew");
                // The signed request URL is the normalized URL, then the normalized parameters,
                // then the URL-encoded signature.
                string uriString = normalizedUrl + "?" + normalizedRequestParameters + "&oauth_signature=" + oAuth.UrlEncode(signature);

                Uri uri123 = new Uri(uriString);

                System.Net.HttpWebRequest webRequest = (System.Net.HttpWebRequest)System.Net.WebRequest.Create(uri123);
                System.Net.HttpWebResponse webResponse = (System.Net.HttpWebResponse)webRequest.GetResponse();
                System.IO.StreamReader strReader = new System.IO.StreamReader(webResponse.GetResponseStream());
                string resultStr = strReader.ReadToEnd();
                Console.WriteLine(resultStr);
                strReader.Close();

                // The whole body is searched as text, so "fail" anywhere in the response counts as
                // invalid.
                if (!resultStr.Contains("fail"))
                {
                    return true;
                }
                else
                {
                    return false;
                }


                #endregion
            }
            catch (Exception ex)
            {
                // Rethrows to loadSmugmugPhotoHttpUrls, whose outer catch ends the import quietly.
                throw ex;
            }
        }


        /// <summary>
        /// Signs and sends one GET to a SmugMug API URL and returns the response body. Any failure
        /// returns "", which makes the caller's JObject.Parse throw.
        /// </summary>
        private string getSmugmugResponse(string StrUri)
        {
            string requestUrl = "";
            try
            {

                Uri uri = new Uri(StrUri);
                Organizer.OAuth.OAuthBase oAuth = new Organizer.OAuth.OAuthBase();

                string nonce = oAuth.GenerateNonce();
                string normalizedUrl;
                string normalizedRequestParameters;

                string timeStamp = oAuth.GenerateTimeStamp();
                oAuth.includeVersion = true;

                // Uses the stored token and secret as they are, without trimming, with the app
                // consumer key and secret from StatsConst.
                string signature = oAuth.GenerateSignature(uri, StatsConst.Smugmug_CONSUMER_KEY, StatsConst.Smugmug_CONSUMER_SECRET, Smugmug_user_auth_Token, Smugmug_user_auth_Token_secret, "GET", timeStamp, nonce, Organizer.OAuth.OAuthBase.SignatureTypes.HMACSHA1, out normalizedUrl, out normalizedRequestParameters);
                string uriString = normalizedUrl + "?" + normalizedRequestParameters + "&oauth_signature=" + oAuth.UrlEncode(signature);

                Uri uri123 = new Uri(uriString);

                System.Net.HttpWebRequest webRequest = (System.Net.HttpWebRequest)System.Net.WebRequest.Create(uri123);
                System.Net.HttpWebResponse webResponse = (System.Net.HttpWebResponse)webRequest.GetResponse();
                System.IO.StreamReader strReader = new System.IO.StreamReader(webResponse.GetResponseStream());
                requestUrl = strReader.ReadToEnd();
                strReader.Close();

                return requestUrl;

            }
            catch (Exception res)
            {
                // requestUrl is still "" when the request or the read fails.
                return requestUrl;
            }
        }

        #endregion

        #region Common Functions
        /// <summary>
        /// Account controls leave SelectedFolderPath empty, so for them the click does nothing. A
        /// Process.Start failure, such as a folder that no longer exists, is swallowed.
        /// </summary>
        private void lbl_FolderName_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                // A folder source opens in the file manager, like the destination folder's name.
                if (SelectedFolderPath != "")
                    System.Diagnostics.Process.Start(SelectedFolderPath);
            }
            catch (Exception exec)
            {
            }
        }

    
    
        /// <summary>
        /// Runs the local-folder import on the worker thread. It disables removal, starts the
        /// refresh timer, scans the folder into LatLongDetails, runs the MainWindow refresh
        /// sequence, and then re-enables removal and fills the bar. An escaped exception skips the
        /// re-enabling.
        /// </summary>
        private void bgw_moveFilesInOrganizer_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {

                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveFolder.IsEnabled = false;
                }));

                // Starts the two-minute folder refresh timer alongside the scan.
                bgw_organizePhotoInDestination.RunWorkerAsync();

                mainFrm.disableDestinationRemove();

                // masterFolder_Loc is the destination base here, and SelectedFolderPath is the
                // folder that gets scanned.
                GetLatLongDateTimeAndInsertIntoDb(masterFolder_Loc, SelectedFolderPath);


                // Same order as OnElapsedTime, with the per-source count taken by folder path.
                mainFrm.OrganizePhotosInDestinationFolder();//Organize photos in destination folder
                mainFrm.GetAllPhotosCountOfDestinationFolder();
                GetPerFolderOrganizedPhotos(SelectedFolderPath);//output organized photos for folder
                mainFrm.LatLongUpdate();
                mainFrm.photosHome_getYearsAndMonths_InsertSeperate();//Insert year and months 
                mainFrm.InsertCity();//Insert City for Source Folder
                mainFrm.photosHome_getYearsAndMonths_1();//Get Years and months        
                mainFrm.photosHome_getCity_1();//Get City
                mainFrm.OpenDateView_SideMenu_1();
                mainFrm.OpenPlaceView_SideMenu_1();
                mainFrm.OpenCustom_SideMenu();

                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveFolder.IsEnabled = true;
                }));
                // Totals and the full bar come only after the refresh, so the bar shows 100 only
                // once the window has been updated.
                getTotalPhotosOrganized();
                setTickToGreen();
                mainFrm.enableDestinationRemove();
            }
            catch (Exception exec)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(exec.ToString());
            }
        }
        /// <summary>
        /// Shows how many LatLongDetails rows of this source are marked Organized=1. type "folder"
        /// matches sourceFolder_directory and "account" matches sourceAccount_id,
        /// case-insensitively. Any other type leaves the table empty, so the label shows "0 photos
        /// moved".
        /// </summary>
        public void GetPerFolderOrganizedPhotos(string source, string type)
        {
            try
            {
                DataTable dt_ = new DataTable();
                if (type.ToUpper() == "FOLDER")
                {

                    string Query = "select FileName from LatLongDetails where sourceFolder_directory='" + EscapeSql(source) + "' and Organized=1";
                    dt_ = pbmSqliteHelper.readerQuery(Query);
                }
                else if (type.ToUpper() == "ACCOUNT")
                {

                    string Query = "select FileName from LatLongDetails where sourceAccount_id='" + EscapeSql(source) + "' and Organized=1";
                    dt_ = pbmSqliteHelper.readerQuery(Query);
                }


                // The count goes to both the label and the name's tooltip, on the UI thread.
                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = dt_.Rows.Count.ToString() + " photos moved";
                    lbl_FolderName.ToolTip = dt_.Rows.Count.ToString() + " photos have been moved & organized in your destination folder.";
                }));
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Folder-only form of the method above: it counts by sourceFolder_directory.
        /// </summary>
        public void GetPerFolderOrganizedPhotos(string source)
        {
            try
            {
                DataTable dt_ = new DataTable();             

                    string Query = "select FileName from LatLongDetails where sourceFolder_directory='" + EscapeSql(source) + "' and Organized=1";
                    dt_ = pbmSqliteHelper.readerQuery(Query);
                


                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = dt_.Rows.Count.ToString() + " photos moved";
                    lbl_FolderName.ToolTip = dt_.Rows.Count.ToString() + " photos have been moved & organized in your destination folder.";
                }));
            }
            catch (Exception)
            {
            }
        }



        /// <summary>
        /// Counts every organized row in LatLongDetails, across all sources and not only this one,
        /// and reports that total for the current user through StatsConst. Failures are swallowed.
        /// </summary>
        public void getTotalPhotosOrganized()
        {
            try
            {
                DataTable dt_all = new DataTable();
                string query = "select FileName from LatLongDetails where Organized=1";
                dt_all = pbmSqliteHelper.readerQuery(query);

                StatsConst.updateOrganizedPhotoCountInMainDB_Account(StatsConst.Organizer_UserEmail, dt_all.Rows.Count);
                // Runs after the total is written, so it reads the updated value.
                StatsConst.getFlickrSmugmugOrganizerCount();
                
            }
            catch (Exception)
            {
            }
        }


        private void bgw_moveFilesInOrganizer_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }

        /// <summary>
        /// Scans a local folder and its subfolders and adds one LatLongDetails row per image file
        /// not yet catalogued, with the GPS position if present and a date. All inserts go through
        /// one transaction on a separate connection, committed after the loop.
        /// </summary>
        public void GetLatLongDateTimeAndInsertIntoDb(string baseFolderPath, string addedFolderPath)
        {
            try
            {
                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = "Initializing...";
                }));



                #region for Stats Update 



                int counterGetLat = 0;
                DataTable getData = new DataTable();
                // Rows already stored for this folder seed the running "photos found" count.
                string Query = "select FileName from LatLongDetails where sourceFolder_directory='" + EscapeSql(addedFolderPath) + "'";
                getData = pbmSqliteHelper.readerQuery(Query);

                if (getData.Rows.Count > 0)
                {

                    counterGetLat = getData.Rows.Count;
                    this.Dispatcher.Invoke(new Action(() =>
                    {
                        lblCheck.Content = counterGetLat.ToString() + " photos";
                    }));
                }
                #endregion

                // Lists every file in all subfolders at once. A missing or unreadable folder
                // throws here, the outer catch runs, and nothing is inserted.
                string[] file_paths = Directory.GetFiles(addedFolderPath, "*", SearchOption.AllDirectories);
                if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Under GetLatLongDateTimeAndInsertIntoDb file count >  " + file_paths.Length.ToString() + DateTime.Now);


                // A separate connection from StatsConst.conForInsert holds the transaction, while
                // the duplicate checks below still go through pbmSqliteHelper.
                using (SQLiteConnection myConnection = new SQLiteConnection(StatsConst.conForInsert))
                {

                    if (myConnection.State == ConnectionState.Closed)
                        myConnection.Open();


                    using (SQLiteCommand myCommand = new SQLiteCommand(myConnection))
                    {
                        using (SQLiteTransaction myTransaction = myConnection.BeginTransaction())
                        {
                            foreach (string baseFolderFile in file_paths)
                            {
                                try
                                {
                                    string ext = Path.GetExtension(baseFolderFile);

                                    // Only these image extensions are catalogued, compared
                                    // case-insensitively. Videos and other files in the folder are
                                    // skipped.
                                    if (ext.ToUpper() == ".JPG" || ext.ToUpper() == ".JPEG" || ext.ToUpper() == ".PNG" || ext.ToUpper() == ".GIF" || ext.ToUpper() == ".BMP" || ext.ToUpper() == ".TIFF" || ext.ToUpper() == ".TIF")
                                    {

                                        string lat = "";
                                        string lon = "";



                                        // Null when GPS data is missing, in which case lat and lon
                                        // stay "" and the row is still inserted.
                                        double[] LatLon = GetLatLongFromImage(baseFolderFile);//send filename (fullpath name) to get lat long
                                        if (LatLon != null)
                                        {
                                            lat = LatLon[0].ToString();
                                            lon = LatLon[1].ToString();
                                        }
                                        Uri LocalpathImage = new Uri(baseFolderFile);
                                        var info = new ExifMetaInfo(LocalpathImage);
                                        string LocalImgDate = info.DateImageTaken.ToString();


                                        string fileName = Path.GetFileName(baseFolderFile);//get only filename from complete path
                                        string destinationFilePath = Path.Combine(baseFolderPath, fileName);//get complete path for file

                                       // A file counts as known when any row, from any source, has
                                       // the same full path in oldFileName.
                                       string query = "select oldFileName from LatLongDetails where oldFileName='" + EscapeSql(baseFolderFile) + "'";

                                        object scFileExist = pbmSqliteHelper.scalarQuery(query);
                                        if (scFileExist == null)
                                        {

                                            string dest_folder = "";
                                            // The destination is recorded only when one is set;
                                            // otherwise the column gets "".
                                            if (StatsConst.UserSelectedDestinationFolder_path != "")
                                            {
                                                dest_folder = StatsConst.UserSelectedDestinationFolder_path;
                                            }

                                            // With EXIF date text, the date is parsed in the
                                            // current culture and stored as yyyy-MM-dd, for
                                            // example 2015-06-01.
                                            if (LocalImgDate != "")
                                            {
                                                myCommand.CommandText = "INSERT INTO LatLongDetails (FileName,oldFileName, Lat,Lon,Img_Date,sourceFolder_directory,DestinationFolder) VALUES ('" + EscapeSql(baseFolderFile) + "','" + EscapeSql(baseFolderFile) + "','" + EscapeSql(lat) + "','" + EscapeSql(lon) + "','" + Convert.ToDateTime(LocalImgDate).ToString("yyyy-MM-dd") + "','" + EscapeSql(addedFolderPath) + "','" + EscapeSql(dest_folder) + "')";
                                                int out_insert = myCommand.ExecuteNonQuery();


                                                if (out_insert == 1)
                                                {
                                                    counterGetLat++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = counterGetLat.ToString() + " photos found";
                                                    }));
                                                }
                                            }
                                            else
                                            {
                                                // Without EXIF date text, the file's creation time
                                                // is stored instead, in the same yyyy-MM-dd form.
                                                FileInfo dInfo = new FileInfo(baseFolderFile);
                                                DateTime dCreated = dInfo.CreationTime;

                                                myCommand.CommandText = "INSERT INTO LatLongDetails (FileName,oldFileName, Lat,Lon,Img_Date,sourceFolder_directory,DestinationFolder) VALUES ('" + EscapeSql(baseFolderFile) + "','" + EscapeSql(baseFolderFile) + "','" + EscapeSql(lat) + "','" + EscapeSql(lon) + "','" + Convert.ToDateTime(dCreated).ToString("yyyy-MM-dd") + "','" + EscapeSql(addedFolderPath) + "','" + EscapeSql(dest_folder) + "')";
                                                int out_insert = myCommand.ExecuteNonQuery();


                                                if (out_insert == 1)
                                                {
                                                    counterGetLat++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = counterGetLat.ToString() + " photos found";
                                                    }));
                                                }
                                            }
                                        }
                                    }
                                }
                                catch (Exception file_Exec)
                                {
                                    // A failure on one file only skips that file; the loop goes on
                                    // and the transaction still commits.
                                    if (StatsConst.showExceptionMessage)
                                        MessageBox.Show(file_Exec.ToString());
                                }
                            }
                            // The single commit makes the whole scan's rows visible at once. If
                            // something escapes before this line, disposing the uncommitted
                            // transaction discards this scan's inserts.
                            myTransaction.Commit();
                        }
                    }
                }

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }
        /// <summary>
        /// Adds the catalogue row for one downloaded account file. It writes sourceFolderFullPath
        /// and sourceAccount_id, which is why account counts are taken by sourceAccount_id. A file
        /// already present in oldFileName is skipped, and any error is swallowed.
        /// </summary>
        private void insertLatLongDateIntoDB_Account(string fileName, string lat, string lon, string ImgDate, string sourceFolderFullPath, string sourceAct_id)
        {
            string Query = "";
            string dest_folder = "";
            try
            {
                // The duplicate check uses the full path only and ignores the account id.
                string checkQuery = "select oldFileName from LatLongDetails where oldFileName='" + EscapeSql(fileName) + "'";
                object output = pbmSqliteHelper.scalarQuery(checkQuery);

                if (output == null)
                {
                    if (StatsConst.UserSelectedDestinationFolder_path != "")
                    {
                        dest_folder = StatsConst.UserSelectedDestinationFolder_path;
                    }


                    // An EXIF date is stored as yyyy-MM-dd. Without one, the file's creation time
                    // is used, as in the folder scan.
                    if (ImgDate != "")
                    {
                        Query = "INSERT INTO LatLongDetails (FileName,oldFileName, Lat,Lon,Img_Date,sourceFolderFullPath,sourceAccount_id,DestinationFolder) VALUES ('" + EscapeSql(fileName) + "','" + EscapeSql(fileName) + "','" + EscapeSql(lat) + "','" + EscapeSql(lon) + "','" + Convert.ToDateTime(ImgDate).ToString("yyyy-MM-dd") + "','" + EscapeSql(sourceFolderFullPath) + "','" + EscapeSql(sourceAct_id) + "','" + EscapeSql(dest_folder) + "')";
                        int outResult = pbmSqliteHelper.insertDeleteUpdateQuery(Query);
                    }
                    else
                    {
                        FileInfo dInfo = new FileInfo(fileName);

                        DateTime dCreated = dInfo.CreationTime;

                        Query = "INSERT INTO LatLongDetails (FileName,oldFileName, Lat,Lon,Img_Date,sourceFolderFullPath,sourceAccount_id,DestinationFolder) VALUES ('" + EscapeSql(fileName) + "','" + EscapeSql(fileName) + "','" + EscapeSql(lat) + "','" + EscapeSql(lon) + "','" + Convert.ToDateTime(dCreated).ToString("yyyy-MM-dd") + "','" + EscapeSql(sourceFolderFullPath) + "','" + EscapeSql(sourceAct_id) + "','" + EscapeSql(dest_folder) + "')";
                        int outResult = pbmSqliteHelper.insertDeleteUpdateQuery(Query);
                    }
                }
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Reverse-geocodes each distinct latitude in LatLongDetails and writes the address, city,
        /// state and country onto every row with that latitude. Each latitude costs one lookup
        /// request, and a failing row is skipped.
        /// </summary>
        public void GetDistinctLattitudeAddressInsert()
        {

            //Till now City, Country added
            DataTable dt = new DataTable();
            string temp_Address = ""; string temp_City = ""; string temp_State = ""; string temp_Country = "";
            try
            {
                // Distinct latitudes only, so two photos with the same latitude share one lookup
                // even if their longitudes differ.
                string Query = "SELECT distinct((Lat))  FROM LatLongDetails";
                dt = pbmSqliteHelper.readerQuery(Query);

                if (dt.Rows.Count > 0)
                {
                    for (int i = 0; i <= dt.Rows.Count - 1; i++)
                    {
                        try
                        {
                            temp_City = ""; temp_State = ""; temp_Country = "";
                            // Takes the first Lon found for this latitude. A null result makes the
                            // next line throw, and the catch skips this latitude.
                            string getLon = "select Lon from LatLongDetails where Lat ='" + EscapeSql(dt.Rows[i]["Lat"].ToString()) + "'";
                            object getOutput = pbmSqliteHelper.scalarQuery(getLon);

                            // getAddress takes longitude first and latitude second, matching this
                            // call's argument order.
                            temp_Address = getAddress(getOutput.ToString(), dt.Rows[i]["Lat"].ToString());


                            // Three or more comma parts fill all three columns. For example,
                            // "Pune,Maharashtra,India" sets City "Pune", State "Maharashtra" and
                            // Country "India".
                            if (temp_Address.Split(',').Length > 2)
                            {
                                temp_City = temp_Address.Split(',')[0];
                                temp_State = temp_Address.Split(',')[1];
                                temp_Country = temp_Address.Split(',')[2];

                                string updateLatLon = "update LatLongDetails set Address ='" + EscapeSql(temp_Address) + "', City='" + EscapeSql(temp_City) + "', State='" + EscapeSql(temp_State) + "', Country='" + EscapeSql(temp_Country) + "' where Lat= '" + EscapeSql(dt.Rows[i]["Lat"].ToString()) + "'";

                                int getimageDetInsert = pbmSqliteHelper.insertDeleteUpdateQuery(updateLatLon);

                            }
                            else if (temp_Address.Split(',').Length > 1)
                            {
                                temp_City = temp_Address.Split(',')[0];
                                temp_State = temp_Address.Split(',')[1];

                                // With two parts, temp_Country stays empty, because the temp
                                // values are reset at the start of each row of the loop.
                                string updateLatLon = "update LatLongDetails set Address ='" + EscapeSql(temp_Address) + "', City='" + EscapeSql(temp_City) + "', State='" + EscapeSql(temp_State) + "', Country='" + EscapeSql(temp_Country) + "' where Lat= '" + EscapeSql(dt.Rows[i]["Lat"].ToString()) + "'";

                                int getimageDetInsert = pbmSqliteHelper.insertDeleteUpdateQuery(updateLatLon);
                            }
                            else if (temp_Address.Split(',').Length == 1)
                            {
                                // An empty address also lands here, because "".Split(',') gives
                                // one empty part, so the row's address fields are set to "".
                                temp_City = temp_Address.Split(',')[0];

                                string updateLatLon = "update LatLongDetails set Address ='" + EscapeSql(temp_Address) + "', City='" + EscapeSql(temp_City) + "', State='" + EscapeSql(temp_State) + "', Country='" + EscapeSql(temp_Country) + "' where Lat= '" + EscapeSql(dt.Rows[i]["Lat"].ToString()) + "'";

                                int getimageDetInsert = pbmSqliteHelper.insertDeleteUpdateQuery(updateLatLon);
                            }
                        }
                        catch (Exception execAddress)
                        {
                            if (StatsConst.showExceptionMessage)
                                MessageBox.Show(execAddress.ToString());
                        }
                    }
                }
            }
            catch (Exception execGetLat)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(execGetLat.ToString());

            }
        }
        /// <summary>
        /// Asks the geocoding service for the address at lat/lon and builds "level2,level1,country"
        /// from the address components. It returns what it has built so far on a missing node or
        /// any failure, and "" for ZERO_RESULTS or an unreachable service.
        /// </summary>
        public string getAddress(string lon, string lat)
        {
            StringBuilder str = new StringBuilder();
            try
            {
                XmlDocument doc = new XmlDocument();
                doc.XmlResolver = null;
                // Commas become dots, so a value written as "18,52" under a comma-decimal culture
                // is sent as "18.52". Latitude goes first in the query even though it is the
                // second parameter.
                doc.Load("https://maps.googleapis.com/maps/api/geocode/xml?key=YOUR_GOOGLE_API_KEY&latlng=" + lat.Replace(',', '.') + "," + lon.Replace(',', '.') + "&sensor=false");
                // If the response has no status node, element is null, the next line throws, and
                // the catch returns "".
                XmlNode element = doc.SelectSingleNode("//GeocodeResponse/status");
                if (element.InnerText == "ZERO_RESULTS")
                {
                }
                else
                {
                    element = doc.SelectSingleNode("//GeocodeResponse/result/formatted_address");

                    string longname = "";
                    string shortname = "";
                    string typename = "";

                    bool addCountry = false;


                    // Components of every result are walked in document order, so the first
                    // country met, in whichever result it appears, ends the string.
                    XmlNodeList nodeList = doc.SelectNodes("//GeocodeResponse/result/address_component");
                    foreach (XmlNode node in nodeList)
                    {
                        try
                        {
                            longname = node["long_name"].InnerText;
                            shortname = node["short_name"].InnerText;
                            // node["type"] is the first type child only, so a component is
                            // classified by its first listed type.
                            typename = node["type"].InnerText;

                            addCountry = true;

                            // Only second- and first-level administrative areas are kept, each
                            // followed by a comma. For example, level2 "Pune" and then level1
                            // "Maharashtra" give "Pune,Maharashtra,".
                            switch (typename)
                            {
                                case "administrative_area_level_2":
                                    str.Append(longname).Append(",");
                                    break;
                                case "administrative_area_level_1":
                                    str.Append(longname).Append(",");
                                    break;
                                case "country":
                                    str.Append(longname);
                                    // The first country completes the string, for example
                                    // "Pune,Maharashtra,India", and stops the walk.
                                    return str.ToString();
                                default:
                                    addCountry = false;
                                    break;
                            }
                            if (addCountry)
                            {
                            }
                        }
                        catch (Exception)
                        {
                            // A component missing long_name, short_name or type throws, and the
                            // partial string is returned.
                            return str.ToString();
                        }
                    }
                }
                // With no country component, the string keeps its trailing comma.
                // "Pune,Maharashtra," splits into three parts, the last one empty.
                return str.ToString();
            }
            catch (Exception)
            {
                return str.ToString();
            }
        }
        /// <summary>
        /// Reads the GPS position from an image's EXIF data as signed decimal degrees, latitude
        /// first. It returns null when any of the four tags is missing or the file cannot be read.
        /// </summary>
        public double[] GetLatLongFromImage(string imagePath)
        {
            try
            {
                double[] GPSLongitude, GPSLatitude;

                var latLongExifReader = new ExifReader(imagePath);

                string GPSLatitudeRef;
                string GPSLongitudeRef;

                //Getting the values from below method calls.
                if (latLongExifReader.GetTagValue(ExifTags.GPSLatitude, out GPSLatitude) &&
                    latLongExifReader.GetTagValue(ExifTags.GPSLongitude, out GPSLongitude) &&
                    latLongExifReader.GetTagValue(ExifTags.GPSLatitudeRef, out GPSLatitudeRef) &&
                    latLongExifReader.GetTagValue(ExifTags.GPSLongitudeRef, out GPSLongitudeRef))
                {
                    // Each EXIF coordinate is a degrees, minutes, seconds triple, read at indexes
                    // 0, 1 and 2.
                    double resultLatitude = ConvertDegreeAngleToDouble(GPSLatitude[0],
                        GPSLatitude[1],
                        GPSLatitude[2],
                        GPSLatitudeRef);

                    double resultLongitude = ConvertDegreeAngleToDouble(GPSLongitude[0],
                        GPSLongitude[1],
                        GPSLongitude[2],
                        GPSLongitudeRef);
                    latLongExifReader.Dispose();
                    return new double[] { resultLatitude, resultLongitude };
                }
                latLongExifReader.Dispose();

                return null;
            }
            catch (Exception exec)
            {
                // Any read error, such as a file ExifReader cannot parse, returns null, which
                // callers treat as "no location".
                return null;
            }
        }
        /// <summary>
        /// Converts degrees, minutes and seconds to decimal degrees and negates the result for "S"
        /// or "W". The match is exact and case-sensitive, so "s" would stay positive.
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
        public double ConvertDegreeAngleToDouble(double degrees, double minutes, double seconds)
        {
            // For example, 40° 26' 46" gives 40 + 26/60 + 46/3600 = 40.4461.
            return degrees + (minutes / 60) + (seconds / 3600);
        }

        /// <summary>
        /// MD5 of a file's whole content, read fully into memory first. It returns "" when the file
        /// cannot be read.
        /// </summary>
        public static string calculateChecksum(string filePath)
        {
            try
            {
                byte[] image = null;
                image = System.IO.File.ReadAllBytes(filePath);
                return calculateMD5Hash(image);
            }
            catch (Exception exec)
            {
                return "";
            }
        }

        /// <summary>
        /// Calculate MD5 hash of supplied byte array
        /// </summary>
        public static string calculateMD5Hash(byte[] image)
        {
            try
            {
                MD5 md5 = System.Security.Cryptography.MD5.Create();
                byte[] hash = md5.ComputeHash(image);
                StringBuilder sb = new StringBuilder();
                // Each hash byte becomes two lowercase hex digits, giving a 32-character string.
                // Any failure returns "".
                for (int i = 0; i < hash.Length; i++)
                    sb.Append(hash[i].ToString("x2"));

                return sb.ToString();
            }
            catch (Exception exec) { return ""; }
        }

        private static string EscapeSql(string value)
        {
            // Doubles single quotes so a value can sit inside a '...' SQL literal; for example,
            // O'Neil becomes O''Neil. Null becomes "".
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Removes this source from the FolderAccountDetails table after a Yes/No prompt. An empty
        /// getIdToDeleteAccount means a folder source; any other value means an account. Only that
        /// one table row is deleted here; pbmHttpUrl and LatLongDetails rows and downloaded files
        /// stay as they are.
        /// </summary>
        private void img_RemoveFolder_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {             
                if (!bgw_putIntoLogEntries.IsBusy)
                    bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Remove folder clicked  " + DateTime.Now);


                string fd = SelectedFolderName;
                string fp = SelectedFolderPath;
                // For accounts, the label text is the account name, and it is part of the delete
                // condition below.
                string ac = lbl_FolderName.Content.ToString();
                string ac_Id = getIdToDeleteAccount;
                

                if (ac_Id == "")
                {
                    MessageBoxResult messageBoxResult = MessageBox.Show("Do you want to remove <" + SelectedFolderName.ToUpper() + "> folder", "Remove Source Folder?", System.Windows.MessageBoxButton.YesNo, MessageBoxImage.Question);


                    if (messageBoxResult == MessageBoxResult.Yes)
                    {
                        // Undoes the label's underscore doubling, so "my__photos" matches the
                        // stored "my_photos".
                        if (fd.Contains("__"))
                        {
                            fd = fd.Replace("__", "_");
                        }

                        // Matches on both name and path, so two added folders with the same name
                        // but different paths are removed one at a time.
                        string Query = "Delete from FolderAccountDetails where folderOrUser_name ='" + EscapeSql(fd) + "' and added_folderPath='" + EscapeSql(fp) + "'";
                        int outResult = pbmSqliteHelper.insertDeleteUpdateQuery(Query);
                        // The window is refreshed only when exactly one row was deleted. With zero
                        // or several matches, the list is left as shown.
                        if (outResult == 1)
                        {
                            mainFrm.GetAddedFoldersAndAccounts();
                            mainFrm.getAndShowTotalCount();
                            mainFrm.photosHome_getYearsAndMonths_1();
                            mainFrm.photosHome_getCity_1();
                            mainFrm.photosHome_getCustomFolders();
                        }

                        if (!bgw_putIntoLogEntries.IsBusy)
                            bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Folder removed >  " + DateTime.Now);
                    }
                    else
                        return;
                }
                else
                {
                    MessageBoxResult messageBoxResult = MessageBox.Show("Do you want to remove <" + ac.ToUpper() + "> account", "Remove Source Account?", System.Windows.MessageBoxButton.YesNo, MessageBoxImage.Question);


                    if (messageBoxResult == MessageBoxResult.Yes)
                    {
                        // Matches on the displayed account name and this control's account id.
                        string Query = "Delete from FolderAccountDetails where folderOrUser_name ='" + EscapeSql(ac) + "' and user_id='" + EscapeSql(ac_Id) + "'";
                        int outResult = pbmSqliteHelper.insertDeleteUpdateQuery(Query);
                        if (outResult == 1)
                        {
                            mainFrm.GetAddedFoldersAndAccounts();
                            mainFrm.getAndShowTotalCount();
                            mainFrm.photosHome_getYearsAndMonths_1();
                            mainFrm.photosHome_getCity_1();
                            mainFrm.photosHome_getCustomFolders();

                            // Reports the removal using the account name and id held in StatsConst
                            // for that service, not this control's fields.
                            if (mixAccount_type.ToUpper() == "FLICKR")
                            {
                                 StatsConst.updateAccountInfoInMainDB_OnRemove(StatsConst.Organizer_UserEmail, StatsConst.Flickr_User_Name, StatsConst.Flickr_User_ID, "flickr");
                                 
                            }
                            else if (mixAccount_type.ToUpper() == "SMUGMUG")
                            {
                                 StatsConst.updateAccountInfoInMainDB_OnRemove(StatsConst.Organizer_UserEmail, StatsConst.Smugmug_User_Name, StatsConst.Smugmug_User_ID, "smugmug");    
                            }

                            if (!bgw_putIntoLogEntries.IsBusy)
                                bgw_putIntoLogEntries.RunWorkerAsync(" Email > " + StatsConst.Organizer_UserEmail + " Account removed >  " + DateTime.Now);

                        }
                    }
                    else
                        return;
                }

           
            }
            catch (Exception exec)
            {

                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(exec.ToString());
            }
        }

        #endregion





        /// <summary>
        /// Switches the bar from its spinning state to a full 100 on the UI thread, to show the
        /// import has finished. Errors are swallowed.
        /// </summary>
        public void setTickToGreen()
        {
            try
            {
                this.Dispatcher.Invoke(new Action(() =>
                {
                    progressBarP.IsIndeterminate = false;
                    progressBarP.Value =  100;
                }));
            }
            catch (Exception toTick)
            {

            }
        }

    }
}
