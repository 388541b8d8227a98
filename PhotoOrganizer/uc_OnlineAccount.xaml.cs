/*
 * Represents one linked Flickr or SmugMug account in the main window. It lists the account's album
 * photos from the service and records each photo URL in pbmHttpUrl. It downloads the files into a
 * per-service, per-user folder under the master folder, then records each file's EXIF date and GPS
 * position in LatLongDetails so the main window can group photos by date and place. A constructor
 * stores the account details and immediately starts the matching BackgroundWorker, whose DoWork
 * runs the listing, download and organizing passes in order and reports progress to lblCheck
 * through the Dispatcher. Each pbmHttpUrl row is first inserted, then gets downloaded=1, then
 * organized=1, and the status lines count rows with both flags against all rows of the account.
 * Removing the account deletes its account record and its LatLongDetails rows and asks the main
 * window to reload its panels.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Device.Location;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.Xml;
using Organizer.OAuth;
using ExifLib;
using System.ComponentModel;
using System.Windows.Threading;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for uc_OnlineAccount.xaml
    /// </summary>
    public partial class uc_OnlineAccount : UserControl
    {
        /// <summary>
        /// The two loadHttpUrl workers run a whole account sync off the UI thread, and
        /// bgw_updatePhotosFolder reloads the main window panels. Handlers are attached only in the
        /// account constructors, so an instance built with the parameterless or MainWindow-only
        /// constructor never starts a sync.
        /// </summary>
        BackgroundWorker bgw_loadHttpUrl_Flickr = new BackgroundWorker();
        BackgroundWorker bgw_loadHttpUrl_Smugmug = new BackgroundWorker();
        BackgroundWorker bgw_Download = new BackgroundWorker();
        BackgroundWorker bgw_updatePhotosFolder = new BackgroundWorker();

        /// <summary>
        /// Main window whose total count, year/month, city and custom-folder panels are reloaded
        /// after photos are organized or the account is removed.
        /// </summary>
        MainWindow mainFrm;
        /// <summary>
        /// FlickrNet client used for photoset listing; it carries the API key, shared secret and
        /// the user's auth token set in the constructor.
        /// </summary>
        FlickrNet.Flickr FlickrParam_Loc;
        
        /// <summary>
        /// Flickr identity. flickrUser_actID names the download folder, is stored as
        /// sourceActUserId on every row, and is the first part of the checksum key built in
        /// insertHttpUrlInDb.
        /// </summary>
        string flickrUser_actName="";
        string flickrUser_actID="";
        string flickrUser_token = "";
        string flickrUser_actType="";

        /// <summary>
        /// SmugMug identity. The token and token secret sign every OAuth request in
        /// getSmugmugResponse, and Smugmug_userID plays the same folder, row and key role as
        /// flickrUser_actID.
        /// </summary>
        string Smugmug_userName = "";
        string Smugmug_user_act_type = "";
        string Smugmug_userID = "";
        string Smugmug_user_auth_Token = "";
        string Smugmug_user_auth_Token_secret = "";

        /// <summary>
        /// Account type as given to the constructor. The remove handler compares it, ignoring case,
        /// to decide which set of identity fields to delete.
        /// </summary>
        string mixAccount_type = "";
        /// <summary>
        /// Root of all downloads. Paths are built by plain concatenation, e.g. "D:\Org\" +
        /// "Flickr\\" + "123" gives "D:\Org\Flickr\123", so the root must end with a separator.
        /// </summary>
        string masterFolder_Loc = "";
        /// <summary>
        /// Albums whose cleaned title equals this text, ignoring case, are never recorded by
        /// insertHttpUrlInDb, so their photos are neither downloaded nor organized.
        /// </summary>
        public string dedeupeIgnoreThisAlbumName = "DravoTia DUPLICATES";

        /// <summary>
        /// Builds only the XAML tree. No fields are set and no worker handlers are attached.
        /// </summary>
        public uc_OnlineAccount()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Sets the main window and the master folder only. With no account data and no worker
        /// handlers, this instance does no syncing.
        /// </summary>
        public uc_OnlineAccount(MainWindow mainLoc)
        {
            InitializeComponent();
            mainFrm = mainLoc;
            masterFolder_Loc = StatsConst.Organizer_MasterFolder;
            

        }

        /// <summary>
        /// Flickr account built around an existing FlickrNet client. It attaches all four worker
        /// handler pairs, stores the identity fields, and puts key, secret and token on the client.
        /// It then starts the worker for the account type, compared case-insensitively; any other
        /// type only shows the name. Exceptions, such as a null Flickr_Param when ApiKey is set,
        /// are shown only when StatsConst.showExceptionMessage is on.
        /// </summary>
        public uc_OnlineAccount(string account_Name, string account_id, string account_Type, MainWindow mainLoc, string user_Token, FlickrNet.Flickr Flickr_Param)
        {
            InitializeComponent();
            try
            {
                bgw_loadHttpUrl_Flickr.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Flickr_DoWork);
                bgw_loadHttpUrl_Flickr.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Flickr_RunWorkerCompleted);

                bgw_loadHttpUrl_Smugmug.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Smugmug_DoWork);
                bgw_loadHttpUrl_Smugmug.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Smugmug_RunWorkerCompleted);

                bgw_Download.DoWork += new DoWorkEventHandler(bgw_Download_DoWork);
                bgw_Download.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_Download_RunWorkerCompleted);

                bgw_updatePhotosFolder.DoWork += new DoWorkEventHandler(bgw_updatePhotosFolder_DoWork);
                bgw_updatePhotosFolder.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_updatePhotosFolder_RunWorkerCompleted);

                mainFrm = mainLoc;
                masterFolder_Loc = StatsConst.Organizer_MasterFolder;
                FlickrParam_Loc = new FlickrNet.Flickr();
                FlickrParam_Loc = Flickr_Param;
                flickrUser_actName = account_Name;
                flickrUser_actID = account_id;
                flickrUser_actType = account_Type;
                flickrUser_token = user_Token;
                mixAccount_type = account_Type;
                FlickrParam_Loc.ApiKey = StatsConst.flickr_ApiKey;
                FlickrParam_Loc.ApiSecret = StatsConst.flickr_SharedSecret;
                FlickrParam_Loc.AuthToken = flickrUser_token;

                lbl_AccountName.Content = account_Name;
                // RunWorkerAsync returns at once and DoWork runs on a pool thread, so the
                // constructor finishes before any network or disk work begins.
                if (account_Type.ToUpper() == "FLICKR")
                {
                    img_AccountIcon.Source = new BitmapImage(new Uri("/Images/logoFlicker.png", UriKind.Relative));
                    bgw_loadHttpUrl_Flickr.RunWorkerAsync();                    
                }
                else if (account_Type.ToUpper() == "SMUGMUG")
                {
                    img_AccountIcon.Source = new BitmapImage(new Uri("/Images/smugmug_icon.png", UriKind.Relative));

                    bgw_loadHttpUrl_Smugmug.RunWorkerAsync();
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Constructor that takes both a Flickr access token and a SmugMug token pair. It stores
        /// only the set that matches account_Type, so for a SmugMug account the Flickr fields and
        /// client stay unset, and the reverse. It builds its own FlickrNet client and does not
        /// attach the bgw_Download handlers.
        /// </summary>
        public uc_OnlineAccount(string account_Name, string account_id, string account_Type, MainWindow mainLoc, string flickr_accessToken,string smg_authToken,string smg_authToken_secret)
        {
            InitializeComponent();
            try
            {
                bgw_loadHttpUrl_Flickr.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Flickr_DoWork);
                bgw_loadHttpUrl_Flickr.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Flickr_RunWorkerCompleted);

                bgw_loadHttpUrl_Smugmug.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Smugmug_DoWork);
                bgw_loadHttpUrl_Smugmug.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Smugmug_RunWorkerCompleted);

                bgw_updatePhotosFolder.DoWork += new DoWorkEventHandler(bgw_updatePhotosFolder_DoWork);
                bgw_updatePhotosFolder.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_updatePhotosFolder_RunWorkerCompleted);
             
                masterFolder_Loc = StatsConst.Organizer_MasterFolder;
                mainFrm = mainLoc;
                lbl_AccountName.Content = account_Name;
                if (account_Type.ToUpper() == "FLICKR")
                {
                    mixAccount_type = account_Type;
                    flickrUser_actName = account_Name;
                    flickrUser_actID = account_id;
                    flickrUser_actType = account_Type;
                    flickrUser_token = flickr_accessToken;

                    FlickrParam_Loc = new FlickrNet.Flickr();
                    FlickrParam_Loc.ApiKey = StatsConst.flickr_ApiKey;
                    FlickrParam_Loc.ApiSecret = StatsConst.flickr_SharedSecret;
                    FlickrParam_Loc.AuthToken = flickrUser_token;
                    img_AccountIcon.Source = new BitmapImage(new Uri("/Images/logoFlicker.png", UriKind.Relative));
                    bgw_loadHttpUrl_Flickr.RunWorkerAsync();
                }
                else if (account_Type.ToUpper() == "SMUGMUG")
                {
                    mixAccount_type = account_Type;
                    Smugmug_userID = account_id;
                    Smugmug_userName = account_Name;
                    Smugmug_user_act_type = account_Type;
                    Smugmug_user_auth_Token = smg_authToken;
                    Smugmug_user_auth_Token_secret = smg_authToken_secret;
                    img_AccountIcon.Source = new BitmapImage(new Uri("/Images/smugmug_icon.png", UriKind.Relative));

                    bgw_loadHttpUrl_Smugmug.RunWorkerAsync();
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }

        }

        /// <summary>
        /// Stores the SmugMug identity and token pair regardless of account_Type and sets no Flickr
        /// fields or Flickr client. mixAccount_type still follows account_Type for the remove
        /// handler.
        /// </summary>
        public uc_OnlineAccount(string account_Name, string account_id, string account_Type, MainWindow mainLoc, string SmgAuth_Token, string SmgAuth_token_secret)
        {
            InitializeComponent();
            try
            {
                bgw_loadHttpUrl_Flickr.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Flickr_DoWork);
                bgw_loadHttpUrl_Flickr.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Flickr_RunWorkerCompleted);

                bgw_loadHttpUrl_Smugmug.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Smugmug_DoWork);
                bgw_loadHttpUrl_Smugmug.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Smugmug_RunWorkerCompleted);

                bgw_updatePhotosFolder.DoWork += new DoWorkEventHandler(bgw_updatePhotosFolder_DoWork);
                bgw_updatePhotosFolder.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_updatePhotosFolder_RunWorkerCompleted);
              

                mainFrm = mainLoc;
                masterFolder_Loc = StatsConst.Organizer_MasterFolder;
                Smugmug_userID = account_id;
                Smugmug_userName = account_Name;
                Smugmug_user_act_type = account_Type;
                Smugmug_user_auth_Token=SmgAuth_Token;
                Smugmug_user_auth_Token_secret = SmgAuth_token_secret;

                mixAccount_type = account_Type;

                lbl_AccountName.Content = account_Name;
                if (account_Type.ToUpper() == "FLICKR")
                {
                    img_AccountIcon.Source = new BitmapImage(new Uri("/Images/logoFlicker.png", UriKind.Relative));
                    bgw_loadHttpUrl_Flickr.RunWorkerAsync();
                }
                else if (account_Type.ToUpper() == "SMUGMUG")
                {
                    img_AccountIcon.Source = new BitmapImage(new Uri("/Images/smugmug_icon.png", UriKind.Relative));

                    bgw_loadHttpUrl_Smugmug.RunWorkerAsync();
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }

        }

        /// <summary>
        /// Doubles each single quote so the value stays inside a quoted SQL literal, e.g. O'Brien
        /// becomes O''Brien. A null value becomes an empty string, so the query matches an empty
        /// column value rather than failing.
        /// </summary>
        private static string sqlValue(string value)
        {
            if (value == null)
                return "";
            return value.Replace("'", "''");
        }

        #region Flickr

        /// <summary>
        /// Runs a full Flickr sync in order. First it lists albums and downloads new photos as they
        /// are found. Next it downloads any rows still marked downloaded=0. Then it organizes every
        /// file in the account folder that is not yet in LatLongDetails, and finally it shows
        /// organized against total. The remove button is disabled while this runs.
        /// </summary>
        private void bgw_loadHttpUrl_Flickr_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                // DoWork runs on a worker thread, and WPF controls may only be touched from their
                // own thread. Dispatcher.Invoke runs the action on the UI thread and blocks until
                // it has finished.
                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveOnlineAccount.IsEnabled = false;
                }));

                loadFlickrPhotoHttpUrls();
                DownloadAndSaveToComputer("FLICKR", flickrUser_actID);

                // Same folder path the download methods build, so this organize pass sees
                // everything downloaded above, including files in subfolders.
                string photoDestination = masterFolder_Loc + "Flickr\\" + flickrUser_actID;
                GetLatLongDateTimeAndInsertIntoDb(photoDestination, photoDestination, flickrUser_actID);

                // Two counts for the final status: every URL of the account, and those with both
                // flags set, e.g. "180 / 200 photos organized".
                DataTable tb_ = new DataTable();
                string query = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(flickrUser_actID) + "'";
                tb_ = pbmSqliteHelper.readerQuery(query);


                DataTable tb_url_down = new DataTable();
                string query1 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(flickrUser_actID) + "' and downloaded=1 and organized=1";
                tb_url_down = pbmSqliteHelper.readerQuery(query1);

                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = tb_url_down.Rows.Count.ToString() + " / " + tb_.Rows.Count.ToString() + " photos organized";
                }));


                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveOnlineAccount.IsEnabled = true;
                }));

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }

        }

        private void bgw_loadHttpUrl_Flickr_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }




        /// <summary>
        /// Lists the Flickr account's photos and records new ones. It first shows how many URLs are
        /// already stored and runs a catch-up download pass over them. It then walks every photoset
        /// page by page, inserts unseen photo URLs, and after each new row runs another
        /// download-and-organize pass.
        /// </summary>
        private void loadFlickrPhotoHttpUrls()
        {
            try
            {
                int count = 0;
                int albumCount = 0;

                Queue<string> urlToDownload = new Queue<string>();

                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = "Initializing...";
                }));

                #region Download previously added photos
                DataTable tb = new DataTable();

                string query = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(flickrUser_actID) + "'";
                tb = pbmSqliteHelper.readerQuery(query);
                // This loop only counts stored rows for the label. count carries on into the
                // "photos found" figure below, so that figure is stored rows plus new rows, e.g.
                // 40 stored and 3 new show "43 photos found".
                for (int ijk = 0; ijk < tb.Rows.Count; ijk++)
                {
                    try
                    {
                        count++;

                        this.Dispatcher.Invoke(new Action(() =>
                        {
                            lblCheck.Content = "Prevoius photos " + count.ToString()+" , finding more...";
                        }));
                    }
                    catch (Exception) { }
                }
                #endregion

                #region download photos from Album on website

                // Catch-up pass before contacting Flickr. It downloads and organizes any stored
                // URL whose file is not yet on disk.
                DownloadAndSaveToComputer_Test("FLICKR", flickrUser_actID);

                FlickrParam_Loc.InstanceCacheDisabled = true;
                FlickrNet.PhotosetCollection pcol = FlickrParam_Loc.PhotosetsGetList();
                foreach (FlickrNet.Photoset ps in pcol)
                {
                    // The try around each photoset means a failing page request or date conversion
                    // drops only the rest of that set, and the loop moves on to the next photoset.
                    try
                    {
                        // Total number of photosets, not a running index, so the status always
                        // names the full album count (unlike the SmugMug loop).
                        albumCount = pcol.Count;

                        // Pages of 500: a set with 1,203 photos and 2 videos needs ceil(1205/500)
                        // = 3 pages. An empty set gives 0 and the page loop does not run. Videos
                        // are counted here but skipped below.
                        int photoCOunt = Convert.ToInt32(Math.Ceiling((ps.NumberOfVideos + ps.NumberOfPhotos) / 500d));
                        for (int page = 1; page <= photoCOunt; page++)
                        {

                            FlickrNet.PhotosetPhotoCollection pgCol = FlickrParam_Loc.PhotosetsGetPhotos(ps.PhotosetId, page, 500);
                            foreach (FlickrNet.Photo phCollItem in pgCol)
                            {
                                string url = "";
                                string fileName = "";
                                if (phCollItem.Media == "video")
                                {
                                    continue;
                                }
                                else
                                {
                                    // Takes the largest size available: original, then large, then
                                    // medium. If none is set, url stays empty and the photo is not
                                    // recorded.
                                    if (phCollItem.OriginalUrl != null)
                                        url = phCollItem.OriginalUrl;
                                    else if (phCollItem.LargeUrl != null)
                                        url = phCollItem.LargeUrl;
                                    else if (phCollItem.MediumUrl != null)
                                        url = phCollItem.MediumUrl;

                                    if (phCollItem.Title == "")
                                    {
                                        phCollItem.Title = phCollItem.Title + phCollItem.PhotoId + "." + url.Split('.')[url.Split('.').Count() - 1];
                                    }
                                    else
                                    {
                                        phCollItem.Title = phCollItem.Title.Replace('.', '_');
                                        phCollItem.Title = phCollItem.Title + "." + url.Split('.')[url.Split('.').Count() - 1];
                                    }
                                }
                                if (url != "")
                                {
                                    // flag is 1 only when a new row was inserted. It stays 0 for
                                    // an already stored key, the ignored album, a non-media
                                    // extension or any error. The photoset id and title become
                                    // folderId and albumName in the duplicate key, and fileName is
                                    // empty, so the extension comes from the URL.
                                    int flag = insertHttpUrlInDb(url, phCollItem.PhotoId, ps.PhotosetId, ps.Title, fileName, Convert.ToDateTime(phCollItem.DateTaken), "FLICKR");

                                    if (flag == 1)
                                    {
                                        count++;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = count.ToString() + " photos found in " + albumCount + " albums";
                                        }));

                                        // Each new row triggers a full pass over all of the
                                        // account's stored URLs. Files already on disk are skipped
                                        // by File.Exists, so the pass in effect fetches the new
                                        // photo plus any earlier failed one, and its cost grows
                                        // with the number of stored rows.
                                        DownloadAndSaveToComputer_Test("FLICKR", flickrUser_actID, albumCount);
                                    }
                                }
                            }
                        }
                    }
                    catch (Exception) { }
                }
                #endregion
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Download-and-organize pass that also reports the album count. For every stored URL of
        /// the account whose file is missing, it downloads the file and sets downloaded. It then
        /// organizes the file and sets organized, refreshing the status with the account's fully
        /// organized count.
        /// </summary>
        private void DownloadAndSaveToComputer_Test(string actType, string ActUserId, int albumCount)
        {
            try
            {
                // The lock keeps two passes on this control from running at once on the same
                // folder and rows. It is held across the network downloads, so a second caller
                // waits for the whole pass.
                lock (this)
                {
                    int counter = 0;
                    string photoDestination = "";
                    string sql = "";

                    if (actType.ToUpper() == "FLICKR")
                    {
                        photoDestination = masterFolder_Loc + "Flickr\\" + ActUserId;
                    }
                    else if (actType.ToUpper() == "SMUGMUG")
                    {
                        photoDestination = masterFolder_Loc + "Smugmug\\" + ActUserId;
                    }

                    DataTable tb2 = new DataTable();
                    sql = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "'";
                    tb2 = pbmSqliteHelper.readerQuery(sql);

                    // Each row has its own try, so one bad URL or failed request does not stop the
                    // remaining rows.
                    for (int i = 0; i < tb2.Rows.Count; i++)
                    {
                        try
                        {
                            // Both branches do the same per-row work. The else branch first
                            // creates the folder, including missing parent folders, on the row
                            // where it is found absent.
                            if (Directory.Exists(photoDestination))
                            {
                                // File name taken straight from the URL text, e.g.
                                // ".../a/123_o.jpg" gives "123_o.jpg". A URL ending in "/" gives
                                // "" and the row is skipped.
                                string purl = Path.GetFileName(tb2.Rows[i]["url"].ToString());

                                if (purl != "")
                                {
                                    string filePath = Path.Combine(photoDestination, purl);
                                    // A file already on disk counts as done. It is not downloaded
                                    // again and its flags are not changed; only the status label
                                    // is refreshed.
                                    if (!File.Exists(filePath))
                                    {
                                        // The download blocks until complete. On false the row
                                        // keeps downloaded=0 and the file is absent, so a later
                                        // pass tries again.
                                        if (DownloadImageAsynch_Test(tb2.Rows[i]["url"].ToString(), filePath))
                                        {
                                            string sql1 = "update pbmHttpUrl set downloaded='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                            int update_Downloaded = pbmSqliteHelper.insertDeleteUpdateQuery(sql1);
                                            // Organizing returns 1 also when the file is already
                                            // in LatLongDetails, so a rerun still sets organized
                                            // on such a row.
                                            int organized = GetLatLongDateTimeAndInsertIntoDb_Test(filePath, filePath, ActUserId);
                                            if (organized == 1)
                                            {
                                                string sql2 = "update pbmHttpUrl set organized='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                                int update_organized = pbmSqliteHelper.insertDeleteUpdateQuery(sql2);
                                                // The label is refreshed only when the update
                                                // reports 1. The figure is re-queried each time, so
                                                // it is the current number of the account's rows
                                                // with both flags.
                                                if (update_organized == 1)
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);
                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized from " + albumCount + " albums";

                                                    }));

                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }
                                            }
                                        }
                                    }
                                    else
                                    {
                                        DataTable tb_url_down = new DataTable();
                                        string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                        counter++;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                        }));

                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized from " + albumCount + " albums";

                                        }));
                                    }
                                }
                            }
                            else
                            {
                                DirectoryInfo di = Directory.CreateDirectory(photoDestination);
                                string purl = Path.GetFileName(tb2.Rows[i]["url"].ToString());

                                if (purl != "")
                                {
                                    string filePath = Path.Combine(photoDestination, purl);
                                    if (!File.Exists(filePath))
                                    {
                                        if (DownloadImageAsynch_Test(tb2.Rows[i]["url"].ToString(), filePath))
                                        {
                                            string sql1 = "update pbmHttpUrl set downloaded='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                            int update_Downloaded = pbmSqliteHelper.insertDeleteUpdateQuery(sql1);
                                            int organized = GetLatLongDateTimeAndInsertIntoDb_Test(filePath, filePath, ActUserId);
                                            if (organized == 1)
                                            {
                                                string sql2 = "update pbmHttpUrl set organized='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                                int update_organized = pbmSqliteHelper.insertDeleteUpdateQuery(sql2);
                                                if (update_organized == 1)
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);
                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));

                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized from " + albumCount + " albums";

                                                    }));

                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }
                                            }
                                        }
                                    }
                                    else
                                    {
                                        DataTable tb_url_down = new DataTable();
                                        string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                        counter++;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                        }));

                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized from " + albumCount + " albums";

                                        }));
                                    }
                                }
                            }
                        }
                        catch (Exception ex) { }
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
        /// Same pass as the three-argument overload, except the status text carries no album count.
        /// It is used for the catch-up runs before any album is listed.
        /// </summary>
        private void DownloadAndSaveToComputer_Test(string actType, string ActUserId)
        {
            try
            {
                lock (this)
                {
                    int counter = 0;
                    string photoDestination = "";
                    string sql = "";

                    if (actType.ToUpper() == "FLICKR")
                    {
                        photoDestination = masterFolder_Loc + "Flickr\\" + ActUserId;
                    }
                    else if (actType.ToUpper() == "SMUGMUG")
                    {
                        photoDestination = masterFolder_Loc + "Smugmug\\" + ActUserId;
                    }

                    DataTable tb2 = new DataTable();
                    sql = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "'";
                    tb2 = pbmSqliteHelper.readerQuery(sql);

                    for (int i = 0; i < tb2.Rows.Count; i++)
                    {
                        try
                        {
                            if (Directory.Exists(photoDestination))
                            {
                                string purl = Path.GetFileName(tb2.Rows[i]["url"].ToString());

                                if (purl != "")
                                {
                                    string filePath = Path.Combine(photoDestination, purl);
                                    if (!File.Exists(filePath))
                                    {
                                        if (DownloadImageAsynch_Test(tb2.Rows[i]["url"].ToString(), filePath))
                                        {
                                            string sql1 = "update pbmHttpUrl set downloaded='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                            int update_Downloaded = pbmSqliteHelper.insertDeleteUpdateQuery(sql1);
                                            int organized = GetLatLongDateTimeAndInsertIntoDb_Test(filePath, filePath, ActUserId);
                                            if (organized == 1)
                                            {
                                                string sql2 = "update pbmHttpUrl set organized='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                                int update_organized = pbmSqliteHelper.insertDeleteUpdateQuery(sql2);
                                                if (update_organized == 1)
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);
                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized";

                                                    }));

                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }
                                            }
                                        }
                                    }
                                    else
                                    {
                                        DataTable tb_url_down = new DataTable();
                                        string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                        counter++;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                        }));

                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized so";

                                        }));
                                    }
                                }
                            }
                            else
                            {
                                DirectoryInfo di = Directory.CreateDirectory(photoDestination);
                                string purl = Path.GetFileName(tb2.Rows[i]["url"].ToString());

                                if (purl != "")
                                {
                                    string filePath = Path.Combine(photoDestination, purl);
                                    if (!File.Exists(filePath))
                                    {
                                        if (DownloadImageAsynch_Test(tb2.Rows[i]["url"].ToString(), filePath))
                                        {
                                            string sql1 = "update pbmHttpUrl set downloaded='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                            int update_Downloaded = pbmSqliteHelper.insertDeleteUpdateQuery(sql1);
                                            int organized = GetLatLongDateTimeAndInsertIntoDb_Test(filePath, filePath, ActUserId);
                                            if (organized == 1)
                                            {
                                                string sql2 = "update pbmHttpUrl set organized='1' where url='" + sqlValue(tb2.Rows[i]["url"].ToString()) + "'";
                                                int update_organized = pbmSqliteHelper.insertDeleteUpdateQuery(sql2);
                                                if (update_organized == 1)
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);
                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));

                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                        lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized";

                                                    }));

                                                }
                                                else
                                                {
                                                    DataTable tb_url_down = new DataTable();
                                                    string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1";
                                                    tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                                    counter++;
                                                    this.Dispatcher.Invoke(new Action(() =>
                                                    {
                                                    }));
                                                }
                                            }
                                        }
                                    }
                                    else
                                    {
                                        DataTable tb_url_down = new DataTable();
                                        string query12 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=1 and organized=1";
                                        tb_url_down = pbmSqliteHelper.readerQuery(query12);

                                        counter++;
                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                        }));

                                        this.Dispatcher.Invoke(new Action(() =>
                                        {
                                            lblCheck.Content = tb_url_down.Rows.Count.ToString() + " photos organized";

                                        }));
                                    }
                                }
                            }
                        }
                        catch (Exception ex) { }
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
        /// Organizes one downloaded file. If the file is already recorded for the account, it
        /// returns 1 at once. Otherwise it reads GPS and the EXIF date, inserts a LatLongDetails
        /// row, and reloads the main window's count, date and city panels. It returns 1 on success
        /// and 0 when anything throws.
        /// </summary>
        public int GetLatLongDateTimeAndInsertIntoDb_Test(string baseFolderPath, string addedFolderPath, string sourceAct_id)
        {


            try
            {
                if (!CheckFileExistOrNot(baseFolderPath, sourceAct_id))
                {
                    double[] latLonList = GetLatLongFromImage(baseFolderPath);

                    System.Uri uri = new Uri(baseFolderPath);
                    ExifMetaInfo exifMeta = new ExifMetaInfo(uri);


                    // The date text is passed on as read. An empty string makes
                    // insertLatLongDateIntoDB fall back to the file's creation time.
                    string filedatetime = exifMeta.DateImageTaken.ToString();

                    if (latLonList != null)
                    {
                        List<double> totalList_Lat = new List<double>();
                        List<double> totalList_Lon = new List<double>();

                        string lat = latLonList[0].ToString();
                        string lon = latLonList[1].ToString();

                        DataTable dtAddress_ = new DataTable();
                        string queryAddress_;

                        DataTable dtAddress = new DataTable();

                        // Address rows are ordered by latitude distance from the photo. The number
                        // is written with the invariant culture so the SQL literal always uses a
                        // dot, e.g. 48.8566 and not 48,8566.
                        queryAddress_ = "select City,Lat,Lon,total from addressDatabase where Lat is not null ORDER BY ABS(Lat - " + latLonList[0].ToString(System.Globalization.CultureInfo.InvariantCulture) + ")";

                        dtAddress_ = pbmSqliteHelper.readerQuery(queryAddress_);
                        // The loop body leaves on its first pass either way. A match under 50 km
                        // breaks out to the insert below; otherwise the insert and return happen
                        // inside the body. Only the nearest-latitude row is ever tested.
                        for (int lon_ctr = 0; lon_ctr < dtAddress_.Rows.Count; lon_ctr++)
                        {
                            try
                            {
                                double num_lat = Convert.ToDouble(dtAddress_.Rows[lon_ctr]["Lat"]);
                                double num_lon = Convert.ToDouble(dtAddress_.Rows[lon_ctr]["Lon"]);


                                totalList_Lat.Add(num_lat);
                                totalList_Lon.Add(num_lon);

                                double num_Lat = Convert.ToDouble(lat);
                                double num_Lon = Convert.ToDouble(lon);

                                // On that single pass each list holds one value, so the closest
                                // latitude and longitude are just that row's Lat and Lon.
                                double closestLat = totalList_Lat.Aggregate((x, y) => Math.Abs(x - num_Lat) < Math.Abs(y - num_Lat) ? x : y);
                                double closestLon = totalList_Lon.Aggregate((x, y) => Math.Abs(x - num_Lon) < Math.Abs(y - num_Lon) ? x : y);


                                System.Device.Location.GeoCoordinate coord = new System.Device.Location.GeoCoordinate(num_Lat, num_Lon);
                                System.Device.Location.GeoCoordinate coord1 = new System.Device.Location.GeoCoordinate(closestLat, closestLon);
                                var dist = coord.GetDistanceTo(coord1);
                                var km = (dist / 1000);



                                // Convert.ToInt32 rounds to the nearest whole number, with ties
                                // going to the even number. 49.4 km becomes 49 and passes; 49.6 km
                                // becomes 50 and does not.
                                var actual_km = Convert.ToInt32(km);
                                if (actual_km < 50)
                                {
                                    string latLonQry = "select City,Country,Lat,Lon from addressDatabase where Lat is not null and Lat ='" + sqlValue(dtAddress_.Rows[lon_ctr]["Lat"].ToString()) + "' and Lon='" + sqlValue(dtAddress_.Rows[lon_ctr]["Lon"].ToString()) + "'";
                                    dtAddress = pbmSqliteHelper.readerQuery(latLonQry);
                                    break;

                                }

                                // The main window reloads run directly on the calling thread, once
                                // for each organized file.
                                insertLatLongDateIntoDB(baseFolderPath, lat, lon, filedatetime, baseFolderPath, sourceAct_id);
                                mainFrm.getAndShowTotalCount();
                                mainFrm.photosHome_getYearsAndMonths_1();
                                mainFrm.photosHome_getCity_1();
                                return 1;
                            }
                            catch (Exception ex)
                            {
                                if (StatsConst.showExceptionMessage)
                                    MessageBox.Show(ex.ToString());
                                return 0;
                            }
                        }
                        // Reached after the 50 km break, or when addressDatabase returns no rows
                        // at all.
                        insertLatLongDateIntoDB(baseFolderPath, lat, lon, filedatetime, baseFolderPath, sourceAct_id);
                        mainFrm.getAndShowTotalCount();
                        mainFrm.photosHome_getYearsAndMonths_1();
                        mainFrm.photosHome_getCity_1();
                        return 1;
                    }
                    else
                    {
                        // No GPS tags: the row is stored with empty Lat and Lon, so the photo is
                        // still grouped by date.
                        insertLatLongDateIntoDB(baseFolderPath, "", "", filedatetime, baseFolderPath, sourceAct_id);
                        mainFrm.getAndShowTotalCount();
                        mainFrm.photosHome_getYearsAndMonths_1();
                        mainFrm.photosHome_getCity_1();
                        return 1;
                    }
                }
                // Already recorded, so the caller may still mark the URL organized.
                return 1;

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
                return 0;
            }
        }


        /// <summary>
        /// Reloads the main window's total count, year/month list, city list and custom folders.
        /// </summary>
        private void bgw_updatePhotosFolder_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                mainFrm.getAndShowTotalCount();
                mainFrm.photosHome_getYearsAndMonths_1();
                mainFrm.photosHome_getCity_1();
                mainFrm.photosHome_getCustomFolders();
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_updatePhotosFolder_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }


        private void bgw_Download_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_Download_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        private void DownloadFile(Queue<string> urlToDownload)
        {
            WebClient webClient = new WebClient();

            // Specify the download completed event handler.
            webClient.DownloadFileCompleted += new AsyncCompletedEventHandler(client_DownloadFileCompleted);
            Console.WriteLine("Starting download.... ");
            try
            {
                for (int i = 0; i < urlToDownload.Count; i++)
                {
                    Console.WriteLine("url download count : >> " + i.ToString());
                    try
                    {
                        if (urlToDownload.Any())
                        {
                            string url = urlToDownload.Dequeue();
                            var fileName = url.Substring(url.LastIndexOf("/") + 1, url.Length - url.LastIndexOf("/") - 1);
                            webClient.DownloadFile(new Uri(url), @"D:\TestDown"+"\\"+fileName);
                        }
                    }
                    catch (Exception ex)
                    {
                        if (StatsConst.showExceptionMessage)
                            MessageBox.Show(ex.ToString());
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
        /// Downloads with a new WebClient and blocks until the file is written. It returns true on
        /// success and false on any failure. An OutOfMemoryException always shows a free-space
        /// message; other errors are shown only when showExceptionMessage is on.
        /// </summary>
        public bool DownloadImageAsynch_Test(string photo_url, string pathToDownload)
        {
            try
            {
                WebClient webClient = new WebClient();

                webClient.DownloadFile(new Uri(photo_url), pathToDownload);
                return true;

            }
            catch (OutOfMemoryException)
            {
                MessageBox.Show("You have not enough free space to continue this process. Please free some space and try again.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Asterisk);
                return false;
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
                return false;
            }
        }

        void client_DownloadFileCompleted(object sender, AsyncCompletedEventArgs e)
        {
            try
            {
                if (e.Error != null)
                {
                    throw e.Error;
                }
                else if (e.Cancelled)
                {
                }
            }
            catch (Exception ex) { }
        }

        /// <summary>
        /// Records one remote photo in pbmHttpUrl unless it is already there. It cleans the album
        /// name, builds a duplicate key from user, photo id, album id, album name and type, and
        /// checks that key. It then checks that the title or URL has a photo or video extension and
        /// inserts the row. It returns the helper's insert result, or 0 for a duplicate, ignored
        /// album, non-media type or exception.
        /// </summary>
        private int insertHttpUrlInDb(string url, string photoId, string folderId, string albumName, string photoVideoTitle, DateTime photoVideoDate, string account_type)
        {
            string query = "";
            int flag = 0;
            try
            {

                string url_ = url;
                // url loses its query string and is used for the title and extension checks, while
                // url_ keeps the full address that is stored and later downloaded, e.g.
                // ".../p.jpg?s=1" gives ".../p.jpg".
                url = url.Split('?')[0];

                // Strips the characters Windows forbids in file names, e.g. "Trip: 2/3" becomes
                // "Trip 23". The ignore-album test and the key use this cleaned name.
                albumName = albumName.Replace("\\", "");
                albumName = albumName.Replace("/", "");
                albumName = albumName.Replace(":", "");
                albumName = albumName.Replace("*", "");
                albumName = albumName.Replace("?", "");
                albumName = albumName.Replace("\"", "");
                albumName = albumName.Replace("<", "");
                albumName = albumName.Replace(">", "");
                albumName = albumName.Replace("|", "");


                if (albumName.ToUpper() == dedeupeIgnoreThisAlbumName.ToUpper())
                {
                    return 0;
                }
                string checkSumSimple = "";
                string title = photoVideoTitle;
                if (photoVideoTitle == "")
                {
                    title = url.Split('/')[url.Split('/').Length - 1];
                }

                if (account_type.ToUpper() == "FLICKR")
                {
                    // Key example: user 123, photo 456, album 789 titled Holiday gives
                    // "123_456_789_Holiday_FLICKR". The same photo in two albums gets two rows.
                    checkSumSimple = flickrUser_actID + "_" + photoId + "_" + folderId + "_" + albumName + "_" + account_type;
                }
                else if (account_type.ToUpper() == "SMUGMUG")
                {
                    checkSumSimple = Smugmug_userID + "_" + photoId + "_" + folderId + "_" + albumName + "_" + account_type;

                }

                // scalarQuery returns null when no row matches. Any found row means a duplicate,
                // and flag stays 0.
                query = "SELECT pbmHttpUrlId from pbmHttpUrl where checksumSimple = '" + checkSumSimple.Replace("'", "''") + "'";
                object tb = pbmSqliteHelper.scalarQuery(query);

                if (tb == null)
                {
                    string ChecksumCol_value = "";
                    // A title without a dot gets the URL's extension appended. An empty Flickr
                    // title becomes e.g. ".jpg", which splits into two parts and is then checked
                    // as ".jpg".
                    if (!photoVideoTitle.Contains("."))
                    {
                        photoVideoTitle = photoVideoTitle + "." + url.Split('.')[url.Split('.').Count() - 1];
                    }
                    string photoVideoDate_ = string.Format("{0:yyyy-MM-dd HH:mm:ss}", photoVideoDate);

                    string[] splitUrl = url.Split('.');
                    string ext = splitUrl[splitUrl.Count() - 1];
                    ext = "." + ext;

                    // With exactly one dot the text after it is checked. With more dots, as in
                    // "my.trip.jpg", or with none, the URL's extension is checked instead.
                    if (photoVideoTitle.Split('.').Count() == 2)
                    {
                        if (!isExtensionPhoto("." + photoVideoTitle.Split('.')[1]) && !isExtensionVideo("." + photoVideoTitle.Split('.')[1]))
                            return 0;
                    }
                    else
                    {
                        if (!isExtensionPhoto(ext) && !isExtensionVideo(ext))
                            return 0;
                    }

                    if (albumName == "")
                        Console.WriteLine("Blank album name");

                    if (account_type.ToUpper() == "FLICKR")
                    {
                        // The checksum column is always written empty, and the date is stored as
                        // yyyy-MM-dd HH:mm:ss. sourceActUserId comes from the account field, not
                        // from a parameter.
                        query = "INSERT INTO pbmHttpUrl (sourceActUserId, url, accountType, photoId, checksum, albumName, photoVideoTitle, photoVideoDate, folderId, checksumSimple) VALUES ('" + sqlValue(flickrUser_actID) + "','" + sqlValue(url_) + "','" + sqlValue(account_type) + "','" + sqlValue(photoId) + "','" + ChecksumCol_value + "','" + albumName.Replace("'", "''") + "','" + photoVideoTitle.Replace("'", "''") + "','" + photoVideoDate_ + "','" + folderId.Replace("'", "''") + "','" + checkSumSimple.Replace("'", "''") + "')";
                    }
                    else if (account_type.ToUpper() == "SMUGMUG")
                    {
                        query = "INSERT INTO pbmHttpUrl (sourceActUserId, url, accountType, photoId, checksum, albumName, photoVideoTitle, photoVideoDate, folderId, checksumSimple) VALUES ('" + sqlValue(Smugmug_userID) + "','" + sqlValue(url_) + "','" + sqlValue(account_type) + "','" + sqlValue(photoId) + "','" + ChecksumCol_value + "','" + albumName.Replace("'", "''") + "','" + photoVideoTitle.Replace("'", "''") + "','" + photoVideoDate_ + "','" + folderId.Replace("'", "''") + "','" + checkSumSimple.Replace("'", "''") + "')";

                    }

                    // The caller treats a result of 1 as a newly recorded photo and starts a
                    // download pass.
                    flag = pbmSqliteHelper.insertDeleteUpdateQuery(query);

                }
                return flag;
            }
            catch (Exception ex)
            {
                // Any exception, such as a null album title or photo id, counts as not inserted.
                return 0;
            }
        }

        //check prefered file is photo or not
        public bool isExtensionPhoto(string ext)
        {
            try
            {
                // The comparison includes the leading dot and ignores case: ".jpg" and ".JPEG"
                // match, while "jpg" without the dot and ".tif" do not. A null argument throws
                // inside the try and gives false.
                if ((ext.ToUpper().Equals(".JPG")) || (ext.ToUpper().Equals(".PNG"))
                     || (ext.ToUpper().Equals(".GIF")) || (ext.ToUpper().Equals(".JPEG")) || (ext.ToUpper().Equals(".BMP"))
                     || ext.ToUpper().Equals(".TIFF"))
                    return true;
                else
                    return false;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        //check prefered file is video or not
        public bool isExtensionVideo(string ext)
        {
            try
            {
                // Same rules as isExtensionPhoto: a dot-prefixed, case-insensitive match against a
                // fixed list of video extensions.
                if ((ext.ToUpper().Equals(".3GP"))
                    || (ext.ToUpper().Equals(".MPG")) || (ext.ToUpper().Equals(".MKV"))
                    || (ext.ToUpper().Equals(".MPEG")) || (ext.ToUpper().Equals(".MP4"))
                    || (ext.ToUpper().Equals(".AVI")) || (ext.ToUpper().Equals(".MOV"))
                    || (ext.ToUpper().Equals(".WMV")) || (ext.ToUpper().Equals(".FLV"))
                    || (ext.ToUpper().Equals(".MTS")) || (ext.ToUpper().Equals(".M2TS"))
                    || (ext.ToUpper().Equals(".M2T")) || (ext.ToUpper().Equals(".M4V")))
                    return true;
                else
                    return false;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        /// <summary>
        /// Downloads every row of the account still marked downloaded=0 into the account folder,
        /// skipping names already on disk. It marks each fetched row downloaded and shows a running
        /// "n / total" count.
        /// </summary>
        private void DownloadAndSaveToComputer(string actType, string ActUserId)
        {
            try
            {
                int counter = 0;
                string photoDestination = "";

                if (actType.ToUpper() == "FLICKR")
                {
                    photoDestination = masterFolder_Loc + "Flickr\\" + ActUserId;
                }
                else if (actType.ToUpper() == "SMUGMUG")
                {
                    photoDestination = masterFolder_Loc + "Smugmug\\" + ActUserId;
                }

                DataTable tb_UrlFlickr = new DataTable();
                // Selects only rows whose accountType text equals actType and whose downloaded
                // flag is still 0.
                string query = "Select url from pbmHttpUrl where accountType='" + sqlValue(actType) + "' and sourceActUserId='" + sqlValue(ActUserId) + "' and downloaded=0";
                tb_UrlFlickr = pbmSqliteHelper.readerQuery(query);

                for (int i = 0; i < tb_UrlFlickr.Rows.Count; i++)
                {
                    try
                    {

                        if (Directory.Exists(photoDestination))
                        {

                            // Uri.LocalPath drops the query string, so ".../p.jpg?s=1" gives
                            // "p.jpg". The _Test passes instead take the name from the raw URL
                            // text.
                            Uri uri = new Uri(tb_UrlFlickr.Rows[i]["url"].ToString());
                            string purl = Path.GetFileName(uri.LocalPath);

                            if (purl != "")
                            {
                                string filePath = Path.Combine(photoDestination, purl);
                                if (!File.Exists(filePath))
                                {
                                    // counter counts only files fetched in this pass, against all
                                    // pending rows, so it can end below the total, e.g. "3 / 10"
                                    // when seven files already exist.
                                    counter++;

                                    this.Dispatcher.Invoke(new Action(() =>
                                    {
                                        lblCheck.Content = "Downloading photos : " + counter.ToString() + " / " + tb_UrlFlickr.Rows.Count.ToString();
                                    }));
                                    DownloadImageAsynch(tb_UrlFlickr.Rows[i]["url"].ToString(), filePath);
                                    updateDownloadedPhotoCol(actType, ActUserId, tb_UrlFlickr.Rows[i]["url"].ToString());

                                }
                            }

                        }
                        else
                        {
                            DirectoryInfo di = Directory.CreateDirectory(photoDestination);
                            Uri uri = new Uri(tb_UrlFlickr.Rows[i]["url"].ToString());
                            string purl = Path.GetFileName(uri.LocalPath);

                            if (purl != "")
                            {
                                string filePath = Path.Combine(photoDestination, purl);
                                if (!File.Exists(filePath))
                                {
                                    counter++;
                                    this.Dispatcher.Invoke(new Action(() =>
                                    {
                                        lblCheck.Content = "Downloading photos : " + counter.ToString() + " / " + tb_UrlFlickr.Rows.Count.ToString();
                                    }));
                                    DownloadImageAsynch(tb_UrlFlickr.Rows[i]["url"].ToString(), filePath);
                                    updateDownloadedPhotoCol(actType, ActUserId, tb_UrlFlickr.Rows[i]["url"].ToString());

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
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Sets downloaded=1 on the row matching type, user and full URL. The scalar result is
        /// discarded.
        /// </summary>
        public void updateDownloadedPhotoCol(string actType, string ActUserId, string url)
        {
            try
            {
                string sql = "update pbmHttpUrl set downloaded=1 where accountType='" + sqlValue(actType) + "' and sourceActUserId='" + sqlValue(ActUserId) + "' and url='" + sqlValue(url) + "'";
                object tb = pbmSqliteHelper.scalarQuery(sql);
            }
            catch (Exception ex)
            {

                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Blocking download with a new WebClient that returns nothing. Errors are shown only when
        /// showExceptionMessage is on.
        /// </summary>
        public void DownloadImageAsynch(string photo_url, string pathToDownload)
        {
            try
            {
                WebClient webClient = new WebClient();
                webClient.DownloadFile(new Uri(photo_url), pathToDownload);

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }
        #endregion

        #region Smugmug

        /// <summary>
        /// Runs a SmugMug sync: lists albums and downloads new photos as they are found, then shows
        /// organized against total. Unlike the Flickr sync, it has no separate pending-download or
        /// whole-folder organize pass. The remove button is disabled while it runs.
        /// </summary>
        private void bgw_loadHttpUrl_Smugmug_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveOnlineAccount.IsEnabled = false;
                }));
                loadSmugmugPhotoHttpUrls();

                DataTable tb_ = new DataTable();
                string query = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(Smugmug_userID) + "'";
                tb_ = pbmSqliteHelper.readerQuery(query);

                DataTable tb_url_down = new DataTable();
                string query1 = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(Smugmug_userID) + "' and downloaded=1 and organized=1";
                tb_url_down = pbmSqliteHelper.readerQuery(query1);

                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = tb_url_down.Rows.Count.ToString() + " / " + tb_.Rows.Count.ToString() + " photos organized so far";
                }));


                this.Dispatcher.Invoke(new Action(() =>
                {
                    img_RemoveOnlineAccount.IsEnabled = true;
                }));

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }

        }


        private void bgw_loadHttpUrl_Smugmug_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }

        /// <summary>
        /// Lists the SmugMug account's photos and records new ones. It counts stored rows and runs
        /// a catch-up pass, then checks the token. With a valid token it walks albums, then images,
        /// then image info, inserting each original URL and running a download-and-organize pass
        /// after every new row.
        /// </summary>
        private void loadSmugmugPhotoHttpUrls()
        {
            try
            {
                int counter = 0;
                int albumCount = 0;
                this.Dispatcher.Invoke(new Action(() =>
                {
                    lblCheck.Content = "Initializing...";
                }));
                DataTable tb = new DataTable();
                string query = "select url from pbmHttpUrl where sourceActUserId='" + sqlValue(Smugmug_userID) + "'";
                tb = pbmSqliteHelper.readerQuery(query);

                for (int ijk = 0; ijk < tb.Rows.Count; ijk++)
                {
                    try
                    {
                        counter++;
                        this.Dispatcher.Invoke(new Action(() =>
                        {
                            lblCheck.Content = "Prevoius photos " + counter.ToString() + " , finding more...";
                        }));
                    }
                    catch (Exception) { }
                }

                // Catch-up pass for stored URLs, run before the token is checked, so files already
                // listed still download even with an expired token.
                DownloadAndSaveToComputer_Test("SMUGMUG", Smugmug_userID);

                // With an invalid token the user sees a message on the UI thread and nothing is
                // listed. A network exception from the check is rethrown and ends in the outer
                // catch, which shows nothing.
                if (validateSmugmugNew(Smugmug_user_auth_Token,Smugmug_user_auth_Token_secret))
                {
                    JObject responseObject = JObject.Parse(getSmugmugResponse("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.albums.get"));

                    if (responseObject["Albums"] != null)
                    {

                        foreach (var album in responseObject["Albums"])
                        {
                            try
                            {
                                // Here albumCount is a running index (1, 2, 3 ...), so the status
                                // names the albums processed so far.
                                albumCount++;


                                // Three levels of signed requests: one album list, one image list
                                // per album (album id plus Key), and one info call per image. For
                                // example, 5 albums of 100 images make 1 + 5 + 500 requests.
                                JObject imageList = JObject.Parse(getSmugmugResponse("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.images.get&AlbumID=" + album["id"].ToString() + "&AlbumKey=" + album["Key"].ToString()));
                                foreach (var img in imageList["Album"]["Images"])
                                {
                                    try
                                    {
                                        JObject image_Url = JObject.Parse(getSmugmugResponse("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.images.getInfo&ImageID=" + img["id"].ToString() + "&ImageKey=" + img["Key"].ToString()));

                                        string url = "";
                                        // Images without an OriginalURL are skipped. The Date text
                                        // is parsed with the current culture, and a failure skips
                                        // only that image.
                                        if (image_Url["Image"]["OriginalURL"] != null)
                                        {
                                            url = image_Url["Image"]["OriginalURL"].ToString();
                                            int flag = insertHttpUrlInDb(url, image_Url["Image"]["id"].ToString(), album["id"].ToString(), album["Title"].ToString(), image_Url["Image"]["FileName"].ToString(), Convert.ToDateTime(image_Url["Image"]["Date"].ToString()), "SMUGMUG");
                                            if (flag == 1)
                                            {
                                                counter++;
                                                this.Dispatcher.Invoke(new Action(() =>
                                                {
                                                }));

                                                // As in the Flickr loop, each new row triggers a
                                                // full pass over the account's stored URLs.
                                                DownloadAndSaveToComputer_Test("SMUGMUG", Smugmug_userID, albumCount);
                                            }
                                        }

                                    }
                                    catch (Exception ex) { }
                                }
                            }
                            catch (Exception ex)
                            {
                                if (StatsConst.showExceptionMessage)
                                    MessageBox.Show(ex.ToString());
                            }
                        }
                    }
                }
                else
                {

                    this.Dispatcher.Invoke(new Action(() =>
                    {
                        MessageBox.Show(" <" + Smugmug_userName + ">  Token invalid/expired.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Asterisk);
                    }));

                }
            }
            catch (Exception ex)
            {
            }
        }


        /// <summary>
        /// Checks the stored access token with an OAuth 1.0 HMAC-SHA1 signed GET to the token-check
        /// method. It returns true unless the response body contains "fail" anywhere. Any exception
        /// is rethrown to the caller.
        /// </summary>
        public bool validateSmugmugNew(string token, string secret)
        {
            try
            {
                Console.WriteLine("calling validateSmugmugNew under loadSmugmugPhotoHttpUrls...");
                OAuthBase test = new OAuthBase();

                string normalizedUrl;
                string normalizedRequestParameters;
                System.Uri uri = new System.Uri("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.auth.checkAccessToken");
                string timeStamp = test.GenerateTimeStamp();
                string nonce = test.GenerateNonce();
                test.includeVersion = true;
                string CONSUMER_KEY = StatsConst.Smugmug_CONSUMER_KEY;
                string CONSUMER_SECRET = StatsConst.Smugmug_CONSUMER_SECRET;

                // Token and secret are trimmed before signing, so leading or trailing spaces do
                // not enter the signature.
                string signature = test.GenerateSignature(uri, CONSUMER_KEY, CONSUMER_SECRET, token.Trim(), secret.Trim(), "GET", timeStamp, nonce, OAuthBase.SignatureTypes.HMACSHA1, out normalizedUrl, out normalizedRequestParameters);
                Console.WriteLine(DateTime.Now.ToString() + " > validateSmugmugNew");

                // The request URL is the normalized base plus the normalized OAuth parameters plus
                // the URL-encoded signature. A fresh timestamp and nonce are generated for each
                // request.
                String requestUrl = normalizedUrl + "?" + normalizedRequestParameters + "&oauth_signature=" + test.UrlEncode(signature);
                Uri LoginUri = new Uri(requestUrl);
                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(LoginUri);
                HttpWebResponse response = (HttpWebResponse)request.GetResponse();
                StreamReader reader = new StreamReader(response.GetResponseStream());
                String responseFromServer_ = reader.ReadToEnd();
                Console.WriteLine(responseFromServer_);

                reader.Close();
                if (!responseFromServer_.Contains("fail"))
                {
                    return true;
                }
                return false;

            }
            catch (Exception ex) { throw ex; }
        }
        /// <summary>
        /// Sends an OAuth-signed GET to any SmugMug API URL using the stored token pair and returns
        /// the body. On any error it returns an empty string, and the caller's JObject.Parse then
        /// throws, so its catch skips that album or image.
        /// </summary>
        private string getSmugmugResponse(string StrUri)
        {
            string responseFromServer = "";
            try
            {
                System.Uri uri = new System.Uri(StrUri);
                OAuthBase test = new OAuthBase();
                string normalizedUrl;
                string normalizedRequestParameters;
                string timeStamp = test.GenerateTimeStamp();
                string nonce = test.GenerateNonce();
                test.includeVersion = true;
                string signature = test.GenerateSignature(uri, StatsConst.Smugmug_CONSUMER_KEY, StatsConst.Smugmug_CONSUMER_SECRET, Smugmug_user_auth_Token, Smugmug_user_auth_Token_secret, "GET", timeStamp, nonce, OAuthBase.SignatureTypes.HMACSHA1, out normalizedUrl, out normalizedRequestParameters);

                String requestUrl = normalizedUrl + "?" + normalizedRequestParameters + "&oauth_signature=" + test.UrlEncode(signature);
                Uri LoginUri = new Uri(requestUrl);
                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(LoginUri);
                HttpWebResponse response = (HttpWebResponse)request.GetResponse();
                StreamReader reader = new StreamReader(response.GetResponseStream());
                responseFromServer = reader.ReadToEnd();
                reader.Close();
                return responseFromServer;

            }
            catch (Exception ex)
            {
                return responseFromServer;
            }
        }
        private void validateSmugmug()
        {
            try
            {
                OAuthBase test = new OAuthBase();

                string normalizedUrl;
                string normalizedRequestParameters;
                System.Uri uri = new System.Uri("https://secure.smugmug.com/services/api/json/1.3.0/?method=smugmug.auth.checkAccessToken");
                string timeStamp = test.GenerateTimeStamp();
                string nonce = test.GenerateNonce();
                test.includeVersion = true;
                string signature = test.GenerateSignature(uri, StatsConst.Smugmug_CONSUMER_KEY, StatsConst.Smugmug_CONSUMER_SECRET, Smugmug_user_auth_Token, Smugmug_user_auth_Token_secret, "GET", timeStamp, nonce, OAuthBase.SignatureTypes.HMACSHA1, out normalizedUrl, out normalizedRequestParameters);

                String requestUrl = normalizedUrl + "?" + normalizedRequestParameters + "&oauth_signature=" + test.UrlEncode(signature);
                Uri LoginUri = new Uri(requestUrl);
                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(LoginUri);
                HttpWebResponse response = (HttpWebResponse)request.GetResponse();
                StreamReader reader = new StreamReader(response.GetResponseStream());
                String responseFromServer_ = reader.ReadToEnd();
                Console.WriteLine(responseFromServer_);

                reader.Close();
                JObject openWith = JObject.Parse(responseFromServer_);
            }
            catch (Exception eX)
            {
                throw eX;
            }
        }

        /// <summary>
        /// Asks for confirmation, then deletes the account record and the account's LatLongDetails
        /// rows and reloads the main window panels. Answering No returns before any change or
        /// reload.
        /// </summary>
        private void img_RemoveOnlineAccount_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

            try
            {

                if (mixAccount_type.ToUpper() == "FLICKR")
                {
                    MessageBoxResult msgResult = MessageBox.Show("Do you want to remove <" + "FLICKR" + "> account", "Organizer", MessageBoxButton.YesNo, MessageBoxImage.Question);

                    if (msgResult == MessageBoxResult.Yes)
                    {
                        string folderOrUserName = flickrUser_actName;
                        string selectedUserId = flickrUser_actID;
                        string act_type = flickrUser_actType;
                        string query3 = "Delete from FolderAccountDetails where account_type='" + sqlValue(act_type) + "' and user_id='" + sqlValue(selectedUserId) + "' and folderOrUser_name='" + sqlValue(folderOrUserName) + "'";
                        int result3 = pbmSqliteHelper.insertDeleteUpdateQuery(query3);
                        // For Flickr, LatLongDetails rows are removed only when exactly one
                        // account row was deleted. The SmugMug branch below removes them
                        // regardless. Downloaded files and pbmHttpUrl rows are left in place in
                        // both branches.
                        if (result3 == 1)
                            removeFilesOfSelectedFolder(selectedUserId);
                    }
                    else
                        return;
                }
                else if (mixAccount_type.ToUpper() == "SMUGMUG")
                {
                    MessageBoxResult msgResult = MessageBox.Show("Do you want to remove <" + "SMUGMUG" + "> account", "Organizer", MessageBoxButton.YesNo, MessageBoxImage.Question);

                    if (msgResult == MessageBoxResult.Yes)
                    {
                        string folderOrUserName = Smugmug_userName;
                        string selectedUserId = Smugmug_userID;
                        string act_type = Smugmug_user_act_type;
                        string query3 = "Delete from FolderAccountDetails where account_type='" + sqlValue(act_type) + "' and user_id='" + sqlValue(selectedUserId) + "' and folderOrUser_name='" + sqlValue(folderOrUserName) + "'";
                        var result = pbmSqliteHelper.scalarQuery(query3);
                        removeFilesOfSelectedFolder(selectedUserId);

                    }
                    else
                        return;
                }

                // Reload after either branch so the account list, counts, dates, cities and custom
                // folders no longer include this account.
                mainFrm.GetAddedFoldersAndAccounts();
                mainFrm.getAndShowTotalCount();
                mainFrm.photosHome_getYearsAndMonths_1();
                mainFrm.photosHome_getCity_1();
                mainFrm.photosHome_getCustomFolders();

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }

        }

        /// <summary>
        /// Deletes all LatLongDetails rows recorded for the account id. Files on disk are not
        /// touched.
        /// </summary>
        private void removeFilesOfSelectedFolder(string account_id)
        {
            try
            {
                string sqlcommand = "";
                string id = account_id;

                sqlcommand = "Delete from LatLongDetails where sourceAccount_id ='" + sqlValue(id) + "'";
                var result5 = pbmSqliteHelper.scalarQuery(sqlcommand);
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }



        #endregion


        #region add Lat Lon


        /// <summary>
        /// Returns true when LatLongDetails already has a row with this exact path for the account.
        /// A failing query returns false, so the file is treated as new.
        /// </summary>
        public bool CheckFileExistOrNot(string fileName, string act_id)
        {
            try
            {
                string query = "select FileName from LatLongDetails where FileName='" + sqlValue(fileName) + "' and sourceAccount_id ='" + sqlValue(act_id) + "'";
                object tb = pbmSqliteHelper.scalarQuery(query);
                if (tb == null)
                {
                    return false;
                }

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        /// <summary>
        /// Organizes every file under the folder, including subfolders, that has no LatLongDetails
        /// row for the account yet. It reads GPS and the EXIF date, looks for a nearby address row,
        /// and inserts the record with a running count on the label. Files whose reading throws are
        /// skipped by the per-file catch.
        /// </summary>
        public void GetLatLongDateTimeAndInsertIntoDb(string baseFolderPath, string addedFolderPath, string sourceAct_id)
        {


            try
            {
                int counter = 0;

                foreach (var fileName in Directory.GetFiles(baseFolderPath, "*", SearchOption.AllDirectories))
                {
                    try
                    {
                        if (!CheckFileExistOrNot(fileName, sourceAct_id))
                        {
                            double[] latLonList = GetLatLongFromImage(fileName);

                            System.Uri uri = new Uri(fileName);
                            ExifMetaInfo exifMeta = new ExifMetaInfo(uri);


                            string filedatetime = exifMeta.DateImageTaken.ToString();

                            if (latLonList != null)
                            {
                                List<double> totalList_Lat = new List<double>();
                                List<double> totalList_Lon = new List<double>();

                                string lat = latLonList[0].ToString();
                                string lon = latLonList[1].ToString();

                                DataTable dtAddress_ = new DataTable();
                                string queryAddress_;

                                DataTable dtAddress = new DataTable();

                                queryAddress_ = "select City,Lat,Lon,total from addressDatabase where Lat is not null ORDER BY ABS(Lat - " + latLonList[0].ToString(System.Globalization.CultureInfo.InvariantCulture) + ")";

                                dtAddress_ = pbmSqliteHelper.readerQuery(queryAddress_);
                                // Unlike the single-file version, this loop keeps going. Rows come
                                // in latitude order, so the closest latitude stays the first
                                // row's, while the closest longitude is the nearest one seen so
                                // far. The loop stops at the first pair under 50 km or at the end
                                // of the table, and rows that fail to convert are ignored.
                                for (int lon_ctr = 0; lon_ctr < dtAddress_.Rows.Count; lon_ctr++)
                                {
                                    try
                                    {
                                        double num_lat = Convert.ToDouble(dtAddress_.Rows[lon_ctr]["Lat"]);
                                        double num_lon = Convert.ToDouble(dtAddress_.Rows[lon_ctr]["Lon"]);


                                        totalList_Lat.Add(num_lat);
                                        totalList_Lon.Add(num_lon);

                                        double num_Lat = Convert.ToDouble(lat);
                                        double num_Lon = Convert.ToDouble(lon);

                                        double closestLat = totalList_Lat.Aggregate((x, y) => Math.Abs(x - num_Lat) < Math.Abs(y - num_Lat) ? x : y);
                                        double closestLon = totalList_Lon.Aggregate((x, y) => Math.Abs(x - num_Lon) < Math.Abs(y - num_Lon) ? x : y);


                                        System.Device.Location.GeoCoordinate coord = new System.Device.Location.GeoCoordinate(num_Lat, num_Lon);
                                        System.Device.Location.GeoCoordinate coord1 = new System.Device.Location.GeoCoordinate(closestLat, closestLon);
                                        var dist = coord.GetDistanceTo(coord1);
                                        var km = (dist / 1000);



                                        var actual_km = Convert.ToInt32(km);
                                        if (actual_km < 50)
                                        {
                                            string latLonQry = "select City,Country,Lat,Lon from addressDatabase where Lat is not null and Lat ='" + sqlValue(dtAddress_.Rows[lon_ctr]["Lat"].ToString()) + "' and Lon='" + sqlValue(dtAddress_.Rows[lon_ctr]["Lon"].ToString()) + "'";
                                            dtAddress = pbmSqliteHelper.readerQuery(latLonQry);
                                            break;

                                        }
                                    }
                                    catch (Exception ex) { }
                                }


                                counter++;
                                this.Dispatcher.Invoke(new Action(() =>
                                {
                                    lblCheck.Content = "Organizing photo " + counter.ToString();
                                }));
                                // The recorded source path is the base folder plus the bare file
                                // name, so "root\a\x.jpg" is stored with source path "root\x.jpg",
                                // while FileName keeps the full path.
                                string filePath = Path.GetFileName(fileName);
                                string destinationPath = Path.Combine(baseFolderPath, filePath);
                                insertLatLongDateIntoDB(fileName, lat, lon, filedatetime, destinationPath, sourceAct_id);
                            }
                            else
                            {
                                counter++;
                                this.Dispatcher.Invoke(new Action(() =>
                                {
                                    lblCheck.Content = "Organizing photo " + counter.ToString();
                                }));
                                string filePath = Path.GetFileName(fileName);
                                string destinationPath = Path.Combine(baseFolderPath, filePath);
                                insertLatLongDateIntoDB(fileName, "", "", filedatetime, destinationPath, sourceAct_id);
                            }
                        }

                    }
                    catch (Exception ex)
                    {
                    }
                }

            }
            catch (Exception ex) { }
        }
        /// <summary>
        /// Fills in the address columns of LatLongDetails. It reverse-geocodes each distinct
        /// latitude and writes the resulting address, city, state and country to every row with
        /// that latitude.
        /// </summary>
        public void GetDistinctLattitudeAddressInsert()
        {
            DataTable dtable = new DataTable();
            string City_ = "";
            string State_ = "";
            string Country_ = "";
            try
            {
                string query = "SELECT distinct((Lat))  FROM LatLongDetails";
                dtable = pbmSqliteHelper.readerQuery(query);

                if (dtable.Rows.Count > 0)
                {
                    for (int i = 0; i < dtable.Rows.Count; i++)
                    {
                        try
                        {
                            // One longitude per distinct latitude: the first row the scalar query
                            // returns. All rows sharing the latitude get that position's address.
                            string querySel = "select Lon from LatLongDetails where Lat ='" + sqlValue(dtable.Rows[i]["Lat"].ToString()) + "'";
                            var pbmResult = pbmSqliteHelper.scalarQuery(querySel);

                            var api_Result = getAddress(pbmResult.ToString(), dtable.Rows[i]["Lat"].ToString());

                            // The reply is split on commas, e.g. "Kings County,New York,United
                            // States" gives city, state and country. An empty reply splits into
                            // one empty part, takes the last branch, and writes blanks.
                            if (api_Result.Split(',').Length > 2)
                            {
                                City_ = api_Result.Split(',')[0];
                                State_ = api_Result.Split(',')[1];
                                Country_ = api_Result.Split(',')[2];
                                string strsql = "update LatLongDetails set Address ='" + sqlValue(api_Result) + "', City='" + sqlValue(City_) + "', State='" + sqlValue(State_) + "', Country='" + sqlValue(Country_) + "' where Lat= '" + sqlValue(dtable.Rows[i]["Lat"].ToString()) + "'";
                                int result = pbmSqliteHelper.insertDeleteUpdateQuery(strsql);
                            }
                            else if (api_Result.Split(',').Length > 1)
                            {
                                City_ = api_Result.Split(',')[0];
                                State_ = api_Result.Split(',')[1];
                                Country_ = "";
                                string strsql = "update LatLongDetails set Address ='" + sqlValue(api_Result) + "', City='" + sqlValue(City_) + "', State='" + sqlValue(State_) + "', Country='" + sqlValue(Country_) + "' where Lat= '" + sqlValue(dtable.Rows[i]["Lat"].ToString()) + "'";
                                int result = pbmSqliteHelper.insertDeleteUpdateQuery(strsql);
                            }
                            else if (api_Result.Split(',').Length > 0)
                            {
                                City_ = api_Result.Split(',')[0];
                                State_ = "";
                                Country_ = "";
                                string strsql = "update LatLongDetails set Address ='" + sqlValue(api_Result) + "', City='" + sqlValue(City_) + "', State='" + sqlValue(State_) + "', Country='" + sqlValue(Country_) + "' where Lat= '" + sqlValue(dtable.Rows[i]["Lat"].ToString()) + "'";
                                int result = pbmSqliteHelper.insertDeleteUpdateQuery(strsql);
                            }
                        }
                        catch (Exception ex) { }
                    }
                }

            }
            catch (Exception ex) { }
        }

        /// <summary>
        /// Reverse-geocodes a position through the public geocoding XML service. It returns the
        /// level-2 area, level-1 area and country names joined by commas, in the order the response
        /// lists them, or whatever was collected before an error or an empty result.
        /// </summary>
        public string getAddress(string lon, string lat)
        {

            StringBuilder str = new StringBuilder();
            XmlDocument doc = new XmlDocument();
            try
            {
                // The reader neither processes a DTD nor resolves external references while
                // loading the response.
                doc.XmlResolver = null;
                XmlReaderSettings settings = new XmlReaderSettings();
                settings.DtdProcessing = DtdProcessing.Prohibit;
                // Commas in the coordinates become dots, for locales that format decimals with a
                // comma, e.g. "48,85" becomes "48.85".
                using (XmlReader xmlReader = XmlReader.Create("https://maps.googleapis.com/maps/api/geocode/xml?key=YOUR_GOOGLE_API_KEY&latlng=" + lat.Replace(',', '.') + "," + lon.Replace(',', '.') + "&sensor=false", settings))
                {
                    doc.Load(xmlReader);
                }

                // A missing status node gives null here. The resulting exception is caught below
                // and an empty string is returned.
                XmlNode stautsXN = doc.SelectSingleNode("//GeocodeResponse/status");
                if (stautsXN.InnerText == "ZERO_RESULTS")
                {
                    return str.ToString();
                }
                XmlNode rootNode = doc.SelectSingleNode("//GeocodeResponse/result/formatted_address");
                string longname = "";
                string shortname = "";
                string typeNode = "";
                bool LevelSet = false;
                XmlNodeList node = doc.SelectNodes("//GeocodeResponse/result/address_component");


                // Example: components in the order locality, Kings County (level 2), New York
                // (level 1), United States (country) give "Kings County,New York,United States".
                // Returning at the country ignores any later components.
                foreach (XmlNode childrenNode in node)
                {
                    try
                    {
                        longname = childrenNode["long_name"].InnerText;
                        shortname = childrenNode["short_name"].InnerText;
                        // Only the first type child of each component is read, so a component
                        // whose first type is something else is ignored even if it lists one of
                        // these types later.
                        typeNode = childrenNode["type"].InnerText;
                        LevelSet = true;
                        switch (typeNode)
                        {

                            case "administrative_area_level_2":
                                str.Append(longname).Append(",");
                                break;
                            case "administrative_area_level_1":
                                str.Append(longname).Append(",");
                                break;
                            case "country":
                                str.Append(longname);
                                return str.ToString();
                            default:
                                LevelSet = false;
                                break;
                        }
                    }
                    catch (Exception ex) { return str.ToString(); }
                }

            }
            catch (Exception ex) { return str.ToString(); }
            return str.ToString();
        }

        /// <summary>
        /// Reads GPS latitude, longitude and their N/S and E/W references from the image's EXIF
        /// data. It returns signed decimal degrees as [lat, lon], or null unless all four tags are
        /// present. The reader is disposed on both paths.
        /// </summary>
        public double[] GetLatLongFromImage(string imagePath)
        {


            ExifReader reader = new ExifReader(imagePath);
            double[] latitudeComponents, longitudeComponents;
            string latitudeRef, longitudeRef;

            if (reader.GetTagValue(ExifTags.GPSLatitude, out latitudeComponents) &&
                reader.GetTagValue(ExifTags.GPSLongitude, out longitudeComponents) &&
                reader.GetTagValue(ExifTags.GPSLatitudeRef, out latitudeRef) &&
                reader.GetTagValue(ExifTags.GPSLongitudeRef, out longitudeRef))
            {
                // Each coordinate is stored as three rational parts: degrees, minutes and seconds.
                double lattitude = ConvertDegreeAngleToDouble(latitudeComponents[0], latitudeComponents[1], latitudeComponents[2], latitudeRef);
                double longitude = ConvertDegreeAngleToDouble(longitudeComponents[0], longitudeComponents[1], longitudeComponents[2], longitudeRef);
                reader.Dispose();


                return new double[] { lattitude, longitude };
            }
            else
            {
                reader.Dispose();
                return null;
            }
        }
        /// <summary>
        /// Signed decimal degrees: an "S" or "W" reference negates the value, e.g. 33°52'4" S gives
        /// -33.8678. Any other reference, including lowercase, stays positive.
        /// </summary>
        public double ConvertDegreeAngleToDouble(double degrees, double minutes, double seconds, string latLongRef)
        {
            double result = ConvertDegreeAngleToDouble(degrees, minutes, seconds);

            if (latLongRef == "S" || latLongRef == "W")
            {
                result *= -1;
            }

            return result;
        }
        public double ConvertDegreeAngleToDouble(double degrees, double minutes, double seconds)
        {
            // Example: 40, 26, 46 gives 40 + 0.4333 + 0.0128 = 40.4461.
            return degrees + (minutes / 60) + (seconds / 3600);
        }
        /// <summary>
        /// Inserts one LatLongDetails row with path, coordinates, date as yyyy-MM-dd, source path
        /// and account id. An empty date falls back to the file's creation time. Any failure, such
        /// as unparsable date text, is swallowed, so the file stays unrecorded and a later pass
        /// tries again.
        /// </summary>
        private void insertLatLongDateIntoDB(string fileName, string lat, string lon, string ImgDate, string sourceFolderFullPath, string sourceAct_id)
        {

            string query = "";
            try
            {
                if (ImgDate != "")
                {
                    // Convert.ToDateTime parses the EXIF date text with the current culture before
                    // it is reformatted.
                    query = "INSERT INTO LatLongDetails (FileName, Lat,Lon,Img_Date,sourceFolderFullPath,sourceAccount_id) VALUES ('" + sqlValue(fileName) + "','" + sqlValue(lat) + "','" + sqlValue(lon) + "','" + Convert.ToDateTime(ImgDate).ToString("yyyy-MM-dd") + "','" + sqlValue(sourceFolderFullPath) + "','" + sqlValue(sourceAct_id) + "')";
                    int result = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                }
                else
                {
                    // For a downloaded file, the creation time is when it was written locally, not
                    // when the photo was taken.
                    FileInfo objInfo = new FileInfo(fileName);
                    DateTime objCreationTime = objInfo.CreationTime;

                    query = "INSERT INTO LatLongDetails (FileName, Lat,Lon,Img_Date,sourceFolderFullPath,sourceAccount_id) VALUES ('" + sqlValue(fileName) + "','" + sqlValue(lat) + "','" + sqlValue(lon) + "','" + Convert.ToDateTime(objCreationTime).ToString("yyyy-MM-dd") + "','" + sqlValue(sourceFolderFullPath) + "','" + sqlValue(sourceAct_id) + "')";
                    int result = pbmSqliteHelper.insertDeleteUpdateQuery(query);
                }
            }
            catch (Exception ex) { }
        }

        private bool IsFileLocked(string filename)
        {
            FileInfo file = new FileInfo(filename);
            FileStream stream = null;

            try
            {
                stream = file.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite);
            }
            catch (IOException)
            {
                //the file is unavailable because it is:
                //still being written to
                //or being processed by another thread
                //or does not exist (has already been processed)
                return true;
            }
            finally
            {
                if (stream != null)
                    stream.Close();
            }

            //file is not locked
            
            return false;
        }

        #endregion
    }
}
