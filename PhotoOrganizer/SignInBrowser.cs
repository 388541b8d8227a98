/*
 * Runs the OAuth 2 token sign-in inside a WPF window. The constructor hooks the Navigating event,
 * and a subclass then calls OpenSignInPage, which stores the redirect and profile addresses.
 * browser_Navigating relies on these values for every later navigation. It waits for the browser
 * to reach the redirect address, takes the token from its fragment, reads the e-mail from the
 * profile reply and closes the window.
 */
using System;
using System.Configuration;
using System.Linq;
using System.Net;
using System.Windows;
using System.Windows.Controls;
using Newtonsoft.Json.Linq;

namespace Organizer
{
    /// <summary>
    /// A sign-in window over the framework's WebBrowser: it opens the provider's sign-in page
    /// (OAuth 2 token flow), and when the provider sends the browser back to the redirect address
    /// with an access token, it reads the account's e-mail from the provider's profile address and
    /// hands it to MainWindow.GetCallFromGoogleFacebookBrowser. The client ids and the redirect
    /// address are the App.config settings.
    /// </summary>
    public abstract class SignInBrowser : Window
    {
        private readonly MainWindow mainWin;
        private readonly WebBrowser browser = new WebBrowser();
        /// <summary>
        /// These stay empty until OpenSignInPage sets them, and browser_Navigating compares every
        /// navigation against redirectUri.
        /// </summary>
        private string redirectUri = "";
        private string profileUrl = "";

        protected SignInBrowser(MainWindow main, string title)
        {
            mainWin = main;
            Title = title;
            Width = 520;
            Height = 640;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            Content = browser;
            browser.Navigating += browser_Navigating;
        }

        protected void OpenSignInPage(string authorizeUrl, string clientIdSetting, string scope, string profile)
        {
            redirectUri = ConfigurationManager.AppSettings["SignInRedirectUri"];
            profileUrl = profile;
            // The client-id argument is an App.config key, not the id itself. response_type=token
            // asks the provider to return the token in the redirect's fragment.
            browser.Source = new Uri(authorizeUrl + "?response_type=token&client_id=" + Uri.EscapeDataString(ConfigurationManager.AppSettings[clientIdSetting])
                + "&redirect_uri=" + Uri.EscapeDataString(redirectUri) + "&scope=" + Uri.EscapeDataString(scope));
        }

        private void browser_Navigating(object sender, System.Windows.Navigation.NavigatingCancelEventArgs e)
        {
            // The match is a case-insensitive prefix test. The provider's own sign-in and consent
            // pages do not match, so they load normally.
            if (e.Uri == null || !e.Uri.AbsoluteUri.StartsWith(redirectUri, StringComparison.OrdinalIgnoreCase))
                return;
            // Cancelling keeps the browser from loading the redirect address itself.
            e.Cancel = true;
            try
            {
                // A fragment such as "#access_token=abc&token_type=Bearer" yields "abc", because
                // Substring(13) skips the 13 characters of "access_token=". If there is no such
                // part, for example when the user declines, the result is null.
                string token = e.Uri.Fragment.TrimStart('#').Split('&')
                    .Where(p => p.StartsWith("access_token=")).Select(p => Uri.UnescapeDataString(p.Substring(13))).FirstOrDefault();
                if (token == null)
                {
                    MessageBox.Show("Sign-in was not completed.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                }
                else
                {
                    string email;
                    using (WebClient client = new WebClient())
                    {
                        // The profile address ends in "access_token=", so the escaped token is
                        // appended to it. If the reply has no "email" property, the cast gives
                        // null, which the next check handles.
                        email = (string)JObject.Parse(client.DownloadString(profileUrl + Uri.EscapeDataString(token)))["email"];
                    }
                    if (string.IsNullOrEmpty(email))
                        MessageBox.Show("The account gave no e-mail address.", "Organizer", MessageBoxButton.OK, MessageBoxImage.Information);
                    else
                        mainWin.GetCallFromGoogleFacebookBrowser(email);
                }
            }
            catch (Exception ex)
            {
                // Network errors, JSON parse errors and exceptions thrown by MainWindow's handler
                // all end up here.
                MessageBox.Show("Sign-in failed: " + ex.Message, "Organizer", MessageBoxButton.OK, MessageBoxImage.Warning);
            }
            // The window closes in every case: after success, after a missing token and after a
            // failure.
            Close();
        }
    }
}

namespace Organizer.GoogleLogin
{
    public class GoogleBrowser : SignInBrowser
    {
        public GoogleBrowser(MainWindow main) : base(main, "Sign in with Google") { }

        public void GoogleAuthentication()
        {
            // The "email" scope is what allows the userinfo reply to include an e-mail address.
            OpenSignInPage("https://accounts.google.com/o/oauth2/v2/auth", "GoogleClientId", "email",
                "https://www.googleapis.com/oauth2/v3/userinfo?access_token=");
        }
    }
}

namespace Organizer.FacebookLogin
{
    public class FacebookBrowser : SignInBrowser
    {
        public FacebookBrowser(MainWindow main) : base(main, "Sign in with Facebook") { }

        public void AuthenticateFacebook()
        {
            // The Graph address names the email field explicitly, because only the requested
            // fields come back.
            OpenSignInPage("https://www.facebook.com/dialog/oauth", "FacebookAppId", "email",
                "https://graph.facebook.com/me?fields=email&access_token=");
        }
    }
}
