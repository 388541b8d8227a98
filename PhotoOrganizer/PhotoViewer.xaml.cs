/*
 * Shows one photo with its file and EXIF details in an info window, and turns the photo in 90°
 * steps on each left click. The constructor fills every label from three sources: the path, the
 * EXIF reader and the file system. It then calls getPlace, which looks up the place in a database
 * table. PhotoViewModel gives a list of photos small previews. It builds each preview on first
 * use, stores it, and turns it upright using the EXIF orientation tag.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using System.Windows.Input;
using System.Data;
using System.Globalization;

namespace Organizer
{
    //==========================================================================================
    // Class PhotoViewer
    //==========================================================================================

    public partial class PhotoViewer : Window
    {
        /// <summary>
        /// Kept from the constructor. No code in this class reads it.
        /// </summary>
        MainWindow mainFrm;
        /// <summary>
        /// Full photo path. getPlace and Hyperlink_Click both use it after the constructor ends.
        /// </summary>
        private string urlPhotoPath = "";

        /// <summary>
        /// Only loads the XAML. Labels keep their defaults and no place lookup runs.
        /// </summary>
        public PhotoViewer()
        {
            InitializeComponent();
        }
        public PhotoViewer(string UrlPath, MainWindow mainLoc)
        {
            InitializeComponent();

            mainFrm = mainLoc;

            string FileName = System.IO.Path.GetFileNameWithoutExtension(UrlPath);

            string extension = System.IO.Path.GetExtension(UrlPath);

            lbl_fileType.Content = extension + " File";

            urlPhotoPath = UrlPath;
            this.Title = FileName + " Info";
            // UrlPath must be an absolute path, because Uri throws on a relative one. Nothing here
            // catches that, so the caller gets the exception.
            ViewedPhoto.Source = new BitmapImage(new Uri(UrlPath));

            Uri photoURI = new Uri(UrlPath);

            ExifMetaInfo newExifMetaInfo = new ExifMetaInfo(photoURI);

            string strUrlPath = UrlPath.ToString();
            string dateTaken = newExifMetaInfo.DateImageTaken.ToString();
            int imageHeight = Convert.ToInt32(newExifMetaInfo.Height);
            int imageWidth = Convert.ToInt32(newExifMetaInfo.Width);
            string cameraModel = newExifMetaInfo.CameraModel;

            FileInfo fi = new FileInfo(UrlPath);
            Int64 fileBtesLength = fi.Length;

            DateTime modifiedDate = fi.LastWriteTime;
            DateTime accessDate = fi.LastAccessTime;


            // The pattern gives a two-digit day, short month name, four-digit year, then 24-hour
            // time after " , ".
            lbl_modiFiedDate.Content = modifiedDate.ToString("dd MMM yyyy , HH:mm:ss");
            lbl_accessDate.Content = accessDate.ToString("dd MMM yyyy , HH:mm:ss");


            if (fileBtesLength.ToString() != "")
            {
                Double mb = ConvertBytesToMegabytes(fileBtesLength);

                // Megabytes use 1024×1024. For example, 5,242,880 bytes shows as "5.00 MB
                // (5,242,880 bytes)". The byte count uses the invariant culture, so the separator
                // is always a comma.
                lbl_size.Content = mb.ToString("0.00") + " MB  (" + fileBtesLength.ToString("0,0", CultureInfo.InvariantCulture) + " bytes)";
            }

            decimal fLength = Convert.ToDecimal(newExifMetaInfo.FocalLength);
            decimal fExposureTime = Convert.ToDecimal(newExifMetaInfo.ExposureTime);

            if (FileName != "")
            {
                lbl_Source.Content = FileName;
            }
            else
            {
                lbl_Source.Content = "Unknown";
            }
            // Height comes first in this label, so a 4000-wide, 3000-high image shows "3000 x
            // 4000".
            lbl_dimension.Content = imageHeight + " x " + imageWidth;
            if (dateTaken != "")
            {
                // The raw value is parsed again so it can be shown in the same pattern as the file
                // dates.
                DateTime dts = Convert.ToDateTime(newExifMetaInfo.DateImageTaken);

                string formatDateTaken = dts.ToString("dd MMM yyyy , HH:mm:ss");
                lbl_DateTaken.Content = formatDateTaken;
            }
            else
            {
                lbl_DateTaken.Content = "Unknown";
            }
            if (cameraModel != "")
            {
                // The maker is prefixed only when the model is present. If the model is empty, the
                // label shows "Unknown" even when a maker exists.
                lbl_cameraModel.Content = newExifMetaInfo.EquipmentManufacturer + " - " + cameraModel;
            }
            else
            {
                lbl_cameraModel.Content = "Unknown";
            }

            // A value that converts to zero leaves the label at its XAML default. For example, 4.5
            // shows "4.50 mm".
            if (fLength.ToString() != "0")
                lbl_FocalLen.Content = fLength.ToString("0.00") + " mm";

            // This rounds to two places, so 0.008 s shows as "0.01 sec".
            if (fExposureTime.ToString() != "0")
                lbl_ExposerMode.Content = fExposureTime.ToString("0.00") + " sec";

            // Runs last, so a failed lookup leaves every other label filled.
            getPlace(urlPhotoPath);

        }

        /// <summary>
        /// The float division keeps the fraction, so 1,572,864 bytes gives 1.5.
        /// </summary>
        private static double ConvertBytesToMegabytes(long bytes)
        {

            return bytes / 1024f / 1024f;

        }

        /// <summary>
        /// Takes the first row whose City is not null. If that row has both City and Country, it
        /// shows "City , Country", otherwise City alone. With no row, or on any exception,
        /// lbl_Place keeps its value.
        /// </summary>
        public void getPlace(string fileName)
        {
            try
            {
                DataTable latLongTable = new DataTable();
                // The match is on the full path, as the constructor passes it. Single quotes are
                // doubled, so a path holding O'Brien becomes O''Brien inside the literal.
                string latLong_CommandString = "select City,Country from LatLongDetails where FileName='" + (fileName ?? "").Replace("'", "''") + "' and City is not null";

                latLongTable = pbmSqliteHelper.readerQuery(latLong_CommandString);
                if (latLongTable.Rows.Count > 0)
                {
                    if (latLongTable.Rows[0]["City"].ToString() != "" && latLongTable.Rows[0]["Country"].ToString() != "")
                    {
                        lbl_Place.Content = latLongTable.Rows[0]["City"].ToString() + " , " + latLongTable.Rows[0]["Country"].ToString();
                    }
                    else
                    {
                        lbl_Place.Content = latLongTable.Rows[0]["City"].ToString();
                    }
                }
            }
            catch (Exception) { }
        }

        private void Image_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            try
            {
                // The angle lives in StatsConst, so it is shared by every viewer and carries over
                // to the next one opened. The cycle is 0→90→180→270→360→90. A value outside these
                // five leaves the image as it is.
                switch ((int)StatsConst.photoAngle)
                {
                    case 0:

                        RotateTransform rotate90 = new RotateTransform(90);
                        ViewedPhoto.LayoutTransform = rotate90;
                        StatsConst.photoAngle = 90;
                        break;
                    case 90:
                        RotateTransform rotate180 = new RotateTransform(180);
                        ViewedPhoto.LayoutTransform = rotate180;
                        StatsConst.photoAngle = 180;
                        break;
                    case 180:
                        RotateTransform rotate270 = new RotateTransform(270);
                        ViewedPhoto.LayoutTransform = rotate270;
                        StatsConst.photoAngle = 270;
                        break;
                    case 270:
                        // 360 looks the same as 0. The cycle continues from 90, not 0, so clicks
                        // keep going round.
                        RotateTransform rotate360 = new RotateTransform(360);
                        ViewedPhoto.LayoutTransform = rotate360;
                        StatsConst.photoAngle = 360;
                        break;
                    case 360:
                        RotateTransform rotate90Again = new RotateTransform(90);
                        ViewedPhoto.LayoutTransform = rotate90Again;
                        StatsConst.photoAngle = 90;
                        break;
                }

            }
            catch (Exception) { }
        }
        /// <summary>
        /// Opens Explorer with the photo path. If that start throws, it passes the path straight to
        /// the shell. If the fallback also fails, the outer catch shows the error, but only when
        /// StatsConst.showExceptionMessage is set.
        /// </summary>
        private void Hyperlink_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                try
                {
                    string filePath = System.IO.Path.GetFileName(urlPhotoPath);
                    string folderPath = urlPhotoPath;
                    string args = string.Format("/Open, \"{0}\"", folderPath);
                    System.Diagnostics.ProcessStartInfo psi = new System.Diagnostics.ProcessStartInfo("Explorer.exe", args);
                    System.Diagnostics.Process.Start(psi);

                }
                catch (Exception)
                {

                    System.Diagnostics.Process.Start(urlPhotoPath);
                }


            }
            catch (Exception ex)
            {
                if (StatsConst.showExceptionMessage)
                    MessageBox.Show(ex.ToString());
            }

        }
    }

    //==========================================================================================
    // Class PhotoViewModel
    //==========================================================================================

    public class PhotoViewModel : System.ComponentModel.INotifyPropertyChanged
    {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;


        /// <summary>
        /// Cached preview. Null means not built yet, or the last build returned null.
        /// </summary>
        BitmapSource _thumbnail = null;
        /// <summary>
        /// Kept between builds and not reset. A photo with no orientation tag reuses the last
        /// parsed value, starting from Normal.
        /// </summary>
        private ExifOrientations orientation = ExifOrientations.Normal;

        public PhotoViewModel(string mediaUrl)
        {
            MediaUrl = mediaUrl;
        }

        public string MediaUrl { get; private set; }

        public bool IsFailed { get; private set; }

        public BitmapSource Thumbnail
        {
            get
            {
                // Built on first read. A null result is tried again on the next read.
                if (_thumbnail == null && !IsFailed)
                    _thumbnail = GetThumbnail();
                return _thumbnail;
            }
        }

        /// <summary>
        /// Drops only the cached preview, so the next Thumbnail read decodes it again.
        /// </summary>
        public void Dispose()
        {
            _thumbnail = null;
        }

        /// <summary>
        /// Uses the embedded thumbnail when the file has one. Otherwise it decodes the whole image
        /// scaled to 90 pixels high. Any exception is swallowed and returns whatever result held by
        /// then. So a failure while reading the tag gives the unrotated preview.
        /// </summary>
        private BitmapSource GetThumbnail()
        {
            BitmapSource result = null;
            BitmapMetadata metadata = null;
            double rotation = 0;
            try
            {
                var bitmapDecoder = BitmapFrame.Create(
                    new Uri(MediaUrl),
                    BitmapCreateOptions.DelayCreation, BitmapCacheOption.None);

                // Metadata is read only in the embedded-thumbnail branch. Previews decoded from
                // the full image are therefore never rotated.
                if (bitmapDecoder.Thumbnail == null)
                {
                    // блок для работы с файлами без встроенной миниатюры, такими как PNG
                    var bitmap = new BitmapImage();
                    bitmap.DecodePixelHeight = 90;
                    bitmap.BeginInit();
                    bitmap.UriSource = new Uri(MediaUrl);
                    bitmap.CacheOption = BitmapCacheOption.None;
                    bitmap.CreateOptions = BitmapCreateOptions.DelayCreation;
                    bitmap.EndInit();

                    // Frozen bitmaps can be read from threads other than the one that created
                    // them.
                    if (bitmap.CanFreeze) { bitmap.Freeze(); }

                    result = bitmap;
                }
                else
                {
                    metadata = bitmapDecoder.Metadata as BitmapMetadata;
                    result = bitmapDecoder.Thumbnail;
                }
                if (metadata != null && result != null)
                {
                    if (metadata.GetQuery("/app1/ifd/{ushort=274}") != null)
                    {
                        // Tag 274 is the EXIF orientation. Its numeric string is parsed into the
                        // enum by value.
                        orientation = (ExifOrientations)Enum.Parse(typeof(ExifOrientations), metadata.GetQuery("/app1/ifd/{ushort=274}").ToString());
                    }
                    switch (orientation)
                    {
                        case ExifOrientations.Rotate90:
                            // The rotation is the opposite of the tagged turn, so the preview
                            // shows upright.
                            rotation = -90;
                            break;
                        case ExifOrientations.Rotate180:
                            rotation = 180;
                            break;
                        case ExifOrientations.Rotate270:
                            rotation = 90;
                            break;
                    }

                    if (rotation != 0)
                    {
                        // Wraps a clone instead of the decoder's thumbnail, then freezes it so it
                        // can cross threads.
                        result = new TransformedBitmap(
                                result.Clone(),
                                new RotateTransform(rotation));
                        result.Freeze();
                    }
                }
            }
            catch (Exception)
            {
            }
            return result;
        }

        /// <summary>
        /// Public, so code outside the class can raise change notices. Nothing happens when no
        /// handler is attached.
        /// </summary>
        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

    }
}
