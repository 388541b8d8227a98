/*
 * Shows a window with a photo's file name, pixel size, date taken, camera model, focal length and
 * exposure time. All of these are read once in the constructor from the file's EXIF data through
 * ExifMetaInfo. Empty text values are shown as "Unknown", and numeric values are converted to int
 * or decimal before display.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Interop;
using System.Windows.Resources;
using System.Windows.Shapes;
using System.Windows.Media.Animation;
using System.Data.SQLite;
using System.Drawing.Imaging;

namespace Organizer
{
    public partial class PhotoInfo : Window
    {
        #region Declaration
        private MainWindow mainFrm;
        #endregion
        string url_photo = "";

        #region
        public PhotoInfo()
        {
            InitializeComponent();

        }


        /// <summary>
        /// photoUrl must form a valid absolute Uri, because new Uri throws on anything else before
        /// any label is filled. mainLoc is kept in mainFrm.
        /// </summary>
        public PhotoInfo(string photoUrl, MainWindow mainLoc)
        {
            InitializeComponent();
            this.mainFrm = mainLoc;
            url_photo = photoUrl;
            Uri photouri = new Uri(photoUrl);
            ExifMetaInfo exf = new ExifMetaInfo(photouri);

            string src = photoUrl.ToString();
            string dateTaken = exf.DateImageTaken.ToString();
            int sourceHeight = Convert.ToInt32(exf.Height);
            int sourceWidth = Convert.ToInt32(exf.Width);
            string cameraModel = exf.CameraModel;
            decimal focalLength = Convert.ToDecimal(exf.FocalLength);
            decimal exposerMode = Convert.ToDecimal(exf.ExposureTime);



            // The file name after the last path separator becomes both the window title, such as
            // "IMG_01.jpg Info", and the source label.
            string src_fileName = System.IO.Path.GetFileName(src);


            this.Title = src_fileName + " Info";


            if (src_fileName != "")
            {
                lbl_Source.Content = src_fileName;
            }
            else
            {
                lbl_Source.Content = "Unknown";
            }


            // Height comes first, so an image 4000 pixels wide and 3000 high shows as "3000 x
            // 4000".
            lbl_Size.Content = sourceHeight + " x " + sourceWidth;

            if (dateTaken != "")
            {
                lbl_DateTaken.Content = dateTaken;
            }
            else
            {
                lbl_DateTaken.Content = "Unknown";
            }

            if (cameraModel != "")
            {
                lbl_cameraModel.Content = cameraModel;
            }
            else
            {
                lbl_cameraModel.Content = "Unknown";
            }
            lbl_FocalLen.Content = focalLength.ToString();
            // This label shows the EXIF exposure time, converted to decimal, and not an exposure
            // mode.
            lbl_ExposerMode.Content = exposerMode.ToString();
            
        }


        #endregion



        #region
        private void btn_ViewImgInBig_Click(object sender, RoutedEventArgs e)
        {
            try
            {
            }
            catch (Exception ex)
            {

            }
        }
        #endregion
    }

}
