/*
 * Unit tests for EXIF reading, OAuth 1.0 signing and month naming. The EXIF tests write throwaway
 * JPEG files built by TestJpeg to the temp folder and read them back through both ExifMetaInfo and
 * the ExifReader.
 */
using System;
using System.IO;
using System.Linq;
using ExifLib;
using Organizer;
using Organizer.OAuth;
using Xunit;

namespace PhotoOrganizer.Tests
{
    public class OrganizerTests
    {
        [Fact]
        public void ExifDateAndGpsAreReadFromAJpeg()
        {
            string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".jpg");
            // EXIF writes dates with colons. The position written is 33°52'04" S, 151°12'36" E.
            File.WriteAllBytes(file, TestJpeg.Make("2015:09:03 10:20:30", "S", new[] { 33.0, 52.0, 4.0 }, "E", new[] { 151.0, 12.0, 36.0 }));

            ExifMetaInfo info = new ExifMetaInfo(new Uri(file));
            Assert.Equal(new DateTime(2015, 9, 3, 10, 20, 30), info.DateImageTaken);
            // The test image holds no camera tags, so the model comes back empty.
            Assert.Equal("", info.CameraModel);

            using (ExifReader reader = new ExifReader(file))
            {
                double[] latitude;
                string latitudeRef;
                Assert.True(reader.GetTagValue(ExifTags.GPSLatitude, out latitude));
                Assert.True(reader.GetTagValue(ExifTags.GPSLatitudeRef, out latitudeRef));
                // Each degree, minute and second value is stored as n/1, so the values come back
                // as whole numbers.
                Assert.Equal(new[] { 33.0, 52.0, 4.0 }, latitude);
                Assert.Equal("S", latitudeRef);
            }
        }

        [Fact]
        public void APictureWithoutExifHasNoTakenDate()
        {
            string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".jpg");
            // Only the JPEG start and end markers, with no segments at all, so there is no EXIF
            // block to read.
            File.WriteAllBytes(file, new byte[] { 0xFF, 0xD8, 0xFF, 0xD9 });
            // The callers read "" as "no date" and fall back to the file's own time.
            Assert.Equal("", new ExifMetaInfo(new Uri(file)).DateImageTaken.ToString());
        }

        [Fact]
        public void OAuthSignatureMatchesTheSpecificationExample()
        {
            // The worked example of the OAuth 1.0 specification (appendix A.5).
            OAuthBase oAuth = new OAuthBase();
            // Adds oauth_version=1.0 to the signed parameters, which is required to reproduce the
            // expected signature.
            oAuth.includeVersion = true;
            string url, parameters;
            string signature = oAuth.GenerateSignature(new Uri("http://photos.example.net/photos?file=vacation.jpg&size=original"),
                "dpf43f3p2l4k3l03", "kd94hf93k423kf44", "nnpp935s01sl7vtp", "pfkkdhi9sl3r4s00", "GET", "1191242096", "kllo9940pd9333jh",
                OAuthBase.SignatureTypes.HMACSHA1, out url, out parameters);

            Assert.Equal("tR3+Ty81lMeYAr/Fid0kMTYa/WM=", signature);
            Assert.Equal("http://photos.example.net/photos", url);
            // The query's file and size parameters are merged with the oauth_ ones and sorted by
            // name, and the returned url has no query.
            Assert.Equal("file=vacation.jpg&oauth_consumer_key=dpf43f3p2l4k3l03&oauth_nonce=kllo9940pd9333jh&oauth_signature_method=HMAC-SHA1&oauth_timestamp=1191242096&oauth_token=nnpp935s01sl7vtp&oauth_version=1.0&size=original", parameters);
            // UrlEncode escapes '+', '/' and '=' with upper-case hex digits.
            Assert.Equal("tR3%2BTy81lMeYAr%2FFid0kMTYa%2FWM%3D", oAuth.UrlEncode(signature));
        }

        [Fact]
        public void DatedFoldersAreNamedByTheirMonth()
        {
            string[] expected = { "Jan", "Feb", "Mar", "Apr", "May", "June", "July", "Aug", "Sept", "Oct", "Nov", "Dec" };
            // MonthName takes a 1-based month. Some names are longer than three letters, such as
            // "June" and "Sept".
            Assert.Equal(expected, Enumerable.Range(1, 12).Select(OrganizedFolder.MonthName).ToArray());
            Assert.Equal("", OrganizedFolder.MonthName(13));
        }
    }
}
