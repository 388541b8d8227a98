/*
 * Runs the login and registration window against the local MAC_Address table through
 * pbmSqliteHelper. Button clicks start a BackgroundWorker, but loginFunc and registerFunc marshal
 * all of their work onto the UI thread with Dispatcher.Invoke, including field checks and database
 * queries. Problems are reported in the error labels. On construction the window reads the first
 * MAC_Address row and, when its remember-me flag is set, fills in the saved email and password and
 * logs in at once. A successful login or registration ends in GoToMainWorkingPage, and closing the
 * window shuts the whole application down.
 */
using System;
using System.Linq;
using System.Windows.Controls.Primitives;
using System.Windows;
using System.ComponentModel;
using System.Windows.Controls;


using System.Diagnostics;





using System.Net.NetworkInformation;
using Facebook;

using System.Text.RegularExpressions;
using System.Data;
using System.Data.SQLite;
using System.Data.Common;
using System.Web.Configuration;
using FlickrNet;
using System.Dynamic;

using System.Web;




using System.Device.Location;

using System.Data.SqlClient;


using System.Runtime.CompilerServices;

namespace Organizer
{
    public partial class login : Window
    {
        /// <summary>
        /// Each worker serves one button. The IsBusy checks in the click handlers stop a second
        /// click from starting a run while one is still in progress.
        /// </summary>
        BackgroundWorker bgw_loginClick;
        BackgroundWorker bgw_registerClick;
        #region
        public login()
        {
            InitializeComponent();
            //--Background Process
            bgw_loginClick = new BackgroundWorker();
            bgw_loginClick.DoWork += new DoWorkEventHandler(bgw_loginClick_DoWork);
            bgw_loginClick.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_loginClick_RunWorkerCompleted);

            bgw_registerClick = new BackgroundWorker();
            bgw_registerClick.DoWork += new DoWorkEventHandler(bgw_registerClick_DoWork);
            bgw_registerClick.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bgw_registerClick_RunWorkerCompleted);

            // Both error labels start hidden and every input starts empty, so the remember-me step
            // below is the only source of prefilled values.
            lblErrorLogin.Visibility = Visibility.Hidden;
            lblErrorLogin.Content = "";

            lblErrorRegister.Visibility = Visibility.Hidden;
            lblErrorRegister.Content = "";

            txtBox_Email.Text= "";
            txtBox_Pwd.Password = "";

            txtBox_EmailReg.Text = "";
            txtBox_PwdReg.Password = "";
            txtBox_ConfirmPwdReg.Password = "";

