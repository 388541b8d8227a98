namespace Organizer
{
    /// <summary>
    /// An entry of the Photos side menu under By Date, By Place or By Custom: the same tile as on
    /// the photos home page (name, photo count, click shows its photos).
    /// </summary>
    public class ucDatePlaceCustomChild : ucAllPhotosHome
    {
        public ucDatePlaceCustomChild(string monthName, string yearName, MainWindow mainLoc, string viewType)
            : base(monthName, yearName, mainLoc, viewType) { }

        public ucDatePlaceCustomChild(string cityName, MainWindow mainLoc, string viewType)
            : base(cityName, mainLoc, viewType) { }

        public ucDatePlaceCustomChild(string folderName, MainWindow mainLoc, string viewType, int countOfFiles)
            : base(folderName, mainLoc, viewType, countOfFiles) { }
    }
}
