/*
 * Window with two buttons: each one creates a webBrowser window tied to the main window, starts
 * Flickr or SmugMug authentication on it, shows it, then closes this window. Any exception is
 * caught, and its text is shown only when StatsConst.showExceptionMessage is set.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for AddNewAct.xaml
    /// </summary>
    public partial class AddNewAct : Window
    {
        /// <summary>
        /// Used only to be handed on to each webBrowser window created here.
        /// </summary>
        MainWindow mainFrm = null;
        /// <summary>
        /// Constructor to instantiate display object and initialize all
        /// components.
        /// </summary>
        public AddNewAct(MainWindow locFrm)
        {
            InitializeComponent();
            mainFrm = locFrm;
        }

        private void btn_AddFlickr_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                webBrowser webBrwsr = new webBrowser(mainFrm);
                webBrwsr.FlickrAuthentication();
                webBrwsr.Show();
                // Closing comes last, so if creating or authenticating throws, this window stays
                // open.
                this.Close();
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }

        private void btn_AddSmugmug_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                webBrowser webBrwsr = new webBrowser(mainFrm);
                webBrwsr.AuthenticateSmugmug();
                webBrwsr.Show();
                this.Close();
            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }
        }
    }
}
