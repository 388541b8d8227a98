using System;
using ExifLib;

namespace Organizer
{
    /// <summary>
    /// The EXIF details of one photo file: taken date, size, camera, focal length and exposure.
    /// A value the file lacks stays null (strings stay ""), so DateImageTaken.ToString() is ""
    /// for a photo without a taken date.
    /// </summary>
    public class ExifMetaInfo
    {
        public DateTime? DateImageTaken { get; private set; }
        public uint? Width { get; private set; }
        public uint? Height { get; private set; }
        public string EquipmentManufacturer { get; private set; }
        public string CameraModel { get; private set; }
        public double? FocalLength { get; private set; }
        public double? ExposureTime { get; private set; }

        public ExifMetaInfo(Uri imageUri)
        {
            EquipmentManufacturer = "";
            CameraModel = "";
            ExifReader reader;
            try
            {
                reader = new ExifReader(imageUri.LocalPath);
            }
            catch (Exception)
            {
                // Not an image the reader knows, or unreadable: no EXIF details.
                return;
            }
            using (reader)
            {
                DateTime taken;
                if (reader.GetTagValue(ExifTags.DateTimeOriginal, out taken))
                    DateImageTaken = taken;
                uint size;
                if (reader.GetTagValue(ExifTags.PixelXDimension, out size))
                    Width = size;
                if (reader.GetTagValue(ExifTags.PixelYDimension, out size))
                    Height = size;
                string text;
                if (reader.GetTagValue(ExifTags.Make, out text))
                    EquipmentManufacturer = text;
                if (reader.GetTagValue(ExifTags.Model, out text))
                    CameraModel = text;
                double number;
                if (reader.GetTagValue(ExifTags.FocalLength, out number))
                    FocalLength = number;
                if (reader.GetTagValue(ExifTags.ExposureTime, out number))
                    ExposureTime = number;
            }
        }
    }
}
