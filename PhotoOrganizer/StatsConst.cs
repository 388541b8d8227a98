/*
 * Holds the application's shared static state and its data plumbing: a local SQLite catalogue of
 * folders, sources and photo locations, and a remote account service reached by form-encoded HTTP
 * POSTs. Folder scanning runs from GetLatLongDateTimeAndInsertIntoDb, which reads EXIF GPS and
 * capture date for each new file and inserts a row, to GetDistinctLattitudeAddressInsert, which
 * reverse-geocodes each distinct latitude through Google's geocoding service and writes city,
 * state and country back. Every remote account call goes through httpResponseFun. Select replies
 * are unwrapped into a DataTable by stripping the success envelope, and updates go through
 * updateDatabase. Nearly every method catches all exceptions and falls back to false, an empty
 * string, null or zeros, so failures show up only as missing data.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.SQLite;
using System.Linq;
using System.Text;
using FlickrNet;
using System.Windows;
using System.Windows.Controls;
using System.IO;
using System.Windows.Shell;
using System.Data;
using System.Xml;
using System.Net;
using ExifLib;
using System.Xml.Linq;
using System.Windows.Forms;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Web;
using Formatting = Newtonsoft.Json.Formatting;

namespace Organizer
{
    /// <summary>
    /// Every member is static, so all callers share one copy of these fields for the life of the
    /// process.
    /// </summary>
    public static class StatsConst
    {
        public static bool showExceptionMessage = false;
        public static bool IsFolderOrganizing = false;
        public static string GoogleEmail = "";
        public static string FacebookEmail = "";

        /// <summary>
        /// Target of every httpResponseFun call; each request is a POST to this address with a
        /// form-encoded body.
        /// </summary>
        public static string pbmEndpoint = "https://api.photoservice.example/json_api.php";
        /// <summary>
        /// Sent verbatim as the first field of each request body, so it must already be in
        /// name=value form; httpResponseFun appends the other fields after it with ampersands.
        /// </summary>
        public static string pbmKey = "key=YOUR_API_KEY";

        public static string Organizer_UserEmail = "";
        public static string userCurrentPlan = "";
        public static string directoryPath_SaveToLocal = "";

        public static Dictionary<string, int> dict_runtimeFolderAndCount = new Dictionary<string, int>();

        //------------ for swipe dragging => two card type folders ---------
        public static bool closedByCrossButton = false;
        public static bool createdCustomAndPanelClose = false;
        /// <summary>
        /// These WPF elements are created when the class is first touched, so that first access
        /// must come from an STA thread such as the UI thread; the elements then belong to that
        /// thread's dispatcher and are shared by every screen that uses them.
        /// </summary>
        public static WrapPanel wrap_loc = new WrapPanel();
        public static WrapPanel wrap_global = new WrapPanel();

        public static Image temp_arrowIcon_date = new Image();
        public static Image temp_arrowIcon_place = new Image();
        public static Image temp_arrowIcon_custom = new Image();

        public static WrapPanel dynamicWrapPanel_dateView = new WrapPanel();
        public static WrapPanel dynamicWrapPanel_placeView = new WrapPanel();
        public static WrapPanel dynamicWrapPanel_customView = new WrapPanel();

        public static bool dateChildrenAdded = false;
        public static bool placeChildrenAdded = false;
        public static StackPanel stkpnl_AllPhotoControls = new StackPanel();
        public static int countUC_date = 0;
        public static int countUC_place = 0;
        public static int countUC_custom = 0;

        //---------------------- for pagination -------------------
        public static int totalPhotosInFolder = 0;
        public static int items_per_page = 50;
        public static int currentPageIndex = 0;
        public static int total_page = 0;

        public static bool ImageAddCustomClicked = false;
        public static StackPanel stackPanel_customFolders = new StackPanel();

        public static int track_city_selected = 0;
        public static string track_last_selectedCity = "";

        public static ObservableCollection<string> list_ofCity = new ObservableCollection<string>();
        public static List<string> listOfPhotosRquired = new List<string>();
        public static Grid gridOLD_uc_AddCustom = new Grid();

        /// <summary>
        /// Read by FlickrConnection each time it builds a client.
        /// </summary>
        public static string flickr_ApiKey = "YOUR_FLICKR_API_KEY";
        public static string flickr_SharedSecret = "YOUR_FLICKR_SHARED_SECRET";
        public static string Smugmug_CONSUMER_KEY = "YOUR_SMUGMUG_CONSUMER_KEY";
        public static string Smugmug_CONSUMER_SECRET = "YOUR_SMUGMUG_CONSUMER_SECRET";

        public static string RespToken_Smg = "";
        public static string RespSecret_Smg = "";

        public static string Flickr_User_Name = "";
        public static string Flickr_User_ID = "";
        public static string Flickr_User_Token = "";
        public static string Smugmug_User_Name = "";
        public static string Smugmug_User_ID = "";
        public static string Clicked_FolderName = "";
        public static string DirectorySelected = "";

        public static string Clicked_FolderName_UC2 = "";
        public static string DirectorySelected_UC2 = "";

        /// <summary>
        /// Resolves to a folder under the roaming application-data directory; because the combined
        /// path ends with a backslash, FullName keeps the trailing separator, so callers can append
        /// a file name directly.
        /// </summary>
        public static string Organizer_MasterFolder =
           new DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + @"\Contoso Labs\Organizer\").FullName;
        public static string UserSelectedDestinationFolder_name = "";
        public static string UserSelectedDestinationFolder_path = "";
        /// <summary>
        /// Captures the reference held by pbmSqliteHelper.conForInsert when this class is
        /// initialized; if the helper later assigns a different connection, this field still points
        /// at the old one.
        /// </summary>
        public static SQLiteConnection conForInsert = pbmSqliteHelper.conForInsert;

        public static bool combx_changedByUser = false;
        public static double photoAngle = 0;
        public static StackPanel stkpnl = new StackPanel();
        public static string Directory_ForMovingFiles = "";
        public static List<string> listOfFiles = new List<string>();

        public static StackPanel stkpnl_UC_AddNEwFolder = new StackPanel();

        /// <summary>
        /// Set by getFlickrSmugmugOrganizerCount, which zeroes them first and then fills them from
        /// the remote sums.
        /// </summary>
        public static int flickr_ph_total = 0;
        public static int flickr_vd_total = 0;
        public static int smugmug_ph_total = 0;
        public static int smugmug_vd_total = 0;
        public static int organizer_ph_total = 0;

        public static int flickr_ph_total_update = 0;
        public static int flickr_vd_total_update = 0;
        public static int smugmug_ph_total_update = 0;
        public static int smugmug_vd_total_update = 0;
        public static int organizer_ph_total_update = 0;

        /// <summary>
        /// Returns a new FlickrNet client on each call, built from the API key and shared secret
        /// only; no user token is set on it here.
        /// </summary>
        public static FlickrNet.Flickr FlickrConnection()
        {

            Flickr f = new Flickr(flickr_ApiKey, flickr_SharedSecret);
            return f;
        }

        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL string literal, for
        /// example it's becomes it''s; null becomes an empty string rather than throwing.
        /// </summary>
        private static string sqlEscape(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Treats a file as catalogued if LatLongDetails has a row with exactly this FileName; a
        /// failing query counts as not found, so the caller will try to catalogue the file again.
        /// </summary>
        public static bool CheckFileExistOrNot(string fileName)
        {
            try
            {
                string sqlQule = @"select FileName from LatLongDetails where FileName='" + sqlEscape(fileName) + "'";
                Object o = pbmSqliteHelper.scalarQuery(sqlQule);
                if (o == null)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Inserts one FolderAccountDetails row unless checkFolderOrAccountExist finds a match,
        /// returning false for a duplicate or any exception. An empty user_id selects the
        /// three-column insert for local folders; any other value, including null, writes the full
        /// account row with its tokens. The method returns true once the insert is sent, whatever
        /// count pbmSqliteHelper reports.
        /// </summary>
        public static bool addFolderAccountDetailsIntoDB(string added_type, string folderOrUserName, string added_folderPath, string account_type, string user_id, string access_token, string auth_token, string auth_token_secret)
        {
            string sql = "";
            int i = 0;
            try
            {

                // The duplicate test depends on added_type: FOLDER compares the path, ACCOUNT
                // compares user_id, and any other type never matches, so such rows are always
                // inserted.
                if (!checkFolderOrAccountExist(added_folderPath, added_type, user_id))
                {
                    if (user_id == "")
                    {
                        // These two values are quoted inline rather than through sqlEscape, so a
                        // null name or path throws here and the method returns false.
                        sql = "INSERT INTO FolderAccountDetails (added_type, folderOrUser_name,added_folderPath) VALUES ('" + sqlEscape(added_type) + "','" + folderOrUserName.Replace("'", "''") + "','" + added_folderPath.Replace("'", "''") + "')";
                    }
                    else
                    {
                        sql = "INSERT INTO FolderAccountDetails (added_type, folderOrUser_name,added_folderPath,account_type,user_id,access_token,auth_token,auth_token_secret) VALUES ('" + sqlEscape(added_type) + "','" + folderOrUserName.Replace("'", "''") + "','" + added_folderPath.Replace("'", "''") + "','" + sqlEscape(account_type) + "','" + sqlEscape(user_id) + "','" + sqlEscape(access_token) + "','" + sqlEscape(auth_token) + "','" + sqlEscape(auth_token_secret) + "')";
                    }
                    i = pbmSqliteHelper.insertDeleteUpdateQuery(sql);
                    return true;
                }
                else { return false; }
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Follows the same pattern as addFolderAccountDetailsIntoDB for the SourcesAndDestinations
        /// table, but it reports nothing: duplicates and failures are both silent.
        /// </summary>
        public static void addSourceOrDestination(string type, string fullPath, string userID, string userName)
        {
            string sql = "";
            int i = 0;
            try
            {
                if (!checkSourceOrDestinationExist(type, fullPath, userID))
                {
                    // An empty userID stores a plain path entry; any other value also stores the
                    // user id and name.
                    if (userID == "")
                    {
                        sql = "INSERT INTO SourcesAndDestinations (type, fullPath) VALUES ('" + sqlEscape(type) + "','" + sqlEscape(fullPath) + "')";
                    }
                    else
                    {
                        sql = "INSERT INTO SourcesAndDestinations (type, fullPath,userId,userName) VALUES ('" + sqlEscape(type) + "','" + sqlEscape(fullPath) + "','" + sqlEscape(userID) + "','" + sqlEscape(userName) + "')";
                    }
                    i = pbmSqliteHelper.insertDeleteUpdateQuery(sql);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// The type is matched case-insensitively here, but the SQL compares the stored type
        /// exactly as passed, so SOURCE and Source look for different rows. SOURCE and DESTINATION
        /// need both path and type to match, ACCOUNT matches on userId alone whatever the stored
        /// type, and any other type returns false. A null type throws and also returns false.
        /// </summary>
        public static bool checkSourceOrDestinationExist(string type, string fullPath, string userID)
        {
            try
            {
                Object o = null;
                if (type.ToUpper() == "SOURCE")
                {
                    string sqlQule = @"select fullPath from SourcesAndDestinations where fullPath='" + sqlEscape(fullPath) + "' and type='" + sqlEscape(type) + "'";
                    o = pbmSqliteHelper.scalarQuery(sqlQule);
                }
                else if (type.ToUpper() == "ACCOUNT")
                {
                    string sqlQule = @"select userId from SourcesAndDestinations where userId='" + sqlEscape(userID) + "'";
                    o = pbmSqliteHelper.scalarQuery(sqlQule);
                }
                else if (type.ToUpper() == "DESTINATION")
                {
                    string sqlQule = @"select fullPath from SourcesAndDestinations where fullPath='" + sqlEscape(fullPath) + "' and type='" + sqlEscape(type) + "'";
                    o = pbmSqliteHelper.scalarQuery(sqlQule);
                }
                if (o == null)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Returns true only when a FOLDER path or an ACCOUNT user_id is already stored; other
        /// types, a null type and query errors all return false.
        /// </summary>
        public static bool checkFolderOrAccountExist(string added_folderPath, string type, string userId)
        {
            try
            {
                Object o = null;
                if (type.ToUpper() == "FOLDER")
                {
                    string sqlQule = @"select added_folderPath from FolderAccountDetails where added_folderPath='" + sqlEscape(added_folderPath) + "'";
                    o = pbmSqliteHelper.scalarQuery(sqlQule);
                }
                else if (type.ToUpper() == "ACCOUNT")
                {
                    string sqlQule = @"select user_id from FolderAccountDetails where user_id='" + sqlEscape(userId) + "'";
                    o = pbmSqliteHelper.scalarQuery(sqlQule);
                }
                if (o == null)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Walks baseFolderPath and every subfolder. For each file not yet in LatLongDetails, it
        /// reads the GPS coordinates and capture date and inserts a row tagged with
        /// addedFolderPath. Each file runs in its own try block, so a file that cannot be read is
        /// skipped without stopping the scan. Reverse geocoding runs once at the end, and only if
        /// at least one uncatalogued file was met.
        /// </summary>
        public static void GetLatLongDateTimeAndInsertIntoDb(string baseFolderPath, string addedFolderPath)
        {
            try
            {
                int newFilesCount = 0;
                // GetFiles with AllDirectories builds the full list before the loop starts; if any
                // subfolder cannot be read it throws, and the outer catch then ends the scan with
                // nothing inserted.
                string[] files = Directory.GetFiles(baseFolderPath, "*", SearchOption.AllDirectories);
                foreach (string filename in files)
                {
                    try
                    {
                        if (!CheckFileExistOrNot(filename))
                        {
                            // Counted before the EXIF reads, so a file that then fails still
                            // triggers geocoding.
                            newFilesCount++;
                            double[] exiflatlong = GetLatLongFromImage(filename);
                            Uri u_latLong = new Uri(filename);
                            ExifMetaInfo ex_info_latlong = new ExifMetaInfo(u_latLong);
                            // The date travels as text and insertLatLongDateIntoDB parses it back
                            // with Convert.ToDateTime; if that parse fails the file gets no row
                            // and is retried on the next scan.
                            string imgCreateDate = ex_info_latlong.DateImageTaken.ToString();

                            if (exiflatlong != null)
                            {
                                string lat = (exiflatlong[0].ToString());
                                string lon = (exiflatlong[1].ToString());

                                insertLatLongDateIntoDB(filename, lat, lon, imgCreateDate, addedFolderPath);
                            }
                            else
                            {
                                // Files without a complete set of GPS tags are still catalogued,
                                // with empty Lat and Lon, so they keep their date and are not read
                                // again on later scans.
                                insertLatLongDateIntoDB(filename, "", "", imgCreateDate, addedFolderPath);
                            }
                        }

                    }
                    catch (Exception e)
                    {
                    }

                }
                if (newFilesCount > 0)//found some new files then only call
                {
                    GetDistinctLattitudeAddressInsert();
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Reverse-geocodes each distinct latitude in LatLongDetails and writes the resulting
        /// address and its parts back to every row with that latitude. The longitude sent is the
        /// single value scalarQuery returns for that latitude, so rows sharing a latitude share one
        /// address. Each latitude has its own try block, so one failed lookup does not stop the
        /// others.
        /// </summary>
        public static void GetDistinctLattitudeAddressInsert()
        {
            DataTable dt_DistinctLatLong = new DataTable();
            string city = "";
            string state = "";
            string country = "";
            try
            {
                // Selects every distinct latitude, including ones already geocoded and the empty
                // value stored for files without GPS, so each run looks all of them up again.
                string sql_DistinctLatLong = @"SELECT distinct((Lat))  FROM LatLongDetails";
                dt_DistinctLatLong = pbmSqliteHelper.readerQuery(sql_DistinctLatLong);
                if (dt_DistinctLatLong.Rows.Count > 0)
                {
                    for (int i = 0; i < dt_DistinctLatLong.Rows.Count; i++)
                    {
                        try
                        {
                            string sql_Lon = @"select Lon from LatLongDetails where Lat ='" + sqlEscape(dt_DistinctLatLong.Rows[i]["Lat"].ToString()) + "'";
                            Object o_Lon = pbmSqliteHelper.scalarQuery(sql_Lon);
                            // getAddress takes longitude first, then latitude.
                            string address = getAddress(o_Lon.ToString(), dt_DistinctLatLong.Rows[i]["Lat"].ToString());

                            // getAddress yields up to three comma-separated parts, such as
                            // County,Region,Country. Three or more parts fill city, state and
                            // country; two leave country empty; one, including the empty string
                            // returned on failure, goes entirely into city. Split always yields at
                            // least one element, so the last branch catches every remaining case.
                            if (address.Split(',').Length > 2)
                            {
                                city = address.Split(',')[0];
                                state = address.Split(',')[1];
                                country = address.Split(',')[2];

                                // Overwrites any earlier address on every row whose Lat text
                                // equals this latitude.
                                string sql_UPDATE = @"update LatLongDetails set Address ='" + sqlEscape(address) + "', City='" + sqlEscape(city) + "', State='" + sqlEscape(state) + "', Country='" + sqlEscape(country) + "' where Lat= '" + sqlEscape(dt_DistinctLatLong.Rows[i]["Lat"].ToString()) + "'";
                                int i_LatLng = pbmSqliteHelper.insertDeleteUpdateQuery(sql_UPDATE);
                            }
                            else if (address.Split(',').Length > 1)
                            {
                                city = address.Split(',')[0];
                                state = address.Split(',')[1];
                                country = "";

                                string sql_UPDATE = @"update LatLongDetails set Address ='" + sqlEscape(address) + "', City='" + sqlEscape(city) + "', State='" + sqlEscape(state) + "', Country='" + sqlEscape(country) + "' where Lat= '" + sqlEscape(dt_DistinctLatLong.Rows[i]["Lat"].ToString()) + "'";
                                int i_LatLng = pbmSqliteHelper.insertDeleteUpdateQuery(sql_UPDATE);
                            }
                            else if (address.Split(',').Length > 0)
                            {
                                city = address.Split(',')[0];
                                state = "";
                                country = "";

                                string sql_UPDATE = @"update LatLongDetails set Address ='" + sqlEscape(address) + "', City='" + sqlEscape(city) + "', State='" + sqlEscape(state) + "', Country='" + sqlEscape(country) + "' where Lat= '" + sqlEscape(dt_DistinctLatLong.Rows[i]["Lat"].ToString()) + "'";
                                int i_LatLng = pbmSqliteHelper.insertDeleteUpdateQuery(sql_UPDATE);
                            }

                        }
                        catch (Exception) { }
                    }
                }
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Calls Google's reverse-geocoding XML endpoint and builds a string from the components
        /// typed administrative_area_level_2, administrative_area_level_1 and country, in document
        /// order, each followed by a comma except the country. It returns as soon as a country is
        /// appended. If no component is a country, it returns the pieces gathered from all results,
        /// ending in a comma. ZERO_RESULTS gives an empty string, and any other failure returns
        /// what has been built so far.
        /// </summary>
        public static string getAddress(string lon, string lat)
        {
            StringBuilder strBuilder = new StringBuilder();
            XmlDocument doc = new XmlDocument();
            try
            {
                string apiKey = "YOUR_GOOGLE_MAPS_API_KEY";
                // Commas in the coordinates become dots because the callers format doubles with
                // the current culture, which may use a comma as the decimal separator; the service
                // expects dots.
                doc.Load("https://maps.googleapis.com/maps/api/geocode/xml?key=" + apiKey + "&latlng=" + lat.Replace(',', '.') + "," + lon.Replace(',', '.') + "&sensor=false");

                XmlNode Statusnode = doc.SelectSingleNode("//GeocodeResponse/status");
                // Only ZERO_RESULTS is tested. Any other non-OK status has no result nodes, so the
                // loop adds nothing and an empty string comes back; a reply with no status node
                // throws and also ends in the catch.
                if (Statusnode.InnerText == "ZERO_RESULTS")
                {
                    return "";
                }
                else
                {
                    Statusnode = doc.SelectSingleNode("//GeocodeResponse/result/formatted_address");
                    string strLongName = "";
                    string ptry = "";
                    string strType = "";
                    bool flag = false;
                    // Components are gathered from every result in the reply, not only the first,
                    // and are handled in document order.
                    XmlNodeList xnList = doc.SelectNodes("//GeocodeResponse/result/address_component");
                    foreach (XmlNode xn in xnList)
                    {
                        try
                        {
                            strLongName = xn["long_name"].InnerText;
                            ptry = xn["short_name"].InnerText;
                            // Only the first type element of a component is read, so a component
                            // whose first listed type is not one of the three cases below falls to
                            // the default and is skipped.
                            strType = xn["type"].InnerText;
                            flag = true;
                            switch (strType)
                            {
                                case "administrative_area_level_2":  //city
                                    strBuilder.Append(strLongName).Append(",");
                                    break;
                                case "administrative_area_level_1": 	//State
                                    strBuilder.Append(strLongName).Append(",");
                                    break;
                                case "country":         //Country
                                    strBuilder.Append(strLongName);
                                    return strBuilder.ToString();
                                default: flag = false;
                                    break;
                            }
                        }
                        catch (Exception e)
                        {
                            // A component missing a long_name, short_name or type element throws
                            // here, and the partial string is returned instead of moving on to the
                            // next component.
                            return strBuilder.ToString();
                        }
                    } //end for loop
                }
                return strBuilder.ToString();
            }
            catch (Exception) { return strBuilder.ToString(); }
        }

        /// <summary>
        /// Returns {latitude, longitude} in signed decimal degrees, or null unless all four GPS
        /// tags are present: both coordinates and both hemisphere references. Each coordinate is
        /// read as three values, degrees, minutes and seconds. The reader is disposed on both
        /// return paths; an exception from ExifReader propagates to the caller.
        /// </summary>
        public static double[] GetLatLongFromImage(string imagePath)
        {
            ExifReader reader = new ExifReader(imagePath);
            double[] gpsLatitude, gpsLongitude;
            string latitudeRef, longitudeRef;
            if (reader.GetTagValue<double[]>(ExifTags.GPSLatitude, out gpsLatitude) &&
                reader.GetTagValue<double[]>(ExifTags.GPSLongitude, out gpsLongitude) &&
                reader.GetTagValue<string>(ExifTags.GPSLatitudeRef, out latitudeRef) &&
                reader.GetTagValue<string>(ExifTags.GPSLongitudeRef, out longitudeRef))
            {
                double latitude = ConvertDegreeAngleToDouble(gpsLatitude[0], gpsLatitude[1], gpsLatitude[2], latitudeRef);
                double longitude = ConvertDegreeAngleToDouble(gpsLongitude[0], gpsLongitude[1], gpsLongitude[2], longitudeRef);
                reader.Dispose();
                return new double[] { latitude, longitude};
            }
            reader.Dispose();
            return null;
        }

        /// <summary>
        /// Negates the value for the southern and western hemispheres; any other reference,
        /// including lowercase or null, leaves it positive. For example, 33, 52, 4 with S gives 33
        /// + 0.8667 + 0.0011, about -33.8678.
        /// </summary>
        public static double ConvertDegreeAngleToDouble(double degrees, double minutes, double seconds, string latLongRef)
        {
            double result = ConvertDegreeAngleToDouble(degrees, minutes, seconds);
            if (latLongRef == "S" || latLongRef == "W")
            {
                result *= -1;
            }
            return result;
        }
        /// <summary>
        /// Minutes count as 1/60 and seconds as 1/3600 of a degree: 40, 26, 46 gives 40 + 0.4333 +
        /// 0.0128 = 40.4461.
        /// </summary>
        public static double ConvertDegreeAngleToDouble(double degrees, double minutes, double seconds)
        {
            return degrees + (minutes / 60) + (seconds / 3600);
        }
        /// <summary>
        /// Stores one catalogue row with the date written as yyyy-MM-dd, which sorts correctly as
        /// text. Convert.ToDateTime parses with the current culture; if it throws, for example on
        /// an empty date, no row is written and the file counts as new again on the next scan.
        /// </summary>
        private static void insertLatLongDateIntoDB(string fileName, string lat, string lon, string ImgDate, string sourceFolderFullPath)
        {
            string sql = "";
            try
            {
                sql = "INSERT INTO LatLongDetails (FileName, Lat,Lon,Img_Date,sourceFolderFullPath) VALUES ('" + sqlEscape(fileName) + "','" + sqlEscape(lat) + "','" + sqlEscape(lon) + "','" + Convert.ToDateTime(ImgDate).ToString("yyyy-MM-dd") + "','" + sqlEscape(sourceFolderFullPath) + "')";
                int i = pbmSqliteHelper.insertDeleteUpdateQuery(sql);
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Reports a file as locked when opening it for read and write, with shared read/write
        /// access, raises an IOException. A missing file also raises an IOException subtype and so
        /// counts as locked, while an access-denied error is not an IOException and propagates. The
        /// stream is opened only as a test and is closed in the finally block.
        /// </summary>
        private static bool IsFileLocked(string filename)
        {
            FileInfo file = new FileInfo(filename);
            FileStream stream = null;
            try
            {
                stream = file.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite);
            }
            catch (IOException) { return true; }
            finally
            {
                if (stream != null) stream.Close();
            }
            return false;
        }

        //---------- user mgnt -------
        public static void insertNewUserIntoDB(string loginEmail, string appName, string platform, string plan)
        {
            // Registers the user in the uploader_Register table. For insert calls the column
            // values travel in diWhere, which is passed as httpResponseFun's selectData and so
            // lands in the data field, while the empty diData fills wh. The reply is discarded, so
            // the caller cannot tell whether registration succeeded.
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", loginEmail);
                diWhere.Add("appName", appName);
                diWhere.Add("platform", platform);
                diWhere.Add("plan", plan);

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("insert", "0", @"uploader_Register", str_loginInfo_data, str_loginInfo_where);
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Returns the stored Organizer_paid_windows value for the email, or an empty string when
        /// the user is not found, the service is unreachable or the reply cannot be parsed.
        /// </summary>
        public static string getUserPaidOrFree(string email)
        {
            string result = "";
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", email);
                diData.Add("Organizer_paid_windows", "");

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("select", "0", @"pic_pbmTUser", str_loginInfo_where, str_loginInfo_data);
                // Unwraps the reply by deleting the success prefix and the final character, its
                // closing brace, so {"status":"success","data":[{...}]} becomes [{...}], which
                // Json.NET reads as a DataTable. Any other reply shape fails to parse. An empty
                // reply makes Remove throw because its length is zero. Both cases end in the
                // catch.
                string s1 = s.Replace("{\"status\":\"success\",\"data\":", string.Empty);
                string s2 = s1.Remove(s1.Length - 1, 1);
                DataTable d = JsonConvert.DeserializeObject<DataTable>(s2);
                if (d.Rows.Count > 0)
                {
                    result = d.Rows[0]["Organizer_paid_windows"].ToString();
                }
                return result;
            }
            catch (Exception) { return result; }
        }

        /// <summary>
        /// Makes sure the email has both a user row and an account-details row. If pic_pbmTUser
        /// knows the email, the method sets organizer_windows to 1 and creates a
        /// singleUploader_accountDetails row for its loginId when none exists. If the email is
        /// unknown, it registers the email in uploader_Register and creates no pic_pbmTUser row.
        /// </summary>
        public static void verifyUserAndFix(string email, string appName, string platform, string plan)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", email);
                diData.Add("loginId", "");

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("select", "0", @"pic_pbmTUser", str_loginInfo_where, str_loginInfo_data);
                string s1 = s.Replace("{\"status\":\"success\",\"data\":", string.Empty);
                string s2 = s1.Remove(s1.Length - 1, 1);
                DataTable d = JsonConvert.DeserializeObject<DataTable>(s2);
                if (d.Rows.Count > 0)//found email in main db
                {
                    updateExistingUserInMainDB(email);

                    Dictionary<string, string> diWhere1 = new Dictionary<string, string>();
                    Dictionary<string, string> diData1 = new Dictionary<string, string>();

                    diWhere1.Add("user_id", d.Rows[0]["loginId"].ToString());
                    diData1.Add("id", "");

                    var str_loginInfo_where1 = JsonConvert.SerializeObject(diWhere1, Formatting.Indented);
                    var str_loginInfo_data1 = JsonConvert.SerializeObject(diData1, Formatting.Indented);

                    string s3 = httpResponseFun("select", "0", @"singleUploader_accountDetails", str_loginInfo_where1, str_loginInfo_data1);
                    string s4 = s3.Replace("{\"status\":\"success\",\"data\":", string.Empty);
                    string s5 = s4.Remove(s4.Length - 1, 1);
                    DataTable d1 = JsonConvert.DeserializeObject<DataTable>(s5);
                    // An existing account row needs no change.
                    if (d1.Rows.Count > 0)
                    {
                    }
                    else
                    {
                        insertNewUserIntoDB_AccountTable(email);
                    }
                }
                else
                {
                    insertNewUserIntoDB(email, appName, platform, plan);
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Creates the pic_pbmTUser row with organizer_windows set to 1 and then the matching
        /// account row. The order matters because insertNewUserIntoDB_AccountTable looks up the new
        /// row's loginId and inserts nothing if that lookup finds no row. appName, platform and
        /// plan are accepted but not sent.
        /// </summary>
        public static void insertNewUserIntoDB_UserTable(string loginEmail, string appName, string platform, string plan)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", loginEmail);
                diWhere.Add("organizer_windows", "1");

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("insert", "0", @"pic_pbmTUser", str_loginInfo_data, str_loginInfo_where);

                insertNewUserIntoDB_AccountTable(loginEmail);
            }
            catch (Exception) { }
        }
        /// <summary>
        /// The argument is matched against loginEmail. The method looks up that user's loginId and
        /// inserts a singleUploader_accountDetails row with user_id set to it. It makes no
        /// duplicate check, so a caller that must avoid a second row has to test for an existing
        /// one first.
        /// </summary>
        public static void insertNewUserIntoDB_AccountTable(string returnUserId)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", returnUserId);
                diData.Add("loginId", "");

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("select", "0", @"pic_pbmTUser", str_loginInfo_where, str_loginInfo_data);
                string s1 = s.Replace("{\"status\":\"success\",\"data\":", string.Empty);
                string s2 = s1.Remove(s1.Length - 1, 1);
                DataTable d = JsonConvert.DeserializeObject<DataTable>(s2);
                if (d.Rows.Count > 0)
                {
                    Dictionary<string, string> diWhere1 = new Dictionary<string, string>();
                    Dictionary<string, string> diData1 = new Dictionary<string, string>();

                    diWhere1.Add("user_id", d.Rows[0]["loginId"].ToString());

                    var str_loginInfo_where1 = JsonConvert.SerializeObject(diWhere1, Formatting.Indented);
                    var str_loginInfo_data1 = JsonConvert.SerializeObject(diData1, Formatting.Indented);

                    string s3 = httpResponseFun("insert", "0", @"singleUploader_accountDetails", str_loginInfo_data1, str_loginInfo_where1);
                }
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Sets organizer_windows to 1 on the pic_pbmTUser row for this email; the parsed reply is
        /// not used.
        /// </summary>
        public static void updateExistingUserInMainDB(string loginEmail)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", loginEmail);
                diData.Add("organizer_windows", "1");

                JObject dResult = updateDatabase(diWhere, diData, @"pic_pbmTUser");
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Sends one operation to the remote service and returns the raw reply text, or an empty
        /// string on any failure. The body is pbmKey followed by op, ml, tb, data (selectData,
        /// URL-encoded), wh (whereData, URL-encoded) and an empty pbmVersion field. Select and
        /// update callers pass the filter first and the columns second; insert callers swap them so
        /// the column values go in data. op, ml and tb are not encoded, so they must not contain an
        /// ampersand or an equals sign.
        /// </summary>
        public static string httpResponseFun(string op, string ml, string tb, string whereData, string selectData)
        {
            StreamReader objReader = null;
            System.IO.Stream stream = null;
            WebResponse webResp = null;

            string urlVars = pbmKey + "&op=" + op + "&ml=" + ml + "&tb=" + tb + "&data=" + HttpUtility.UrlEncode(selectData) + "&wh=" + HttpUtility.UrlEncode(whereData);
            urlVars = urlVars + "&pbmVersion=";
            string sResult = "";

            try
            {
                WebRequest req = WebRequest.Create(pbmEndpoint);
                req.Method = "POST";
                string output = (urlVars);
                byte[] bytes = System.Text.Encoding.UTF8.GetBytes(output);
                req.ContentType = "application/x-www-form-urlencoded";
                req.ContentLength = bytes.Length;
                // The stream variable first holds the request stream, closed right after writing,
                // and then the response stream, so the finally block only has to close the last
                // one.
                stream = req.GetRequestStream();
                // Send the data.
                stream.Write(bytes, 0, bytes.Length);
                stream.Close();
                webResp = req.GetResponse();

                // WebRequest.Create returns an HttpWebResponse-producing request for an http or
                // https address, so this cast holds; the status and body are echoed to the
                // console.
                Console.WriteLine(((HttpWebResponse)webResp).StatusDescription);
                stream = webResp.GetResponseStream();
                objReader = new StreamReader(stream);
                sResult = objReader.ReadToEnd();
                Console.WriteLine(sResult);
                return sResult;

            }
            catch (Exception)
            {
                return "";
            }
            finally
            {
                // Cleanup the streams and the response.
                if (objReader != null)
                    objReader.Close();
                if (stream != null)
                    stream.Close();
                if (webResp != null)
                    webResp.Close();
            }

        }
        /// <summary>
        /// Overwrites, rather than adds to, organizer_pic_organized_count_windows on the account
        /// row for this email's loginId; nothing is written if the email is unknown.
        /// </summary>
        public static void updateOrganizedPhotoCountInMainDB_Account(string loginEmail, int count)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", loginEmail);
                diData.Add("loginId", "");

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("select", "0", @"pic_pbmTUser", str_loginInfo_where, str_loginInfo_data);
                string s1 = s.Replace("{\"status\":\"success\",\"data\":", string.Empty);
                string s2 = s1.Remove(s1.Length - 1, 1);
                DataTable d = JsonConvert.DeserializeObject<DataTable>(s2);
                if (d.Rows.Count > 0)
                {
                    Dictionary<string, string> diWhere1 = new Dictionary<string, string>();
                    Dictionary<string, string> diData1 = new Dictionary<string, string>();

                    diWhere1.Add("user_id", d.Rows[0]["loginId"].ToString());
                    diData1.Add("organizer_pic_organized_count_windows", count.ToString());

                    JObject dResult = updateDatabase(diWhere1, diData1, @"singleUploader_accountDetails");
                }
            }
            catch (Exception) { }
        }

        /// <summary>
        /// Stores a linked Flickr or SmugMug user name and id on the uploader_Register row matching
        /// the email with appName Organizer and platform Windows. The account name is compared
        /// case-insensitively; any other value leaves diData empty, and an update with no columns
        /// is still sent.
        /// </summary>
        public static void updateAccountInfoInMainDB(string loginEmail, string UserName, string UserID, string account)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", loginEmail);
                diWhere.Add("appName", "Organizer");
                diWhere.Add("platform", "Windows");

                if (account.ToUpper() == "FLICKR")
                {
                    diData.Add("flickrUserName", UserName);
                    diData.Add("flickrUserId", UserID);
                }
                else if (account.ToUpper() == "SMUGMUG")
                {
                    diData.Add("smugmugUserName", UserName);
                    diData.Add("smugmugUserId", UserID);
                }

                JObject dResult = updateDatabase(diWhere, diData, @"uploader_Register");
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Clears the stored Flickr or SmugMug name and id, but only on a row whose stored id
        /// equals UserID, because the id is added to the match conditions; a row linked to a
        /// different id is left as it is.
        /// </summary>
        public static void updateAccountInfoInMainDB_OnRemove(string loginEmail, string UserName, string UserID, string account)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", loginEmail);
                diWhere.Add("appName", "Organizer");
                diWhere.Add("platform", "Windows");

                if (account.ToUpper() == "FLICKR")
                {
                    diWhere.Add("flickrUserId", UserID);
                    diData.Add("flickrUserName", "");
                    diData.Add("flickrUserId", "");
                }
                else if (account.ToUpper() == "SMUGMUG")
                {
                    diWhere.Add("smugmugUserId", UserID);
                    diData.Add("smugmugUserName", "");
                    diData.Add("smugmugUserId", "");
                }

                JObject dResult = updateDatabase(diWhere, diData, @"uploader_Register");
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Sums the per-platform Flickr and SmugMug photo and video counts and the organised-photo
        /// count for the signed-in user. It stores the totals in the static fields and copies them
        /// to that user's pic_pbmTUser row. The totals are zeroed first and assigned only after
        /// every column has parsed, so any failure leaves all five at zero and skips the
        /// write-back.
        /// </summary>
        public static void getFlickrSmugmugOrganizerCount()
        {
            try
            {
                flickr_ph_total = 0;
                flickr_vd_total = 0;
                smugmug_ph_total = 0;
                smugmug_vd_total = 0;
                organizer_ph_total = 0;

                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                // Each key is an SQL sum expression with an alias, sent as a requested column; the
                // aliases are the column names read from the reply below, and the dictionary
                // values stay empty.
                diData.Add("sum(`flickr_pic_count_windows`) as flickrPh_win", "");
                diData.Add("sum(`flickr_pic_count_mac`) as flickrPh_mac", "");
                diData.Add("sum(`flickr_pic_count_ios`) as flickrPh_ios", "");
                diData.Add("sum(`flickr_pic_count_android`) as flickrPh_and", "");
                diData.Add("sum(`flickr_vid_count_windows`) as flickrVd_win", "");
                diData.Add("sum(`flickr_vid_count_mac`) as flickrVd_mac", "");
                diData.Add("sum(`flickr_vid_count_ios`) as flickrVd_ios", "");
                diData.Add("sum(`flickr_vid_count_android`) as flickrVd_and", "");
                diData.Add("sum(`smugmug_pic_count_windows`) as smugmugPh_win", "");
                diData.Add("sum(`smugmug_pic_count_mac`) as smugmugPh_mac", "");
                diData.Add("sum(`smugmug_pic_count_ios`) as smugmugPh_ios", "");
                diData.Add("sum(`smugmug_pic_count_android`) as smugmugPh_and", "");
                diData.Add("sum(`smugmug_vid_count_windows`) as smugmugVd_win", "");
                diData.Add("sum(`smugmug_vid_count_mac`) as smugmugVd_mac", "");
                diData.Add("sum(`smugmug_vid_count_ios`) as smugmugVd_ios", "");
                diData.Add("sum(`smugmug_vid_count_android`) as smugmugVd_and", "");
                diData.Add("sum(`organizer_pic_organized_count_windows`) as organizedTotal", "");

                // An unknown email gives an empty user id, which is still sent as the filter.
                string userIdofUploaderkeynew = getUserIdOfEmail(Organizer_UserEmail);
                diWhere.Add("user_id", userIdofUploaderkeynew);

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("select", "0", @"singleUploader_accountDetails", str_loginInfo_where, str_loginInfo_data);
                string s1 = s.Replace("{\"status\":\"success\",\"data\":", string.Empty);
                string s2 = s1.Remove(s1.Length - 1, 1);
                DataTable d = JsonConvert.DeserializeObject<DataTable>(s2);
                if (d.Rows.Count > 0)
                {
                    // Each total adds the Windows, Mac, iOS and Android sums, for example 3 + 2 +
                    // 0 + 1 = 6. A null sum, as when no rows match, reads as an empty string, so
                    // Convert.ToInt32 throws and the method ends in the catch with zeros.
                    int flickrPh_total = Convert.ToInt32(d.Rows[0]["flickrPh_win"].ToString()) + Convert.ToInt32(d.Rows[0]["flickrPh_mac"].ToString()) +
                        Convert.ToInt32(d.Rows[0]["flickrPh_ios"].ToString()) + Convert.ToInt32(d.Rows[0]["flickrPh_and"].ToString());
                    int flickrVd_total = Convert.ToInt32(d.Rows[0]["flickrVd_win"].ToString()) + Convert.ToInt32(d.Rows[0]["flickrVd_mac"].ToString()) +
                        Convert.ToInt32(d.Rows[0]["flickrVd_ios"].ToString()) + Convert.ToInt32(d.Rows[0]["flickrVd_and"].ToString());
                    int smugmugPh_total = Convert.ToInt32(d.Rows[0]["smugmugPh_win"].ToString()) + Convert.ToInt32(d.Rows[0]["smugmugPh_mac"].ToString()) +
                        Convert.ToInt32(d.Rows[0]["smugmugPh_ios"].ToString()) + Convert.ToInt32(d.Rows[0]["smugmugPh_and"].ToString());
                    int smugmugVd_total = Convert.ToInt32(d.Rows[0]["smugmugVd_win"].ToString()) + Convert.ToInt32(d.Rows[0]["smugmugVd_mac"].ToString()) +
                        Convert.ToInt32(d.Rows[0]["smugmugVd_ios"].ToString()) + Convert.ToInt32(d.Rows[0]["smugmugVd_and"].ToString());

                    int organizedTotal = Convert.ToInt32(d.Rows[0]["organizedTotal"].ToString());

                    flickr_ph_total = flickrPh_total;
                    flickr_vd_total = flickrVd_total;
                    smugmug_ph_total = smugmugPh_total;
                    smugmug_vd_total = smugmugVd_total;
                    organizer_ph_total = organizedTotal;

                    Dictionary<string, string> diWhere1 = new Dictionary<string, string>();
                    Dictionary<string, string> diData1 = new Dictionary<string, string>();

                    diWhere1.Add("loginEmail", Organizer_UserEmail);

                    diData1.Add("flickr_photo_count", flickr_ph_total.ToString());
                    diData1.Add("flickr_video_count", flickr_vd_total.ToString());
                    diData1.Add("smugmug_photo_count", smugmug_ph_total.ToString());
                    diData1.Add("smugmug_video_count", smugmug_vd_total.ToString());
                    diData1.Add("organizer_photo_count", organizer_ph_total.ToString());

                    JObject dResult = updateDatabase(diWhere1, diData1, @"pic_pbmTUser");
                }
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Returns the loginId of the pic_pbmTUser row for this email, or an empty string when no
        /// row is found or the request or parse fails.
        /// </summary>
        public static string getUserIdOfEmail(string email)
        {
            try
            {
                Dictionary<string, string> diWhere = new Dictionary<string, string>();
                Dictionary<string, string> diData = new Dictionary<string, string>();

                diWhere.Add("loginEmail", email);
                diData.Add("loginId", "");

                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("select", "0", @"pic_pbmTUser", str_loginInfo_where, str_loginInfo_data);
                string s1 = s.Replace("{\"status\":\"success\",\"data\":", string.Empty);
                string s2 = s1.Remove(s1.Length - 1, 1);
                DataTable d = JsonConvert.DeserializeObject<DataTable>(s2);
                if (d.Rows.Count > 0)
                {
                    return d.Rows[0]["loginId"].ToString();
                }
                else
                {
                    return "";
                }
            }
            catch (Exception) { return ""; }
        }

        /// <summary>
        /// Serialises the filter and column dictionaries, sends an update for tblName and parses
        /// the reply as a JSON object. An empty or malformed reply makes JObject.Parse throw, and
        /// the method then returns null; the callers in this class ignore the result.
        /// </summary>
        public static JObject updateDatabase(Dictionary<string, string> diWhere, Dictionary<string, string> diData, string tblName)
        {
            try
            {
                var str_loginInfo_where = JsonConvert.SerializeObject(diWhere, Formatting.Indented);
                var str_loginInfo_data = JsonConvert.SerializeObject(diData, Formatting.Indented);

                string s = httpResponseFun("update", "0", @tblName, str_loginInfo_where, str_loginInfo_data);
                return JObject.Parse(s);
            }
            catch (Exception) { return null; }
        }

        //===================== logging =========================
        public static void postToLogentries(string token, string message)
        {
            try
            {
                // The token is appended to the webhook path and selects the log that receives the
                // message.
                var req = WebRequest.Create(@"https://webhook.logentries.com/noformat/logs/" + token);

                req.ContentType = "application/x-www-form-urlencoded";
                req.Method = "POST";

                // ASCII encoding turns each non-ASCII character into a question mark, so accented
                // text reaches the log altered.
                byte[] bytes = System.Text.Encoding.ASCII.GetBytes(message);

                req.ContentLength = bytes.Length;

                Stream os = req.GetRequestStream();
                os.Write(bytes, 0, bytes.Length); //Push it out there
                os.Close();

                // The reply is read and discarded, and both the reader and the response are
                // closed. Any failure, including a network error, is swallowed, so logging never
                // interrupts the caller.
                WebResponse resp = req.GetResponse();
                var sr = new StreamReader(resp.GetResponseStream());
                var results = sr.ReadToEnd().Trim();
                sr.Close();
                resp.Close();
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Token that callers pass to postToLogentries to pick the target log.
        /// </summary>
        public static string token_log_organizer = "YOUR_LOGENTRIES_TOKEN";
        //========================================================
    }
}
