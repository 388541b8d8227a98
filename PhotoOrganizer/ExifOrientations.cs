namespace Organizer
{
    /// <summary>
    /// EXIF orientation tag (274) values. Rotate270 (6) is a picture that needs turning 90 degrees
    /// clockwise to stand upright and Rotate90 (8) one that needs turning 90 degrees anticlockwise,
    /// as PhotoViewModel.GetThumbnail applies them.
    /// </summary>
    public enum ExifOrientations
    {
        Normal = 1,
        HorizontalFlip = 2,
        Rotate180 = 3,
        VerticalFlip = 4,
        Transpose = 5,
        Rotate270 = 6,
        Transverse = 7,
        Rotate90 = 8
    }
}
