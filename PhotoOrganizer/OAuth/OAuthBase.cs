/*
 * Signs OAuth 1.0 requests with HMAC-SHA1. A caller gets a timestamp and nonce from
 * GenerateTimeStamp and GenerateNonce and passes them to GenerateSignature. GenerateSignature
 * merges the URL's query parameters with the oauth_ parameters, then encodes and sorts them. It
 * builds the base string from the method, the normalized URL and those parameters, and signs it
 * with the two secrets. UrlEncode does every encoding step, and includeVersion must be set before
 * the call to take effect.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography;
using System.Text;

namespace Organizer.OAuth
{
    /// <summary>
    /// OAuth 1.0 request signing (RFC 5849) for the SmugMug calls: the caller sends
    /// normalizedUrl + "?" + normalizedRequestParameters + "&amp;oauth_signature=" + UrlEncode(signature).
    /// </summary>
    public class OAuthBase
    {
        public enum SignatureTypes { HMACSHA1 }

        /// <summary>When true, oauth_version=1.0 is among the signed parameters.</summary>
        public bool includeVersion = false;

        /// <summary>
        /// One Random is shared by all instances; Random is not thread-safe, so GenerateNonce locks
        /// on it.
        /// </summary>
        private static readonly Random random = new Random();

        public string GenerateTimeStamp()
        {
            // Whole seconds since the Unix epoch in UTC; the long cast drops the fraction, so 1.9
            // s becomes "1".
            return ((long)(DateTime.UtcNow - new DateTime(1970, 1, 1)).TotalSeconds).ToString();
        }

        public string GenerateNonce()
        {
            lock (random)
            {
                // The upper bound is exclusive, so nonces run from 123400 to 9999998 and have six
                // or seven digits.
                return random.Next(123400, 9999999).ToString();
            }
        }

        /// <summary>Percent-encodes every byte of the UTF-8 text except A-Z a-z 0-9 - _ . ~ (RFC 3986).</summary>
        public string UrlEncode(string value)
        {
            StringBuilder sb = new StringBuilder();
            // A null value encodes as "". Each UTF-8 byte is tested alone, so bytes of multi-byte
            // characters fall outside the allowed set and are escaped; "é" gives "%C3%A9" and a
            // space gives "%20".
            foreach (byte b in Encoding.UTF8.GetBytes(value ?? ""))
            {
                char c = (char)b;
                if ((c >= 'A' && c <= 'Z') || (c >= 'a' && c <= 'z') || (c >= '0' && c <= '9') || c == '-' || c == '_' || c == '.' || c == '~')
                    sb.Append(c);
                else
                    sb.Append('%').Append(b.ToString("X2"));
            }
            return sb.ToString();
        }

        public string GenerateSignature(Uri url, string consumerKey, string consumerSecret, string token, string tokenSecret, string httpMethod, string timeStamp, string nonce, SignatureTypes signatureType, out string normalizedUrl, out string normalizedRequestParameters)
        {
            // The query of the URL is signed together with the oauth_ parameters.
            List<KeyValuePair<string, string>> parameters = new List<KeyValuePair<string, string>>();
            // Empty pieces are dropped, so "a=1&&b=2" yields two parameters. A piece with no '='
            // becomes a name with value "".
            foreach (string pair in url.Query.TrimStart('?').Split(new[] { '&' }, StringSplitOptions.RemoveEmptyEntries))
            {
                int eq = pair.IndexOf('=');
                string name = Uri.UnescapeDataString(eq < 0 ? pair : pair.Substring(0, eq));
                // '+' is turned into a space before unescaping, so "a+b" becomes "a b" while "%2B"
                // stays a literal '+'. Both are re-encoded later as "%20" and "%2B".
                string val = eq < 0 ? "" : Uri.UnescapeDataString(pair.Substring(eq + 1).Replace('+', ' '));
                parameters.Add(new KeyValuePair<string, string>(name, val));
            }
            parameters.Add(new KeyValuePair<string, string>("oauth_consumer_key", consumerKey));
            parameters.Add(new KeyValuePair<string, string>("oauth_nonce", nonce));
            parameters.Add(new KeyValuePair<string, string>("oauth_signature_method", "HMAC-SHA1"));
            parameters.Add(new KeyValuePair<string, string>("oauth_timestamp", timeStamp));
            // With no token, oauth_token is left out of the signed set altogether.
            if (!string.IsNullOrEmpty(token))
                parameters.Add(new KeyValuePair<string, string>("oauth_token", token));
            if (includeVersion)
                parameters.Add(new KeyValuePair<string, string>("oauth_version", "1.0"));

            // Pairs are encoded before sorting, and ordinal order runs over the encoded text.
            // Duplicate names are kept and ordered by value; for example "b=2&a=1&a=0" sorts to
            // "a=0&a=1&b=2".
            normalizedRequestParameters = string.Join("&", parameters
                .Select(p => new KeyValuePair<string, string>(UrlEncode(p.Key), UrlEncode(p.Value)))
                .OrderBy(p => p.Key, StringComparer.Ordinal).ThenBy(p => p.Value, StringComparer.Ordinal)
                .Select(p => p.Key + "=" + p.Value));

            normalizedUrl = url.Scheme + "://" + url.Host;
            // A default port is dropped and any other is kept. For example, https on 443 gives no
            // port, while 8443 gives ":8443". Query and fragment never enter normalizedUrl.
            if (!url.IsDefaultPort)
                normalizedUrl += ":" + url.Port;
            normalizedUrl += url.AbsolutePath;

            // The parameter string is encoded a second time here, so its '=' becomes "%3D" and its
            // '&' becomes "%26".
            string baseString = httpMethod.ToUpperInvariant() + "&" + UrlEncode(normalizedUrl) + "&" + UrlEncode(normalizedRequestParameters);
            // The '&' is always present. A null or empty tokenSecret gives a key of the form
            // "<encoded consumer secret>&".
            string key = UrlEncode(consumerSecret) + "&" + UrlEncode(tokenSecret);
            using (HMACSHA1 hmac = new HMACSHA1(Encoding.ASCII.GetBytes(key)))
            {
                // The digest is 20 bytes, so the Base64 result is 28 characters. ASCII is enough
                // here because the encoded parts hold only ASCII characters.
                return Convert.ToBase64String(hmac.ComputeHash(Encoding.ASCII.GetBytes(baseString)));
            }
        }
    }
}
