/*
 * Builds the smallest JPEG that carries an EXIF block with only a taken date and a GPS position.
 * Make lays out a big-endian TIFF structure: a header, three IFDs at fixed offsets, and then the
 * values that do not fit in an entry. That TIFF data is wrapped in a single APP1 segment between
 * the JPEG start and end markers.
 */
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace PhotoOrganizer.Tests
{
    /// <summary>Writes a JPEG holding only an EXIF block: taken date and GPS position (big-endian TIFF).</summary>
    internal static class TestJpeg
    {
        public static byte[] Make(string dateTaken, string latRef, double[] lat, string lonRef, double[] lon)
        {
            // Layout after the TIFF header (offset 8): IFD0 (2 entries), Exif IFD (1), GPS IFD (4), then values.
            const int ifd0 = 8, exif = ifd0 + 2 + 2 * 12 + 4, gps = exif + 2 + 12 + 4, data = gps + 2 + 4 * 12 + 4;
            MemoryStream tiff = new MemoryStream();
            BinaryWriter w = new BinaryWriter(tiff);
            List<byte> values = new List<byte>();
            // "MM" marks big-endian order and 42 is the TIFF magic number, followed by the offset
            // of IFD0.
            w.Write(new byte[] { (byte)'M', (byte)'M', 0, 42 }); U32(w, ifd0);

            // 0x8769 points to the Exif IFD and 0x8825 to the GPS IFD, both as LONG (type 4). A
            // next-IFD offset of 0 ends the chain.
            U16(w, 2); Entry(w, 0x8769, 4, 1, exif); Entry(w, 0x8825, 4, 1, gps); U32(w, 0);
            // 0x9003 is DateTimeOriginal, stored as ASCII (type 2). The count of 20 is 19
            // characters plus a NUL, kept at data+0.
            U16(w, 1); Entry(w, 0x9003, 2, 20, data + Add(values, Encoding.ASCII.GetBytes(dateTaken + "\0"))); U32(w, 0);
            U16(w, 4);
            // A reference is a letter plus a NUL. That fits in the 4-byte value field,
            // left-justified, which is why the letter is shifted into the top byte.
            Entry(w, 1, 2, 2, Encoding.ASCII.GetBytes(latRef)[0] << 24);
            // Type 5 is RATIONAL, and 3 rationals take 24 bytes. Latitude lands at data+20 after
            // the date, and longitude at data+44.
            Entry(w, 2, 5, 3, data + Add(values, Rationals(lat)));
            Entry(w, 3, 2, 2, Encoding.ASCII.GetBytes(lonRef)[0] << 24);
            Entry(w, 4, 5, 3, data + Add(values, Rationals(lon)));
            U32(w, 0);
            w.Write(values.ToArray());

            byte[] body = tiff.ToArray();
            MemoryStream jpeg = new MemoryStream();
            jpeg.Write(new byte[] { 0xFF, 0xD8, 0xFF, 0xE1 }, 0, 4);
            // The APP1 length counts its own 2 bytes, the 6-byte "Exif\0\0" header and the TIFF
            // body. TIFF offsets start after that header.
            int length = 2 + 6 + body.Length;
            jpeg.WriteByte((byte)(length >> 8)); jpeg.WriteByte((byte)length);
            jpeg.Write(Encoding.ASCII.GetBytes("Exif\0\0"), 0, 6);
            jpeg.Write(body, 0, body.Length);
            jpeg.Write(new byte[] { 0xFF, 0xD9 }, 0, 2);
            return jpeg.ToArray();
        }

        private static int Add(List<byte> values, byte[] bytes)
        {
            int at = values.Count;
            values.AddRange(bytes);
            return at;
        }

        private static byte[] Rationals(double[] parts)
        {
            MemoryStream m = new MemoryStream();
            BinaryWriter w = new BinaryWriter(m);
            // Each part becomes an integer numerator over 1, so fractions are dropped; 4.5, for
            // example, is written as 4/1.
            foreach (double p in parts) { U32(w, (int)p); U32(w, 1); }
            return m.ToArray();
        }

        private static void Entry(BinaryWriter w, int tag, int type, int count, int value)
        {
            U16(w, tag); U16(w, type); U32(w, count); U32(w, value);
        }

        /// <summary>
        /// Both U16 and U32 write the high byte first, to match the "MM" header.
        /// </summary>
        private static void U16(BinaryWriter w, int v) { w.Write((byte)(v >> 8)); w.Write((byte)v); }

        private static void U32(BinaryWriter w, int v) { U16(w, v >> 16); U16(w, v); }
    }
}
