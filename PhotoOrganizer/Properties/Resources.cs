/*
 * Loads the tray pictures from resources embedded in the assembly. Each property read opens a new
 * stream and builds a new Icon or Bitmap, so each call returns a fresh object that the caller
 * owns.
 */
using System.Drawing;
using System.IO;

namespace Organizer.Properties
{
    /// <summary>
    /// The tray icon and the tray menu's pictures, embedded from this folder (blank placeholders).
    /// </summary>
    internal static class Resources
    {
        private static Stream Open(string fileName)
        {
            // The name must match the embedded resource's full name exactly, including case and
            // the "Organizer.Properties." prefix.
            return typeof(Resources).Assembly.GetManifestResourceStream("Organizer.Properties." + fileName);
        }

        internal static Icon icon_16x16_WT1 { get { return new Icon(Open("icon_16x16_WT1.ico")); } }
        internal static Bitmap icon_16x16_WT { get { return new Bitmap(Open("icon_16x16_WT.png")); } }
        internal static Bitmap quite { get { return new Bitmap(Open("quite.png")); } }
        internal static Bitmap updates { get { return new Bitmap(Open("updates.png")); } }
        internal static Bitmap backupinfo { get { return new Bitmap(Open("backupinfo.png")); } }
    }
}
