/*
 * Runs the sign-in windows that link Flickr and SmugMug accounts to the organizer, plus a helper
 * that downloads stored photo URLs to disk. For Flickr, FlickrAuthentication clears cookies, gets
 * a frob and opens the authorization page. When a browser reaches the auth or callback page,
 * AuthGetToken trades that frob for user id, token and name, using CalculateUri,
 * CalculateAuthSignature and MD5Hash to build the signed request. For SmugMug, AuthenticateSmugmug
 * gets an OAuth request token and opens the authorize page, and the frame-complete handler swaps
 * it for an access token, checks it and reads the user. Results go through static StatsConst
 * fields into the database and the main window's account list, and then the window closes.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Navigation;
using System.Windows.Shapes;
using System.Data;
using System.ComponentModel;
using FlickrNet;
using System.Net;
using Organizer.OAuth;
using System.IO;
using System.Data.SQLite;
using Facebook;
using System.Runtime.InteropServices;
using System.Xml;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Collections;
using System.Windows.Threading;

namespace Organizer
{
    public partial class webBrowser : Window
    {
        private string url = "";

        /// <summary>
        /// Set to true once either browser reaches a recognised auth or callback page, before the
        /// token exchange runs, so it stays true even if that exchange then throws.
        /// </summary>
        public bool authenticated = false;
        /// <summary>
        /// The owning window, which receives each newly linked account through its
        /// AddNewAccountToList methods.
        /// </summary>
        MainWindow mainWin;
        BackgroundWorker bgw_loadHttpUrl_Flickr;
        BackgroundWorker bgw_loadHttpUrl_Smugmug;
        /// <summary>
        /// Holds the frob from FlickrAuthentication until the callback page is reached, where
        /// AuthGetToken exchanges it; the callback handlers depend on FlickrAuthentication having
        /// run first.
        /// </summary>
        public string tempFlickrOb = "";
        /// <summary>
        /// Receives the query string of the SmugMug callback URL when that page finishes loading.
        /// </summary>
        public String urlToPass = "";
        /// <summary>
        /// Written only by validateFlickr: true whenever any step of the token check threw.
        /// </summary>
        private bool tokenExpired;

        /// <summary>
        /// WinINet option that ends the current browser session, so session cookies held in memory
        /// by the WinINet stack are discarded.
        /// </summary>
        private const int INTERNET_OPTION_END_BROWSER_SESSION = 42;

        /// <summary>
        /// Native WinINet call, used here only with a null handle and no buffer to apply the
        /// session-ending option process-wide.
        /// </summary>
        [DllImport("wininet.dll", SetLastError = true)]
        private static extern bool InternetSetOption(IntPtr hInternet, int
        dwOption, IntPtr lpBuffer, int
        lpdwBufferLength);

        public webBrowser(MainWindow locWin)
        {
            // The XAML controls must exist before anything else, because the Flickr and SmugMug
            // flows later switch the visibility of the two browser grids.
            InitializeComponent();
            try
            {
                mainWin = locWin;

                // Each background worker is wired to its DoWork and completion handlers here;
                // starting one runs its DoWork handler on a thread-pool thread.
                bgw_loadHttpUrl_Flickr = new BackgroundWorker();
                bgw_loadHttpUrl_Flickr.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Flickr_DoWork);
                bgw_loadHttpUrl_Flickr.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Flickr_RunWorkerCompleted);

                bgw_loadHttpUrl_Smugmug = new BackgroundWorker();
                bgw_loadHttpUrl_Smugmug.DoWork += new DoWorkEventHandler(bgw_loadHttpUrl_Smugmug_DoWork);
                bgw_loadHttpUrl_Smugmug.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loadHttpUrl_Smugmug_RunWorkerCompleted);
            }
            catch (Exception e)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(e.ToString());
            }
        }

        public void FlickrAuthentication()
        {
            try
            {
                // Every file in the user's Cookies folder is deleted so the sign-in page cannot
                // reuse an earlier login; a file that is locked or in use is skipped, not
                // reported.
                string[] files = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.Cookies));
                foreach (var file in files)
                {
                    try
                    {
                        File.Delete(file);
                    }
                    catch (Exception) { }
                }

                // Deleting the files does not clear cookies already loaded in memory, so the
                // session is ended as well.
                InternetSetOption(IntPtr.Zero, INTERNET_OPTION_END_BROWSER_SESSION, IntPtr.Zero, 0);

                // The Flickr sign-in runs in the second browser control, so the default one is
                // hidden.
                grid_DfltBrowser.Visibility = Visibility.Collapsed;
                grid_AwsmBrowser.Visibility = Visibility.Visible;

                // The frob must come before the URL, because the auth URL is computed from it, and
                // it is kept in a field for the callback handlers.
                tempFlickrOb = StatsConst.FlickrConnection().AuthGetFrob();

                // Requests delete-level permission, the broadest level this call can ask for.
                String auth_url = StatsConst.FlickrConnection().AuthCalcUrl(tempFlickrOb, AuthLevel.Delete);
                this.Title = "Flickr Authentication";
                webBrowser_Awesomium.Source = new Uri(auth_url);
            }
            catch (Exception b)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(b.ToString());
            }
        }

        private void SuppressScriptErrors(System.Windows.Controls.WebBrowser wb, bool Hide)
        {
            // Reaches the private COM browser behind the WPF WebBrowser through reflection,
            // because the WPF control exposes no Silent property of its own.
            System.Reflection.FieldInfo fiComWebBrowser = typeof(System.Windows.Controls.WebBrowser).GetField("_axIWebBrowser2", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
            // If the framework field is not found, or the COM object has not been created yet, the
            // method returns and script error dialogs stay on.
            if (fiComWebBrowser == null) return;

            object objComWebBrowser = fiComWebBrowser.GetValue(wb);
            if (objComWebBrowser == null) return;

            // Setting Silent on the COM browser stops it from showing script error dialogs for the
            // pages it loads.
            objComWebBrowser.GetType().InvokeMember("Silent", System.Reflection.BindingFlags.SetProperty, null, objComWebBrowser, new object[] { Hide });
        }

        private void webBrowser_Dflt_Navigated(object sender, NavigationEventArgs e)
        {
            try
            {
                System.Windows.Controls.WebBrowser wB = sender as System.Windows.Controls.WebBrowser;
                SuppressScriptErrors(wB, true);

                // Pages are matched by case-insensitive equality on the whole URL, so a query
                // string or a missing trailing slash stops a match.
                string navigatedUri = e.Uri.ToString();
                // Landing on the Flickr home page is matched but deliberately left without action,
                // so the window stays open.
                if (navigatedUri.ToUpper().Equals("http://www.flickr.com/".ToUpper()))
                {
                }
                else if (navigatedUri.ToUpper().Equals("https://www.flickr.com/services/auth/".ToUpper()) || navigatedUri.ToUpper().Equals("http://www.flickr.com/services/auth/".ToUpper())
                    || navigatedUri.ToUpper().Equals("http://www.dravotia.com/".ToUpper()))
                {
                    authenticated = true;

                    // Reaching the auth or callback page means the user has approved access, so
                    // the stored frob can now be exchanged; the result is indexed as id, token,
                    // name.
                    string[] authenticationString = AuthGetToken(tempFlickrOb);
                    StatsConst.Flickr_User_ID = authenticationString[0].ToString();
                    StatsConst.Flickr_User_Token = authenticationString[1].ToString();
                    StatsConst.Flickr_User_Name = authenticationString[2].ToString();

                    // The Flickr user id is the duplicate key: a new id is written to the database
                    // and the main window's list, and a known id only shows a notice.
                    bool result1 = StatsConst.checkFolderOrAccountExist("", "account", StatsConst.Flickr_User_ID);
                    if (!result1)
                    {
                        StatsConst.addFolderAccountDetailsIntoDB("account", StatsConst.Flickr_User_Name, "", "FLICKR", StatsConst.Flickr_User_ID, StatsConst.Flickr_User_Token, "", "");
                        mainWin.AddNewAccountToList(authenticationString[2].ToString(), authenticationString[0].ToString(), "FLICKR", authenticationString[1].ToString(), StatsConst.FlickrConnection());
                        // The shared Flickr connection is given the new token so later calls
                        // through it are signed for this user.
                        StatsConst.FlickrConnection().AuthToken = StatsConst.Flickr_User_Token;
                    }
                    else
                    {
                        MessageBox.Show("Account already added to Organizer.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                    // The window closes whether or not the account was new; an exception before
                    // this point leaves it open.
                    this.Close();
                }
            }
            catch(Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        /// <summary>
        /// Checks the stored Flickr token by calling flickr.auth.checkToken; on success it
        /// refreshes the stored user id and name and returns true, and any exception at any step
        /// returns false.
        /// </summary>
        public bool validateFlickr()
        {
            try
            {
                // Turns off caching and sets the token on the shared connection, so the check
                // reflects the server's current answer and not a cached one.
                initializeFlickrTokenReqBeforeValidateEtc(StatsConst.Flickr_User_Token);

                Flickr flickr_a = new Flickr(StatsConst.flickr_ApiKey, StatsConst.flickr_SharedSecret);
                flickr_a.AuthToken = StatsConst.Flickr_User_Token;

                // An empty string comes back if the URL could not be built; WebRequest.Create then
                // throws, and the catch below reports the token as expired.
                string uri = flickrUserInfo(StatsConst.Flickr_User_Token);

                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(uri);
                HttpWebResponse response = (HttpWebResponse)request.GetResponse();
                StreamReader sr = new StreamReader(response.GetResponseStream());
                string _response = sr.ReadToEnd();
                sr.Close();

                XmlDocument xn = new XmlDocument();
                xn.LoadXml(_response);

                // The XML reply is converted to JSON, where XML attributes become keys with a
                // leading "@", which is why the lookups below read "@nsid" and "@username".
                string xnText = JsonConvert.SerializeXmlNode(xn);
                JObject flickrCheckTokenResp_json = JObject.Parse(xnText);

                // here flickrUserId and flickrUserName are the values retrieved after the completion of authentication. 
                StatsConst.Flickr_User_ID = flickrCheckTokenResp_json["rsp"]["auth"]["user"]["@nsid"].ToString();
                StatsConst.Flickr_User_Name = flickrCheckTokenResp_json["rsp"]["auth"]["user"]["@username"].ToString();

                tokenExpired = false;
            }
            catch (Exception)
            {
                // Exception isn't specific but since we know it’s an access token problem we accept any exception
                tokenExpired = true;
            }

            return !tokenExpired;
        }


        private String flickrUserInfo(string auth_token)
        {
            try
            {
                // Builds the signed checkToken URL from three parameters; CalculateUri adds
                // api_sig, so the dictionary has to be new on each call.
                Dictionary<string, string> parameters = new Dictionary<string, string>();
                parameters.Add("method", "flickr.auth.checkToken");
                parameters.Add("auth_token", auth_token);
                parameters["api_key"] = StatsConst.flickr_ApiKey;

                string method = parameters["method"];
                if (method.StartsWith("flickr.auth") && !method.EndsWith("oauth.checkToken"))
                {
                    if (!string.IsNullOrEmpty(auth_token)) parameters["auth_token"] = auth_token;
                }

                Uri url = null;
                url = CalculateUri(parameters, true);
                return url.ToString();
            }
            catch (Exception)
            {
                return "";
            }
        }

        private void initializeFlickrTokenReqBeforeValidateEtc(string auth_token)
        {
            try
            {
                // Caching is disabled at the library level and on the shared instance, so the
                // token check does not return a stored earlier response.
                Cache.CacheDisabled = true;
                Flickr.CacheDisabled = true;

                StatsConst.FlickrConnection().InstanceCacheDisabled = true;

                StatsConst.FlickrConnection().AuthToken = auth_token;

            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Exchanges a frob for the user's credentials by calling flickr.auth.getToken and returns
        /// an array of nsid, token text and username, in that order, which callers index as 0, 1
        /// and 2.
        /// </summary>
        public string[] AuthGetToken(string frob)
        {

            #region flickrapicalls

            Dictionary<string, string> parameters = new Dictionary<string, string>();
            parameters.Add("method", "flickr.auth.getToken");
            parameters.Add("frob", frob);
            parameters["api_key"] = StatsConst.flickr_ApiKey;

            string method = parameters["method"];

            Uri url = null;
            // The signed URL is built only when a shared secret is set, because the signature
            // starts with that secret.
            if (!String.IsNullOrEmpty(StatsConst.flickr_SharedSecret))
            {
                url = CalculateUri(parameters, true);
            }

            HttpWebRequest request = (HttpWebRequest)WebRequest.Create(url.ToString());
            HttpWebResponse response = (HttpWebResponse)request.GetResponse();
            StreamReader sr = new StreamReader(response.GetResponseStream());
            string _response = sr.ReadToEnd();
            sr.Close();

            XmlDocument xn = new XmlDocument();
            xn.LoadXml(_response);

            string xnText = JsonConvert.SerializeXmlNode(xn);
            JObject taggedPhotos_json = JObject.Parse(xnText);

            #endregion

            // A reply without the auth, user or token nodes makes these lookups throw, and the
            // exception passes to the caller's catch.
            string[] authArray = { taggedPhotos_json["rsp"]["auth"]["user"]["@nsid"].ToString(), taggedPhotos_json["rsp"]["auth"]["token"].ToString(), taggedPhotos_json["rsp"]["auth"]["user"]["@username"].ToString() };
            return authArray;
        }
        #region Authentication

        /// <summary>
        /// Adds api_sig to the caller's dictionary before building the query, so the signature
        /// covers every other parameter but not itself; calling twice with one dictionary throws
        /// because the key already exists.
        /// </summary>
        public Uri CalculateUri(Dictionary<string, string> parameters, bool includeSignature)
        {
            if (includeSignature)
            {
                string apiSig = CalculateAuthSignature(parameters);
                parameters.Add("api_sig", apiSig);
            }

            StringBuilder urlstr = new StringBuilder();
            urlstr.Append("?");
            foreach (KeyValuePair<string, string> kp in parameters)
            {
                // Values are escaped for the URL but signed unescaped, and each pair ends with
                // '&', so the query also ends with one, e.g.
                // "?method=flickr.auth.getToken&frob=abc&api_key=K&api_sig=…&".
                urlstr.AppendFormat(System.Globalization.CultureInfo.InvariantCulture, "{0}={1}&", kp.Key, Uri.EscapeDataString(kp.Value ?? ""));
            }
            // The relative query is resolved against the Flickr REST endpoint, so only the query
            // string varies between calls.
            return new Uri(new Uri("https://api.flickr.com/services/rest/"), new Uri(urlstr.ToString(), UriKind.Relative));
        }

        private string CalculateAuthSignature(Dictionary<string, string> parameters)
        {

            // The signature needs the parameters ordered by name, so they are copied into a sorted
            // list; the source dictionary cannot hold duplicate keys, so Add cannot collide.
            SortedList<string, string> sortedParameters = new SortedList<string, string>();
            foreach (KeyValuePair<string, string> kp in parameters)
            {
                sortedParameters.Add(kp.Key, kp.Value);
            }

            // Secret first, then each name followed by its value with no separators: secret "S"
            // with api_key=k, frob=f, method=m hashes "Sapi_keykfrobfmethodm".
            StringBuilder sb = new StringBuilder(StatsConst.flickr_SharedSecret);
            foreach (KeyValuePair<string, string> kp in sortedParameters)
            {
                sb.Append(kp.Key);
                sb.Append(kp.Value);
            }

            string apiSig = MD5Hash(sb.ToString());
            return apiSig;
        }

        /// <summary>
        /// Returns the MD5 of the UTF-8 bytes as 32 lowercase hex characters, the form Flickr
        /// expects for api_sig.
        /// </summary>
        public string MD5Hash(string data)
        {
            byte[] cipher;
            using (var md5 = new System.Security.Cryptography.MD5CryptoServiceProvider())
            {
                byte[] bytes = Encoding.UTF8.GetBytes(data);
                cipher = md5.ComputeHash(bytes, 0, bytes.Length);
            }

            // BitConverter gives "AB-CD-…", so the dashes are removed and the text lowercased with
            // the invariant culture to get "abcd…".
            return (BitConverter.ToString(cipher).Replace("-", String.Empty).ToLower(System.Globalization.CultureInfo.InvariantCulture));
        }

        #endregion

        //flickrworkers
        private void bgw_loadHttpUrl_Flickr_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                MessageBox.Show("Completed loadFlickrUrl() and Download()...");

            }
            catch (Exception)
            {
            }
        }

        private void bgw_loadHttpUrl_Flickr_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        private void DownloadAndSaveToComputer(string actType, string ActUserId)
        {
            try
            {
                string pathToDl = "";
                // The account type is matched without regard to case; any other type leaves the
                // target folder empty, and creating it throws inside the per-row catch, so no file
                // downloads.
                if (actType.ToUpper() == "FLICKR")
                {
                    pathToDl = "D:\\Organizer\\Flickr";
                }
                else if (actType.ToUpper() == "SMUGMUG")
                {
                    pathToDl = "D:\\Organizer\\Smugmug";
                }

                DataTable dt = new DataTable();

                // Single quotes in both values are doubled before they go into the SQL literals,
                // and a null value is treated as an empty string.
                string query = "Select url from pbmHttpUrl where accountType='" + (actType ?? "").Replace("'", "''") + "' and sourceActUserId='" + (ActUserId ?? "").Replace("'", "''") + "'";
                dt = pbmSqliteHelper.readerQuery(query);

                for (int index = 0; index < dt.Rows.Count; index++)
                {
                    // Each row has its own try, so a bad URL or a failed start skips only that
                    // photo.
                    try
                    {
                        if (System.IO.Directory.Exists(pathToDl))
                        {
                            Uri MyUri = new Uri(dt.Rows[index]["url"].ToString());
                            // The local file name is the last segment of the URL path, so two URLs
                            // that end in the same file name share one file, and only the first
                            // one is fetched.
                            string filename = System.IO.Path.GetFileName(MyUri.LocalPath);
                            string fullPath = System.IO.Path.Combine(pathToDl, filename);

                            // A file that already exists is not downloaded again, which lets the
                            // method be re-run to fill in only missing photos.
                            if (!System.IO.File.Exists(fullPath))
                            {
                                DownloadImageAsynch(dt.Rows[index]["url"].ToString(), fullPath);
                            }
                        }
                        else
                        {
                            // On the first row the folder is created here; later rows then take
                            // the branch above.
                            System.IO.DirectoryInfo di = System.IO.Directory.CreateDirectory(pathToDl);

                            Uri MyUri = new Uri(dt.Rows[index]["url"].ToString());
                            string filename = System.IO.Path.GetFileName(MyUri.LocalPath);
                            string fullPath = System.IO.Path.Combine(pathToDl, filename);

                            if (!System.IO.File.Exists(fullPath))
                            {
                                DownloadImageAsynch(dt.Rows[index]["url"].ToString(), fullPath);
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
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        public void DownloadImageAsynch(string photo_url, string pathToDownload)
        {
            try
            {
                WebClient wClient = new WebClient();
                // The download starts and the method returns at once; only errors raised while
                // starting it reach the catch, because transfer failures go to the client's
                // completion event, which is not handled here.
                wClient.DownloadFileAsync(new Uri(photo_url), pathToDownload);
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        //Smugmug authenticate
        public void AuthenticateSmugmug()
        {
            try
            {
                // SmugMug sign-in also runs in the second browser control.
                grid_DfltBrowser.Visibility = Visibility.Collapsed;
                grid_AwsmBrowser.Visibility = Visibility.Visible;

                string outUrl;
                string parameter;
                OAuthBase oAuth = new OAuthBase();
                try
                {
                    var listUrl = new Uri("https://api.smugmug.com/services/oauth/getRequestToken.mg");

                    var listConsumerKey = StatsConst.Smugmug_CONSUMER_KEY;
                    var listConsumerSecret = StatsConst.Smugmug_CONSUMER_SECRET;

                    var listTimeStamp = oAuth.GenerateTimeStamp();
                    var listNonce = oAuth.GenerateNonce();

                    oAuth.includeVersion = true;
                    // Step one of OAuth 1.0a: the request for a request token is signed with the
                    // consumer key and secret only, so the token and token secret are empty.
                    var listSignature = oAuth.GenerateSignature(listUrl, listConsumerKey, listConsumerSecret, "", "", "GET", listTimeStamp, listNonce, OAuthBase.SignatureTypes.HMACSHA1, out outUrl, out parameter);
                    var listFullUrl = outUrl + "?" + parameter + "&oauth_signature=" + oAuth.UrlEncode(listSignature);

                    var listUri = new Uri(listFullUrl);
                    HttpWebRequest listRequest = (HttpWebRequest)WebRequest.Create(listUri);
                    HttpWebResponse listResponse = (HttpWebResponse)listRequest.GetResponse();
                    StreamReader listSr = new StreamReader(listResponse.GetResponseStream());
                    String listResult = listSr.ReadToEnd();
                    listSr.Close();

                    // The reply is form-encoded, and the split assumes the token comes first and
                    // the secret second: "oauth_token=abc&oauth_token_secret=xyz&…" gives abc and
                    // xyz.
                    if (listResult.Contains("oauth_token=") && listResult.Contains("oauth_token_secret="))
                    {
                        StatsConst.RespToken_Smg = listResult.Split('&')[0].Replace("oauth_token=", "");
                        StatsConst.RespSecret_Smg = listResult.Split('&')[1].Replace("oauth_token_secret=", "");

                        listUrl = new Uri("https://api.smugmug.com/services/oauth/authorize.mg?Access=Full&Permissions=Modify");

                        listTimeStamp = oAuth.GenerateTimeStamp();
                        listNonce = oAuth.GenerateNonce();

                        oAuth.includeVersion = true;
                        // The authorize URL is signed with the new request token and its secret,
                        // which are kept in StatsConst for the access-token exchange after the
                        // callback.
                        listSignature = oAuth.GenerateSignature(listUrl, listConsumerKey, listConsumerSecret, StatsConst.RespToken_Smg, StatsConst.RespSecret_Smg, "GET", listTimeStamp, listNonce, OAuthBase.SignatureTypes.HMACSHA1, out outUrl, out parameter);
                        listFullUrl = outUrl + "?" + parameter + "&oauth_signature=" + oAuth.UrlEncode(listSignature);

                        listUri = new Uri(listFullUrl);
                        this.Title = "Smugmug Authenticaiton";
                        webBrowser_Awesomium.Source = listUri;
                    }

                }
                catch (Exception)
                {

                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        private void webBrowser_Awesomium_LoadingFrameComplete(object sender, Awesomium.Core.FrameEventArgs e)
        {
            try
            {
                string navigatedUri = e.Url.ToString();
                // Only the https form of the callback is routed here, by a substring match; the
                // exact-match http form falls to the Flickr branch below.
                if (navigatedUri.ToString().Contains("https://www.dravotia.com/"))
                {
                    authenticated = true;
                    Uri uri = new Uri(navigatedUri);
                    // The query part of the callback URL is kept in a public field.
                    urlToPass = uri.Query;

                    string outUrl;
                    string parameter;

                    OAuthBase oAuth = new OAuthBase();
                    var listUrl = new Uri("https://api.smugmug.com/services/oauth/getAccessToken.mg");

                    var listConsumerKey = StatsConst.Smugmug_CONSUMER_KEY;
                    var listConsumerSecret = StatsConst.Smugmug_CONSUMER_SECRET;

                    var listTimeStamp = oAuth.GenerateTimeStamp();
                    var listNonce = oAuth.GenerateNonce();

                    oAuth.includeVersion = true;
                    // Step three of OAuth 1.0a: the access-token request is signed with the
                    // request token and secret kept by AuthenticateSmugmug.
                    var listSignature = oAuth.GenerateSignature(listUrl, listConsumerKey, listConsumerSecret, StatsConst.RespToken_Smg, StatsConst.RespSecret_Smg, "GET", listTimeStamp, listNonce, OAuthBase.SignatureTypes.HMACSHA1, out outUrl, out parameter);
                    var listFullUrl = outUrl + "?" + parameter + "&oauth_signature=" + oAuth.UrlEncode(listSignature);

                    var listUri = new Uri(listFullUrl);
                    HttpWebRequest listRequest = (HttpWebRequest)WebRequest.Create(listUri);
                    HttpWebResponse listResponse = (HttpWebResponse)listRequest.GetResponse();
                    StreamReader listSr = new StreamReader(listResponse.GetResponseStream());
                    String listResult = listSr.ReadToEnd();
                    listSr.Close();

                    // now set the at and as here. (AccessToken and AccessSecret)
                    if (listResult.Contains("oauth_token=") && listResult.Contains("oauth_token_secret="))
                    {
                        // The request token in StatsConst is replaced by the access token and
                        // secret, parsed by the same positional split as before; if the reply
                        // lacks them, the request token is left in place.
                        StatsConst.RespToken_Smg = listResult.Split('&')[0].Replace("oauth_token=", "");
                        StatsConst.RespSecret_Smg = listResult.Split('&')[1].Replace("oauth_token_secret=", "");
                    }

                    // Checking the Smugmug Token expiration.
                    string outUrl2;
                    string parameter2;
                    var listUrl2 = new Uri("https://secure.smugmug.com/services/api/rest/1.3.0/?method=smugmug.auth.checkAccessToken");

                    var listTimeStamp2 = oAuth.GenerateTimeStamp();
                    var listNonce2 = oAuth.GenerateNonce();

                    oAuth.includeVersion = true;
                    // The token check is signed with whatever token StatsConst holds after the
                    // exchange.
                    var listSignature2 = oAuth.GenerateSignature(listUrl2, listConsumerKey, listConsumerSecret, StatsConst.RespToken_Smg, StatsConst.RespSecret_Smg, "GET", listTimeStamp2, listNonce2, OAuthBase.SignatureTypes.HMACSHA1, out outUrl2, out parameter2);
                    var listFullUrl2 = outUrl2 + "?" + parameter2 + "&oauth_signature=" + oAuth.UrlEncode(listSignature2);

                    var listUri2 = new Uri(listFullUrl2);
                    HttpWebRequest listRequest2 = (HttpWebRequest)WebRequest.Create(listUri2);
                    HttpWebResponse listResponse2 = (HttpWebResponse)listRequest2.GetResponse();
                    StreamReader listSr2 = new StreamReader(listResponse2.GetResponseStream());
                    String listResult2 = listSr2.ReadToEnd();
                    listSr2.Close();

                    // Any reply containing "fail" anywhere is treated as a rejected token;
                    // otherwise it is parsed as XML with user attributes read as "@id" and
                    // "@Name".
                    if (!listResult2.Contains("fail"))
                    {
                        XmlDocument xn = new XmlDocument();
                        xn.LoadXml(listResult2);

                        string xnText = JsonConvert.SerializeXmlNode(xn);
                        JObject taggedPhotos_json = JObject.Parse(xnText);

                        string[] authArray = { taggedPhotos_json["rsp"]["Auth"]["User"]["@id"].ToString(), taggedPhotos_json["rsp"]["Auth"]["User"]["@Name"].ToString() };

                        StatsConst.Smugmug_User_ID = authArray[0].ToString();
                        StatsConst.Smugmug_User_Name = authArray[1].ToString();

                        // The SmugMug user id is the duplicate key; a new account is recorded in
                        // the local database, the main window list, the main database and the
                        // source/destination records.
                        bool result1 = StatsConst.checkFolderOrAccountExist("", "account", StatsConst.Smugmug_User_ID);
                        if (!result1)
                        {
                            StatsConst.addFolderAccountDetailsIntoDB("account", StatsConst.Smugmug_User_Name, "", "SMUGMUG", StatsConst.Smugmug_User_ID, "", StatsConst.RespToken_Smg, StatsConst.RespSecret_Smg);
                            mainWin.AddNewAccountToList_Smugmug(authArray[1].ToString(), authArray[0].ToString(), "SMUGMUG", StatsConst.RespToken_Smg, StatsConst.RespSecret_Smg);
                            StatsConst.updateAccountInfoInMainDB(StatsConst.Organizer_UserEmail, StatsConst.Smugmug_User_Name,StatsConst.Smugmug_User_ID, "smugmug");
                            StatsConst.addSourceOrDestination("account", "", StatsConst.Smugmug_User_ID, StatsConst.Smugmug_User_Name);
                        }
                        else
                        {
                            MessageBox.Show("Account already added to Organizer.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                        }

                    }
                    else
                    {
                        MessageBox.Show("Token invalid/expired.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);

                    }

                    // Closes after either the success or the rejected-token message; an exception
                    // before this point leaves the window open.
                    this.Close();
                }

                else if (navigatedUri.ToUpper().Equals("https://www.flickr.com/services/auth/".ToUpper()) || navigatedUri.ToUpper().Equals("http://www.flickr.com/services/auth/".ToUpper()) || navigatedUri.ToUpper().Equals("http://www.dravotia.com/".ToUpper()))
                {
                    authenticated = true;

                    // Same Flickr exchange as the default browser's handler, and on a new account
                    // it also updates the main database and the source/destination records.
                    string[] authenticationString = AuthGetToken(tempFlickrOb);
                    StatsConst.Flickr_User_ID = authenticationString[0].ToString();
                    StatsConst.Flickr_User_Token = authenticationString[1].ToString();
                    StatsConst.Flickr_User_Name = authenticationString[2].ToString();

                    bool result1 = StatsConst.checkFolderOrAccountExist("", "account", StatsConst.Flickr_User_ID);
                    if (!result1)
                    {
                        StatsConst.addFolderAccountDetailsIntoDB("account", StatsConst.Flickr_User_Name, "", "FLICKR", StatsConst.Flickr_User_ID, StatsConst.Flickr_User_Token, "", "");
                        mainWin.AddNewAccountToList(authenticationString[2].ToString(), authenticationString[0].ToString(), "FLICKR", authenticationString[1].ToString(), StatsConst.FlickrConnection());
                        StatsConst.FlickrConnection().AuthToken = StatsConst.Flickr_User_Token;
                        StatsConst.updateAccountInfoInMainDB(StatsConst.Organizer_UserEmail, StatsConst.Flickr_User_Name, StatsConst.Flickr_User_ID, "flickr");
                        StatsConst.addSourceOrDestination("account", "", StatsConst.Flickr_User_ID, StatsConst.Flickr_User_Name);
                    }
                    else
                    {
                        MessageBox.Show("Account already added to Organizer.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                    this.Close();
                }
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage) MessageBox.Show(ex.ToString());
            }
        }

        private void bgw_loadHttpUrl_Smugmug_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
            }
            catch (Exception)
            {

            }
        }

        private void bgw_loadHttpUrl_Smugmug_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }
    }
}
