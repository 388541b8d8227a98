// Stand-in for ExifLib (ExifReader, ExifTags): reads the EXIF tags the program asks for through
// the MetadataExtractor package. The file is read whole when the reader is made, so no file
// stays open afterwards.
using System;
using System.Collections.Generic;
using System.Linq;
using MetadataExtractor;
using MetadataExtractor.Formats.Exif;

namespace ExifLib
{
    public enum ExifTags
    {
        GPSLatitudeRef, GPSLatitude, GPSLongitudeRef, GPSLongitude,
        DateTimeOriginal, Make, Model, FocalLength, ExposureTime, PixelXDimension, PixelYDimension
    }

    public class ExifReader : IDisposable
    {
        private readonly IReadOnlyList<Directory> directories;

        public ExifReader(string fileName)
        {
            directories = ImageMetadataReader.ReadMetadata(fileName);
        }

        /// <summary>Gives the tag as T (double[] for degree/minute/second values, string, DateTime, double, uint); false when the image lacks it.</summary>
        public bool GetTagValue<T>(ExifTags tag, out T result)
        {
            result = default(T);
            Directory dir;
            int id = Locate(tag, out dir);
            if (dir == null)
                return false;

            object value;
            if (typeof(T) == typeof(double[]))
                value = dir.GetRationalArray(id).Select(r => r.ToDouble()).ToArray();
            else if (typeof(T) == typeof(string))
                value = dir.GetString(id).Trim();
            else if (typeof(T) == typeof(DateTime))
            {
                DateTime date;
                if (!dir.TryGetDateTime(id, out date))
                    return false;
                value = date;
            }
            else if (typeof(T) == typeof(double))
                value = dir.GetDouble(id);
            else if (typeof(T) == typeof(uint))
                value = (uint)dir.GetInt64(id);
            else
                throw new NotSupportedException(typeof(T).Name);

            result = (T)value;
            return true;
        }

        private int Locate(ExifTags tag, out Directory found)
        {
            int id;
            bool gps = false;
            switch (tag)
            {
                case ExifTags.GPSLatitudeRef: id = GpsDirectory.TagLatitudeRef; gps = true; break;
                case ExifTags.GPSLatitude: id = GpsDirectory.TagLatitude; gps = true; break;
                case ExifTags.GPSLongitudeRef: id = GpsDirectory.TagLongitudeRef; gps = true; break;
                case ExifTags.GPSLongitude: id = GpsDirectory.TagLongitude; gps = true; break;
                case ExifTags.DateTimeOriginal: id = ExifDirectoryBase.TagDateTimeOriginal; break;
                case ExifTags.Make: id = ExifDirectoryBase.TagMake; break;
                case ExifTags.Model: id = ExifDirectoryBase.TagModel; break;
                case ExifTags.FocalLength: id = ExifDirectoryBase.TagFocalLength; break;
                case ExifTags.ExposureTime: id = ExifDirectoryBase.TagExposureTime; break;
                case ExifTags.PixelXDimension: id = ExifDirectoryBase.TagExifImageWidth; break;
                default: id = ExifDirectoryBase.TagExifImageHeight; break;
            }
            found = directories.FirstOrDefault(d => (gps ? d is GpsDirectory : d is ExifDirectoryBase && !(d is GpsDirectory)) && d.ContainsTag(id));
            return id;
        }

        /// <summary>
        /// Dispose has nothing to release here, because the constructor already read the whole
        /// file. ExifLib's own reader keeps its file stream open and closes it in Dispose.
        /// </summary>
        public void Dispose()
        {
        }
    }
}
