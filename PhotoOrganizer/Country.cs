namespace Organizer
{
    /// <summary>
    /// Represents a Country object.
    /// This object contains Name, city, month, year and source.
    /// </summary>
    public class Country
    {
        /// <summary>
        /// Empty constructor.
        /// </summary>
        public Country()
            :
            this("")
        {
        }

        /// <summary>
        /// Constructor to instantiate Country object 
        /// with name provided.
        /// </summary>
        /// <param name="name">Name of the country.</param>
        public Country(string name)
        {
            // Only Name is set; the other properties stay null. The empty constructor passes "" so
            // Name is never null there.
            Name = name;
        }

        /// <summary>
        /// Name of the country.
        /// </summary>
        public string Name { get; set; }

        /// <summary>
        /// Gets the image Url.
        /// </summary>
        public string ImageUrl
        {
            get { return "../images/folder-selected-icon.png"; }
        }

        /// <summary>
        /// Gets/Sets city name
        /// </summary>
        public string City_Name { get; set; }
        /// <summary>
        /// Gets/Sets Selected month
        /// </summary>
        public string Selected_Month { get; set; }
        /// <summary>
        /// Gets/Sets Selected_Year
        /// </summary>
        public string Selected_Year { get; set; }

        /// <summary>
        /// Gets/Sets Source
        /// </summary>
        public string Source { get; set; }


        public Country(string name, string selected_month, string selected_year, string from_source)
        {
            // City_Name stays null. WorldArea uses this form for "DATE VIEW" entries.
            Name = name;
            Selected_Month = selected_month;
            Selected_Year = selected_year;
            Source = from_source;
        }

        public Country(string name, string city, string selected_month, string selected_year, string from_source)
        {
            // WorldArea uses this form for "PLACE VIEW" entries. Selected_Month keeps the
            // two-digit text, for example "09".
            Name = name;
            City_Name = city;
            Selected_Month = selected_month;
            Selected_Year = selected_year;
            Source = from_source;
        }
    }
}