            // Any exception during the remember-me check is caught and ignored, leaving the form
            // as set above.
            try
            {
                //--Check for Remember Me
                using (var cn = new SQLiteConnection(StatsConst.conForInsert))
                {
                    // The using block only makes sure the shared StatsConst.conForInsert is open
                    // before the query below; the copy it creates is disposed straight away.
                    if (StatsConst.conForInsert.State == ConnectionState.Closed)
                        StatsConst.conForInsert.Open();
                }

                DataTable resultedDatable = new DataTable();

                string macQry = "select loginEmail,password,isRememberMe from MAC_Address";
                resultedDatable = pbmSqliteHelper.readerQuery(macQry);
                // Only the first row is read. With no rows, the checkbox keeps its XAML default
                // and no auto login happens.
                if (resultedDatable.Rows.Count > 0)
                {
                    // The flag's text is compared with "TRUE" without regard to case, so a stored
                    // value that reads True, true or TRUE counts as remembered.
                    if (resultedDatable.Rows[0]["isRememberMe"].ToString().ToUpper() == "TRUE")
                    {
                        // Auto login calls loginFunc directly on the UI thread, so the same
                        // validation and error labels apply as for a button click.
                        chkbx_Remember.IsChecked = true;
                        txtBox_Email.Text = resultedDatable.Rows[0]["loginEmail"].ToString();
                        txtBox_Pwd.Password = resultedDatable.Rows[0]["password"].ToString();

                       //--Auto login
                        loginFunc();
                    }
                    else
                    {
                        chkbx_Remember.IsChecked = false;
                    }
                }
            }
            catch (Exception ex)
            {
            }

        }
        #endregion

        #region
        /// <summary>
        /// This handler runs on a worker thread, but loginFunc hands its work back to the UI
        /// thread. A message box appears only when StatsConst.showExceptionMessage is set.
        /// </summary>
        private void bgw_loginClick_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                loginFunc();

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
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
                registerFunc();

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }
        private void bgw_registerClick_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {

        }
        #endregion

        #region
        /// <summary>
        /// Validates the login fields and checks the credentials inside one Dispatcher.Invoke. This
        /// keeps all access to the controls and the database on the UI thread, and the calling
        /// worker waits until it finishes. The checks run in order: both fields filled, email
        /// format, then a row matching both email and password. The first check that fails sets the
        /// error label and stops.
        /// </summary>
        public void loginFunc()
        {
            try
            {
                this.Dispatcher.Invoke((Action)(() =>
                {


                    lblErrorLogin.Visibility = Visibility.Hidden;
                    lblErrorLogin.Content = "";

                    if (txtBox_Email.Text == "" || txtBox_Pwd.Password == "")
                    {
                        // The code is already on the UI thread here, so this nested Invoke runs
                        // the label update in place.
                        this.Dispatcher.Invoke((Action)(() =>
                        {
                            lblErrorLogin.Visibility = Visibility.Visible;
                            lblErrorLogin.Content = "*Email and Password are required.";
                        }), new object[] { });
                    }
                    else
                    {
                        //--Check email valid or not
                        Regex reEmail = new Regex(@"^([a-zA-Z0-9_\-])([a-zA-Z0-9_\-\.]*)@(\[((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}|((([a-zA-Z0-9\-]+)\.)+))([a-zA-Z]{2,}|(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\])$");
                        if (!(reEmail.IsMatch(txtBox_Email.Text)))
                        {
                            this.Dispatcher.Invoke((Action)(() =>
                            {
                                lblErrorLogin.Visibility = Visibility.Visible;
                                lblErrorLogin.Content = "*Invalid e-mail.";
                            }), new object[] { });
                        }
                        else
                        {
                            string foundOrganizerAccQry = "select id from MAC_Address where loginEmail=@loginEmail and password=@password";
                            // ExecuteScalar returns null when no row matches, so null means this
                            // email and password pair is not stored.
                            object foundObjOrganizerAcc = pbmSqliteHelper.scalarQuery(foundOrganizerAccQry,
                                new SQLiteParameter("@loginEmail", txtBox_Email.Text),
                                new SQLiteParameter("@password", txtBox_Pwd.Password));
                            if (foundObjOrganizerAcc == null)
                            {
                                // Any row at all means an account exists locally, so the message
                                // says the credentials are wrong. An empty table means nothing was
                                // ever registered.
                                string foundLocalAccQry = "select id from MAC_Address";
                                object foundObjLocalAcc = pbmSqliteHelper.scalarQuery(foundLocalAccQry);
                                if (foundObjLocalAcc != null)
                                {
                                    this.Dispatcher.Invoke((Action)(() =>
                                    {
                                        lblErrorLogin.Visibility = Visibility.Visible;
                                        lblErrorLogin.Content = "*Email and/or Password invalid.";
                                    }), new object[] { });
                                }
                                else
                                {
                                    lblErrorLogin.Visibility = Visibility.Visible;
                                    lblErrorLogin.Content = "*Email not registered with Organizer.";
                                }
                            }
                            else
                            {
                                //--Remember me or not
                                if (chkbx_Remember.IsChecked == true)
                                {
                                    // The update has no WHERE clause, so the checkbox state is
                                    // written to every MAC_Address row.
                                    string updateqry = "update MAC_Address set isRememberMe=1";
                                    int insertionrslt = pbmSqliteHelper.insertDeleteUpdateQuery(updateqry);
                                }
                                else
                                {
                                    string updateqry = "update MAC_Address set isRememberMe=0";
                                    int insertionrslt = pbmSqliteHelper.insertDeleteUpdateQuery(updateqry);
                                }
                                


                                // Reached only after the credentials matched and the remember-me
                                // flag was stored.
                                GoToMainWorkingPage();
                            }
                        }



                    }







                }), new object[] { });

            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }
      
        /// <summary>
        /// Inserts one MAC_Address row with the remember-me flag set to '1' and returns the
        /// affected row count, which is 1 on success. If the insert throws, the error is shown when
        /// StatsConst.showExceptionMessage is set, and 0 is returned.
        /// </summary>
        public int MAC_AddessExistOrNot(string macAddress, string platform, string loginEmail, string password)
        {
            int result = 0;
            try
            {
                string insertqry = "INSERT INTO MAC_Address (mac_address, platform,loginEmail,password,isRememberMe) VALUES (@macAddress,@platform,@loginEmail,@password,'1')";
                result = pbmSqliteHelper.insertDeleteUpdateQuery(insertqry,
                    new SQLiteParameter("@macAddress", macAddress),
                    new SQLiteParameter("@platform", platform),
                    new SQLiteParameter("@loginEmail", loginEmail),
                    new SQLiteParameter("@password", password));



                return result;
                
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
                return result;

            }
        }
        #endregion

        #region
        /// <summary>
        /// Returns the physical address of the first interface, in enumeration order, whose address
        /// text is not empty. The address is given as the separator-free hex digits that
        /// PhysicalAddress.ToString produces. With no such interface, it returns an empty string.
        /// </summary>
        public string GetMACAddress()
        {
            NetworkInterface[] nics = NetworkInterface.GetAllNetworkInterfaces();
            String sMacAddress = string.Empty;
            foreach (NetworkInterface adapter in nics)
            {
                if (sMacAddress == String.Empty)// only return MAC Address from first card   
                {
                    IPInterfaceProperties properties = adapter.GetIPProperties();
                    sMacAddress = adapter.GetPhysicalAddress().ToString();
                }
            }
            return sMacAddress;
        }

        public void GoToMainWorkingPage()
        {
            try
            {
                this.Dispatcher.Invoke((Action)(() =>
                {
                }), new object[] { });

            }
            catch (Exception ex)
            {
            }
        }

        #endregion



        #region
        /// <summary>
        /// RunWorkerAsync throws if the worker is already running, so a click during a login in
        /// progress is ignored.
        /// </summary>
        private void btn_Login_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (!bgw_loginClick.IsBusy)
                    bgw_loginClick.RunWorkerAsync();
            }
            catch (Exception ex)
            {

            }
        }
        #endregion

        #region
        /// <summary>
        /// Works like loginFunc, entirely on the UI thread. The checks run in order: all three
        /// fields filled, valid email, matching passwords. The database checks then decide between
        /// inserting a row, reporting a duplicate, or doing nothing.
        /// </summary>
        public void registerFunc()
        {
            try
            {
                this.Dispatcher.Invoke((Action)(() =>
                {
                    lblErrorRegister.Visibility = Visibility.Hidden;
                    lblErrorRegister.Content = "";

                    if (txtBox_EmailReg.Text == "" || txtBox_PwdReg.Password == "" || txtBox_ConfirmPwdReg.Password == "")
                    {
                        this.Dispatcher.Invoke((Action)(() =>
                        {
                            lblErrorRegister.Visibility = Visibility.Visible;
                            lblErrorRegister.Content = "*Email and Password are required.";
                        }), new object[] { });
                    }
                    else
                    {
                        Regex reEmail = new Regex(@"^([a-zA-Z0-9_\-])([a-zA-Z0-9_\-\.]*)@(\[((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}|((([a-zA-Z0-9\-]+)\.)+))([a-zA-Z]{2,}|(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\])$");
                        if (!(reEmail.IsMatch(txtBox_EmailReg.Text)))
                        {
                            this.Dispatcher.Invoke((Action)(() =>
                            {
                                lblErrorRegister.Visibility = Visibility.Visible;
                                lblErrorRegister.Content = "*Invalid e-mail.";
                            }), new object[] { });
                        }
                        else
                        {
                            // Passwords are compared only after the email check, so an invalid
                            // email is reported before a mismatch.
                            if (txtBox_PwdReg.Password != txtBox_ConfirmPwdReg.Password)
                            {
                                this.Dispatcher.Invoke((Action)(() =>
                                {
                                    lblErrorRegister.Visibility = Visibility.Visible;
                                    lblErrorRegister.Content = "*Password does not match.";
                                }), new object[] { });
                            }
                            else
                            {
                                string foundOrganizerAccQry = "select id from MAC_Address where loginEmail=@loginEmail and password=@password";
                                object foundObjOrganizerAcc = pbmSqliteHelper.scalarQuery(foundOrganizerAccQry,
                                    new SQLiteParameter("@loginEmail", txtBox_EmailReg.Text),
                                    new SQLiteParameter("@password", txtBox_PwdReg.Password));
                                // A match on both email and password counts as already registered.
                                // The same email with a different password takes this branch
                                // instead.
                                if (foundObjOrganizerAcc == null)
                                {
                                    string foundLocalAccQry = "select id from MAC_Address";
                                    object foundObjLocalAcc = pbmSqliteHelper.scalarQuery(foundLocalAccQry);
                                    // A row is inserted only when MAC_Address is empty, so this
                                    // path creates at most one account. When the table already
                                    // holds a row, nothing is inserted and no message is set.
                                    if (foundObjLocalAcc == null)
                                    {
                                        string macaddress = GetMACAddress();
                                        // The platform is stored as the fixed text "Windows",
                                        // together with the address from GetMACAddress. Only an
                                        // affected-row count of exactly 1 moves on to the main
                                        // page.
                                        var reg = MAC_AddessExistOrNot(macaddress, "Windows", txtBox_EmailReg.Text, txtBox_PwdReg.Password);
                                        if (reg == 1)
                                        {
                                            GoToMainWorkingPage();
                                        }
                                    }
                                }
                                else
                                {
                                    this.Dispatcher.Invoke((Action)(() =>
                                    {
                                        lblErrorRegister.Visibility = Visibility.Visible;
                                        lblErrorRegister.Content = "*Email already registered. Try to login.";
                                    }), new object[] { });
                                }
                            }
                        }
                    }
                }), new object[] { });

            }
            catch (Exception ex)
            {

            }
        }

        #endregion

        #region
        /// <summary>
        /// Same guard as the login button, applied to the register worker.
        /// </summary>
        private void btn_Register_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                if (!bgw_registerClick.IsBusy)
                    bgw_registerClick.RunWorkerAsync();
            }
            catch (Exception ex)
            {

            }
        }
        #endregion



        #region
        /// <summary>
        /// Closing this window ends the whole application through Application.Current.Shutdown.
        /// </summary>
        private void Window_Closing(object sender, CancelEventArgs e)
        {
            try
            {
                Application.Current.Shutdown();

            }
            catch (Exception ex)
            {

            }
        }
        #endregion
    }
}
