// Stand-in for FlickrNet: the members the program calls, each sent as a signed request to the
// Flickr REST endpoint named by the FlickrRestEndpoint setting (sign-in page: FlickrAuthEndpoint)
// and read from the XML reply. Nothing is answered here.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Xml;

namespace FlickrNet
{
    public enum AuthLevel { None, Read, Write, Delete }

    public static class Cache
    {
        public static bool CacheDisabled { get; set; }
    }

    public class Photoset
    {
        public string PhotosetId { get; set; }
        public string Title { get; set; }
        public int NumberOfPhotos { get; set; }
        public int NumberOfVideos { get; set; }
    }

    public class Photo
    {
        public string PhotoId { get; set; }
        public string Title { get; set; }
        public string Media { get; set; }
        public DateTime DateTaken { get; set; }
        public string OriginalUrl { get; set; }
        public string LargeUrl { get; set; }
        public string MediumUrl { get; set; }
    }

    public class PhotosetCollection : List<Photoset> { }

    public class PhotosetPhotoCollection : List<Photo> { }

    public class Flickr
    {
        // Replies are not cached by this stand-in, so the cache switches change nothing.
        public static bool CacheDisabled { get; set; }
        public bool InstanceCacheDisabled { get; set; }

        public string ApiKey { get; set; }
        public string ApiSecret { get; set; }
        public string AuthToken { get; set; }

        public Flickr() { }

        public Flickr(string apiKey, string sharedSecret)
        {
            ApiKey = apiKey;
            ApiSecret = sharedSecret;
        }

        private static string Setting(string name, string fallback)
        {
            return ConfigurationManager.AppSettings[name] ?? fallback;
        }

        public string AuthGetFrob()
        {
            return Call(new Dictionary<string, string> { { "method", "flickr.auth.getFrob" } }).SelectSingleNode("frob").InnerText;
        }

        public string AuthCalcUrl(string frob, AuthLevel authLevel)
        {
            Dictionary<string, string> p = new Dictionary<string, string>
            {
                { "api_key", ApiKey }, { "perms", authLevel.ToString().ToLowerInvariant() }, { "frob", frob }
            };
            p["api_sig"] = Sign(p);
            return Setting("FlickrAuthEndpoint", "https://www.flickr.com/services/auth/") + "?" + Query(p);
        }

        public PhotosetCollection PhotosetsGetList()
        {
            PhotosetCollection sets = new PhotosetCollection();
            foreach (XmlElement e in Call(new Dictionary<string, string> { { "method", "flickr.photosets.getList" } }).SelectNodes("photosets/photoset"))
            {
                sets.Add(new Photoset
                {
                    PhotosetId = e.GetAttribute("id"),
                    Title = e.SelectSingleNode("title") == null ? "" : e.SelectSingleNode("title").InnerText,
                    NumberOfPhotos = ToInt(e.GetAttribute("photos")),
                    NumberOfVideos = ToInt(e.GetAttribute("videos"))
                });
            }
            return sets;
        }

        public PhotosetPhotoCollection PhotosetsGetPhotos(string photosetId, int page, int perPage)
        {
            PhotosetPhotoCollection photos = new PhotosetPhotoCollection();
            XmlNode rsp = Call(new Dictionary<string, string>
            {
                { "method", "flickr.photosets.getPhotos" }, { "photoset_id", photosetId },
                { "extras", "date_taken,media,url_o,url_l,url_m" },
                { "page", page.ToString(CultureInfo.InvariantCulture) }, { "per_page", perPage.ToString(CultureInfo.InvariantCulture) }
            });
            foreach (XmlElement e in rsp.SelectNodes("photoset/photo"))
            {
                DateTime taken;
                DateTime.TryParse(e.GetAttribute("datetaken"), CultureInfo.InvariantCulture, DateTimeStyles.None, out taken);
                photos.Add(new Photo
                {
                    PhotoId = e.GetAttribute("id"),
                    Title = e.GetAttribute("title"),
                    Media = e.GetAttribute("media"),
                    DateTaken = taken,
                    OriginalUrl = Url(e, "url_o"),
                    LargeUrl = Url(e, "url_l"),
                    MediumUrl = Url(e, "url_m")
                });
            }
            return photos;
        }

        private static string Url(XmlElement e, string name)
        {
            return e.HasAttribute(name) ? e.GetAttribute(name) : null;
        }

        private static int ToInt(string s)
        {
            int n;
            return int.TryParse(s, out n) ? n : 0;
        }

        /// <summary>Sends a signed GET and returns the rsp element; a failed reply throws with Flickr's message.</summary>
        private XmlNode Call(Dictionary<string, string> parameters)
        {
            parameters["api_key"] = ApiKey;
            if (!string.IsNullOrEmpty(AuthToken))
                parameters["auth_token"] = AuthToken;
            parameters["api_sig"] = Sign(parameters);

            string reply;
            using (WebClient client = new WebClient())
            {
                client.Encoding = Encoding.UTF8;
                reply = client.DownloadString(Setting("FlickrRestEndpoint", "https://api.flickr.com/services/rest/") + "?" + Query(parameters));
            }
            XmlDocument doc = new XmlDocument();
            doc.LoadXml(reply);
            XmlElement rsp = doc.DocumentElement;
            if (rsp.GetAttribute("stat") != "ok")
            {
                XmlElement err = rsp.SelectSingleNode("err") as XmlElement;
                // A failed reply throws a plain Exception that carries only Flickr's msg text.
                // FlickrNet instead throws its FlickrApiException, which also carries the error
                // code.
                throw new Exception(err == null ? "Flickr call failed" : err.GetAttribute("msg"));
            }
            return rsp;
        }

        /// <summary>api_sig: MD5 of the shared secret followed by each name and value, in name order.</summary>
        private string Sign(Dictionary<string, string> parameters)
        {
            StringBuilder sb = new StringBuilder(ApiSecret);
            foreach (KeyValuePair<string, string> p in parameters.Where(p => p.Key != "api_sig").OrderBy(p => p.Key, StringComparer.Ordinal))
                sb.Append(p.Key).Append(p.Value);
            using (MD5 md5 = MD5.Create())
            {
                return string.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(sb.ToString())).Select(b => b.ToString("x2")));
            }
        }

        private static string Query(Dictionary<string, string> parameters)
        {
            return string.Join("&", parameters.Select(p => p.Key + "=" + Uri.EscapeDataString(p.Value ?? "")));
        }
    }
}
