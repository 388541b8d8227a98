/*
 * Builds a two-level ObservableCollection tree for photo browsing: each WorldArea is a top node (a
 * year, a city, or a caller-given label) holding Country entries, one per month that has photos.
 * The static helpers run SQLite SELECTs over LatLongDetails through pbmSqliteHelper.readerQuery
 * and return DataTables. The GetAll overloads chain these helpers from outer to inner: years or
 * cities first, then years per city, then months per year. Each month row becomes a Country
 * labelled like "Mar 2018". Every query helper returns an empty table on failure, and GetAll wraps
 * each loop level in its own try, so a bad row drops only that entry or node rather than the whole
 * result.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;

namespace Organizer
{
    /// <summary>
    /// Represents a WorldArea object.
    /// This object contains Name and list of Countries.
    /// </summary>
    public class WorldArea
    {
        private string _name = "";
        /// <summary>
        /// May stay null after construction, because the name-only constructor passes null.
        /// Countries creates an empty collection on first read, so read it through the property
        /// rather than this field.
        /// </summary>
        private ObservableCollection<Country> _countries = null;
        /// <summary>
        /// Empty constructor.
        /// </summary>
        public WorldArea()
        {
        }

        /// <summary>
        /// Constructor to instantiate WorldArea object 
        /// with name provided.
        /// </summary>
        /// <param name="name">Name of the world area.</param>
        public WorldArea(string name)
            :
            this(name, null)
        {
        }

        /// <summary>
        /// Constructor to instantiate WorldArea object 
        /// with name and countries provided.
        /// </summary>
        /// <param name="name">Name of the world area.</param>
        /// <param name="contries">Countries contained in the world area.</param>
        public WorldArea(string name, ObservableCollection<Country> contries)
        {
            _name = name;
            // The collection is stored by reference, so later changes the caller makes to it show
            // up in Countries.
            _countries = contries;
        }

        /// <summary>
        /// Gets/Sets the name of the world.
        /// </summary>
        public string Name
        {
            get { return _name; }
            set { _name = value; }
        }

        /// <summary>
        /// Gets the path of the image.
        /// </summary>
        public string ImageUrl
        {
            // The same fixed relative path for every area, matching Country.ImageUrl.
            get { return "../images/folder-selected-icon.png"; }
        }

        /// <summary>
        /// Gets/Sets the countries list.
        /// </summary>
        public ObservableCollection<Country> Countries
        {
            get 
            {
                // Lazy creation means the getter never returns null, so GetAll can call
                // Countries.Add on a freshly built WorldArea without setting the collection first.
                // Setting Countries to null just restarts this on the next read.
                if (_countries == null)
                    _countries = new ObservableCollection<Country>();

                return _countries; 
            }
            set { _countries = value; }
        }

        /// <summary>
        /// Month in two digit
        /// </summary>
        /// <param name="month">Month as integer</param>
        /// <returns>month in two digit</returns>
        public static string GetMonthInTwoDigit(int month)
        {
            // Anything outside 1 to 12 falls through every branch and returns this empty string;
            // for example, 7 gives "07" but 0 or 13 gives "".
            string monthInTwoDigit = "";
            try
            {
                if (month == 1)
                {
                    monthInTwoDigit = "01";
                }
                else if (month == 2)
                {
                    monthInTwoDigit = "02";
                }
                else if (month == 3)
                {
                    monthInTwoDigit = "03";
                }
                else if (month == 4)
                {
                    monthInTwoDigit = "04";
                }
                else if (month == 5)
                {
                    monthInTwoDigit = "05";
                }
                else if (month == 6)
                {
                    monthInTwoDigit = "06";
                }
                else if (month == 7)
                {
                    monthInTwoDigit = "07";
                }
                else if (month == 8)
                {
                    monthInTwoDigit = "08";
                }
                else if (month == 9)
                {
                    monthInTwoDigit = "09";
                }
                else if (month == 10)
                {
                    monthInTwoDigit = "10";
                }
                else if (month == 11)
                {
                    monthInTwoDigit = "11";
                }
                else if (month == 12)
                {
                    monthInTwoDigit = "12";
                }
                return monthInTwoDigit;
            }
            catch (Exception ex)
            {
                return monthInTwoDigit;
            }
        }

        /// <summary>
        /// Get Month Name
        /// </summary>
        /// <param name="month">month as integer</param>
        /// <returns>Month Name</returns>
        public static string GetMonthName(int month)
        {
            // Labels vary in length: most are three letters, but 6, 7 and 9 give "June", "July"
            // and "Sept". Anything outside 1 to 12 gives "". GetAll appends the year, so month 9
            // of 2017 is shown as "Sept 2017".
            string monthName = "";
            try
            {
                if (month == 1)
                {
                    monthName = "Jan";
                }
                else if (month == 2)
                {
                    monthName = "Feb";
                }
                else if (month == 3)
                {
                    monthName = "Mar";
                }
                else if (month == 4)
                {
                    monthName = "Apr";
                }
                else if (month == 5)
                {
                    monthName = "May";
                }
                else if (month == 6)
                {
                    monthName = "June";
                }
                else if (month == 7)
                {
                    monthName = "July";
                }
                else if (month == 8)
                {
                    monthName = "Aug";
                }
                else if (month == 9)
                {
                    monthName = "Sept";
                }
                else if (month == 10)
                {
                    monthName = "Oct";
                }
                else if (month == 11)
                {
                    monthName = "Nov";
                }
                else if (month == 12)
                {
                    monthName = "Dec";
                }

                return monthName;
            }
            catch (Exception ex)
            {
                return monthName;
            }
        }

        /// <summary>
        /// Gets distinct years from database
        /// </summary>
        /// <returns>DataTable: Distinct Years</returns>
        public static System.Data.DataTable getDistinct_Year_Custom(DateTime st_date, DateTime end_date)
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // Both bounds are written as yyyy-MM-dd and wrapped in SQLite date(), and BETWEEN
                // includes both ends. The result column is named year, which the date branch of
                // the six-argument GetAll reads.
                string query = "Select DISTINCT strftime('%Y',Img_Date) as year FROM LatLongDetails"
                    + " where  Img_Date is not null and "
                    + " Img_Date between date('" + st_date.ToString("yyyy-MM-dd") + "') and date('" + end_date.ToString("yyyy-MM-dd") + "')"
                    + " order by Img_Date";
                // If the query throws, the catch hands back the empty table made above, so callers
                // see zero rows instead of an exception.
                dt = pbmSqliteHelper.readerQuery(query);
                return dt;
            }
            catch (Exception ex)
            {
                
                return dt;
            }
        }

        /// <summary>
        /// Gets distinct Cities from database by Years for custom date range
        /// </summary>
        /// <param name="cityName">City Name</param>
        /// <returns>DataTable: Distinct Years</returns>
        public static System.Data.DataTable getDistinct_YearsByCity_Custom(string cityName, DateTime startDate, DateTime endDate)
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // Single quotes in the city are doubled so the name stays one SQL literal; for
                // example, St. John's becomes 'St. John''s'. A null city becomes '' and matches
                // only rows whose City is empty. The alias here is years, not year, and callers
                // index it that way.
                string query = "Select DISTINCT strftime('%Y',Img_Date) as years FROM LatLongDetails"
                    + " where City ='" + (cityName ?? "").Replace("'", "''") + "'"
                    + " and Img_Date between date('" + startDate.ToString("yyyy-MM-dd") + "') and date('" + endDate.ToString("yyyy-MM-dd") + "')"
                    + " order by Img_Date";
                dt = pbmSqliteHelper.readerQuery(query);
                return dt;
            }
            catch (Exception ex)
            {
                return dt;
            }
        }

        /// <summary>
        /// Gets distinct years from database
        /// </summary>
        /// <returns>DataTable: Distinct Years</returns>
        public static System.Data.DataTable getDistinct_Year()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // Rows without an Img_Date are left out, so no year row from this query is null.
                string query = "Select DISTINCT strftime('%Y',Img_Date) as year FROM LatLongDetails"
                    + " where  Img_Date is not null"
                    + " order by Img_Date";
                dt = pbmSqliteHelper.readerQuery(query);
                return dt;
            }
            catch (Exception ex)
            {
                return dt;
            }
        }


        /// <summary>
        /// Gets distinct cities from database
        /// </summary>
        /// <returns>DataTable: Distinct Cities</returns>
        public static System.Data.DataTable getDistinct_City()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // Rows with an empty City are excluded; a NULL City is excluded too, because NULL
                // != '' is not true in SQL. Cities come back sorted by name in the column city.
                string query = "Select DISTINCT City as city FROM LatLongDetails where city!='' order by City";
                dt = pbmSqliteHelper.readerQuery(query);
                return dt;
            }
            catch (Exception ex)
            {
                return dt;
            }
        }

        /// <summary>
        /// Gets distinct years by City from database
        /// </summary>
        /// <param name="cityName">City Name</param>
        /// <returns>DataTable: Distinct Years by City</returns>
        public static System.Data.DataTable getDistinct_YearsByCity(string cityName)
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // Matches on city alone with no date filter. A matching row with no Img_Date
                // yields a null years value, and GetAll's per-year try catches the failed
                // conversion of it.
                string query = "Select DISTINCT strftime('%Y',Img_Date) as years FROM LatLongDetails"
                    + " where City ='" + (cityName ?? "").Replace("'", "''") + "'"
                    + " order by Img_Date";
                dt = pbmSqliteHelper.readerQuery(query);
                return dt;
            }
            catch (Exception ex)
            {
                return dt;
            }
        }

        /// <summary>
        /// Gets distinct months by City by years from database
        /// </summary>
        /// <param name="cityName">City Name</param>
        /// <param name="year">Year</param>
        /// <returns>DataTable: Distinct Months by City, and year</returns>
        public static System.Data.DataTable getDistinct_MonthsByCityByYears(string cityName, int year)
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // The int year is concatenated and compared with strftime's text output, so 2018
                // becomes '2018'. Months come back as two-digit text such as '03' in column month.
                // GetAll converts that text to an int for GetMonthName and also stores it
                // unchanged in Country.
                string query = "Select DISTINCT strftime('%m',Img_Date) month "
                    + " FROM LatLongDetails"
                    + " where City ='" + (cityName ?? "").Replace("'", "''") + "'"
                    + " and strftime('%Y',Img_Date) = '" + year + "'"
                    + " order by Img_Date";
                dt = pbmSqliteHelper.readerQuery(query);
                return dt;
            }
            catch (Exception ex)
            {
                return dt;
            }
        }

        /// <summary>
        /// Gets distinct months by year from database
        /// </summary>
        /// <param name="year">Year</param>
        /// <returns>DataTable: Distinct Months by year</returns>
        public static System.Data.DataTable getMonthsByYear(int year)
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // Same month lookup as above without the city condition; the DATE VIEW branch of
                // the two-argument GetAll uses it.
                string query = "SELECT DISTINCT strftime('%m',Img_Date) as month FROM LatLongDetails"
                    + " where strftime('%Y', Img_Date) ='" + year + "'"
                    + " order by Img_Date";
                dt = pbmSqliteHelper.readerQuery(query);
                return dt;
            }
            catch (Exception ex)
            {
                return dt;
            }
        }

        /// <summary>
        /// Gets distinct months by year within a date range, optionally by City (null for any city).
        /// </summary>
        private static System.Data.DataTable getMonthsByYear_Custom(string cityName, int year, DateTime startDate, DateTime endDate)
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            try
            {
                // The city condition is added only when cityName is non-null, so null means any
                // city while "" means only rows with an empty City. Year, city and both dates go
                // to readerQuery as SQLiteParameter objects instead of being spliced into the
                // text. @city is always supplied, even when the query text has no placeholder for
                // it.
                string query = "SELECT DISTINCT strftime('%m',Img_Date) as month FROM LatLongDetails"
                    + " where strftime('%Y', Img_Date) = @year"
                    + (cityName == null ? "" : " and City = @city")
                    + " and Img_Date between date(@start) and date(@end)"
                    + " order by Img_Date";
                dt = pbmSqliteHelper.readerQuery(query,
                    new System.Data.SQLite.SQLiteParameter("@year", year.ToString()),
                    new System.Data.SQLite.SQLiteParameter("@city", cityName),
                    new System.Data.SQLite.SQLiteParameter("@start", startDate.ToString("yyyy-MM-dd")),
                    new System.Data.SQLite.SQLiteParameter("@end", endDate.ToString("yyyy-MM-dd")));
            }
            catch (Exception ex)
            {
            }
            // On any failure dt is still the empty table created above, since it is assigned only
            // after readerQuery returns.
            return dt;
        }

        /// <summary>
        /// Function to get world area from option.
        /// </summary>
        /// <param name="optionChoosen">
        /// Option choosen to read from database. 
        /// Date view or place view (DATE VIEW or PLACE VIEW)
        /// </param>
        /// <param name="Menu_Type">Main Menu type like Photos or Person etc.</param>
        /// <returns>List of world area read from database</returns>
        public static System.Collections.ObjectModel.ObservableCollection<WorldArea> GetAll(string optionChoosen, string Menu_Type, string selectedCity, string customViewName)
        {
            System.Collections.ObjectModel.ObservableCollection<WorldArea> worlds = new System.Collections.ObjectModel.ObservableCollection<WorldArea>();
            try
            {
                // An empty selectedCity returns the empty collection. Otherwise the result holds
                // at most one node, labelled with customViewName rather than the city.
                if (selectedCity != "")
                {
                    WorldArea world = null;
                    world = new WorldArea();
                    world.Name = customViewName;
                    System.Data.DataTable dtYears = new System.Data.DataTable();
                    dtYears = WorldArea.getDistinct_YearsByCity(selectedCity);
                    // Walks the city's years, then the months within each year. For example, year
                    // 2018 with months 03 and 07 gives the entries "Mar 2018" and "July 2018".
                    for (int i = 0; i < dtYears.Rows.Count; i++)
                    {
                        try
                        {
                            System.Data.DataTable dtMonths = new System.Data.DataTable();
                            // Convert.ToInt32 parses the year text; a null or non-numeric year
                            // throws, and this try then skips that whole year.
                            dtMonths = WorldArea.getDistinct_MonthsByCityByYears(selectedCity, Convert.ToInt32(dtYears.Rows[i]["years"]));
                            for (int j = 0; j < dtMonths.Rows.Count; j++)
                            {
                                try
                                {
                                    string monthName = WorldArea.GetMonthName(Convert.ToInt32(dtMonths.Rows[j]["month"]));
                                    // Country receives the display label, the city, the two-digit
                                    // month text, the year text and the PLACE VIEW tag, so each
                                    // entry keeps the city, month and year it was built from.
                                    world.Countries.Add(new Country(monthName + " " + dtYears.Rows[i]["years"].ToString()
                                        , selectedCity, dtMonths.Rows[j]["month"].ToString()
                                        , dtYears.Rows[i]["years"].ToString(), "PLACE VIEW"));
                                }
                                catch (Exception ex)
                                {
                                    
                                }
                            }
                        }
                        catch (Exception ex)
                        {
                        }
                    }
                    // A city with no usable month entries yields no node at all.
                    if (world.Countries.Count > 0)
                    {
                        worlds.Add(world);
                    }
                }
            }
            catch (Exception ex)
            {
            }
            return worlds;
        }

        /// <summary>
        /// Function to get world area from option.
        /// </summary>
        /// <param name="optionChoosen">
        /// Option choosen to read from database. 
        /// Date view or place view (DATE VIEW or PLACE VIEW)
        /// </param>
        /// <param name="Menu_Type">Main Menu type like Photos or Person etc.</param>
        /// <param name="startDate">start Date</param>
        /// <param name="endDate">end date</param>
        /// <param name="selectedCity">Selected City Name</param>
        /// <returns>List of world area read from database</returns>
        public static System.Collections.ObjectModel.ObservableCollection<WorldArea> GetAll(string optionChoosen, string Menu_Type, DateTime startDate, DateTime endDate, string selectedCity, string customViewName)
        {
            // If an exception escapes the loops, the nodes added so far are still returned,
            // because the outer catch falls through to the return.
            System.Collections.ObjectModel.ObservableCollection<WorldArea> worlds = new System.Collections.ObjectModel.ObservableCollection<WorldArea>();
            try
            {
                // An empty city gives the date-range tree grouped by year. Any other value,
                // including null, goes to the city branch.
                if (selectedCity == "")
                {
                    #region Read Custom Date View
                    System.Data.DataTable dt = new System.Data.DataTable();
                    dt = WorldArea.getDistinct_Year_Custom(startDate, endDate);
                    WorldArea world = null;
                    for (int i = 0; i < dt.Rows.Count; i++)
                    {
                        try
                        {
                            // A fresh node per year, named by the year text, for example "2018".
                            world = new WorldArea();
                            world.Name = dt.Rows[i]["year"].ToString();
                            System.Data.DataTable dtMonths = new System.Data.DataTable();
                            // Months are read for the year within the date range.
                            dtMonths = WorldArea.getMonthsByYear_Custom(null, Convert.ToInt32(dt.Rows[i]["year"]), startDate, endDate);
                            for (int j = 0; j < dtMonths.Rows.Count; j++)
                            {
                                try
                                {
                                    string monthName = WorldArea.GetMonthName(Convert.ToInt32(dtMonths.Rows[j]["month"]));
                                    // Uses the four-argument constructor, which leaves City_Name
                                    // null, and tags the entry DATE VIEW.
                                    world.Countries.Add(new Country(monthName + " " + dt.Rows[i]["year"].ToString()
                                        , dtMonths.Rows[j]["month"].ToString(), dt.Rows[i]["year"].ToString(),"DATE VIEW"));
                                }
                                catch (Exception ex)
                                {
                                    
                                }
                            }
                            // Added even when no month entry was built, unlike the city branch
                            // below.
                            worlds.Add(world);
                        }
                        catch (Exception ex)
                        {
                        }
                    }
                    #endregion
                }
                else 
                {

                    #region Read Custom Date View wit City Selection
                        WorldArea world = null;
                        world = new WorldArea();
                        // Here the node is named after the city itself, whereas the four-argument
                        // GetAll uses customViewName.
                        world.Name =  selectedCity;
                        System.Data.DataTable dt = new System.Data.DataTable();
                        dt = WorldArea.getDistinct_YearsByCity_Custom(selectedCity, startDate, endDate);
                        for (int i = 0; i < dt.Rows.Count; i++)
                        {
                            try
                            {
                                System.Data.DataTable dtMonths = new System.Data.DataTable();
                                // Months are read for the city and year within the date range.
                                dtMonths = WorldArea.getMonthsByYear_Custom(selectedCity ?? "", Convert.ToInt32(dt.Rows[i]["years"]), startDate, endDate);
                                for (int j = 0; j < dtMonths.Rows.Count; j++)
                                {
                                    try
                                    {
                                        string monthName = WorldArea.GetMonthName(Convert.ToInt32(dtMonths.Rows[j]["month"]));
                                        // Entries are tagged PLACE VIEW and carry the city, like
                                        // those of the four-argument GetAll.
                                        world.Countries.Add(new Country(monthName + " " + dt.Rows[i]["years"].ToString()
                                            , selectedCity, dtMonths.Rows[j]["month"].ToString()
                                            , dt.Rows[i]["years"].ToString(), "PLACE VIEW"));
                                    }
                                    catch (Exception ex)
                                    {
                                    }

                                }
                            }
                            catch (Exception ex)
                            {
                            }
                        }
                        if (world.Countries.Count > 0)
                        {
                            worlds.Add(world);
                        }
                        
                    #endregion
                }


            }
            catch (Exception ex)
            {
            }
            return worlds;
        }


        /// <summary>
        /// Function to get world area from option.
        /// </summary>
        /// <param name="optionChoosen">
        /// Option choosen to read from database. 
        /// Date view or place view (DATE VIEW or PLACE VIEW)
        /// </param>
        /// <param name="Menu_Type">Main Menu type like Photos or Person etc.</param>
        /// <returns>List of world area read from database</returns>
        public static System.Collections.ObjectModel.ObservableCollection<WorldArea> GetAll(string optionChoosen, string Menu_Type)
        {
            System.Collections.ObjectModel.ObservableCollection<WorldArea> worlds = new System.Collections.ObjectModel.ObservableCollection<WorldArea>();
            // Comparisons use ToUpper, so "date view" matches too. Neither argument may be null:
            // ToUpper on null throws, and this overload has no outer catch. DUPLICATES, or any
            // option other than the two views, returns an empty collection.
            if (Menu_Type.ToUpper() == "DUPLICATES")
            {
            }
            else if (optionChoosen.ToUpper() == "DATE VIEW")
            {
                System.Data.DataTable dt = new System.Data.DataTable();
                // One node per year with dated photos, each holding that year's months across all
                // cities.
                dt = WorldArea.getDistinct_Year();
                WorldArea world = null;
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    try
                    {
                        world = new WorldArea();
                        world.Name = dt.Rows[i]["year"].ToString();
                        System.Data.DataTable dtMonths = new System.Data.DataTable();
                        // The year text is parsed to an int and turned back into text inside the
                        // query.
                        dtMonths = WorldArea.getMonthsByYear(Convert.ToInt32(dt.Rows[i]["year"]));
                        for (int j = 0; j < dtMonths.Rows.Count; j++)
                        {
                            try
                            {
                                string monthName = WorldArea.GetMonthName(Convert.ToInt32(dtMonths.Rows[j]["month"]));
                                // For example, year 2016 and month '12' give "Dec 2016" with month
                                // "12", year "2016", source DATE VIEW and no city.
                                world.Countries.Add(new Country(monthName + " " + dt.Rows[i]["year"].ToString(),dtMonths.Rows[j]["month"].ToString(), dt.Rows[i]["year"].ToString(), "DATE VIEW"));
                            }
                            catch (Exception ex)
                            {
                            }
                        }
                        worlds.Add(world);
                    }
                    catch (Exception ex)
                    {
                    }

                }
            }
            else if (optionChoosen.ToUpper() == "PLACE VIEW")
            {
                System.Data.DataTable dt = new System.Data.DataTable();
                // Three nested queries (city, then its years, then the months of each year) are
                // flattened into one list of month entries per city node.
                dt = WorldArea.getDistinct_City();
                WorldArea world = null;
                for (int i = 0; i < dt.Rows.Count; i++)
                {
                    try
                    {
                        world = new WorldArea();
                        // The node takes the city name, and the same text goes to the year and
                        // month queries, which double any quotes themselves.
                        world.Name = dt.Rows[i]["city"].ToString();
                        System.Data.DataTable dtYears = new System.Data.DataTable();
                        dtYears = WorldArea.getDistinct_YearsByCity(dt.Rows[i]["city"].ToString());
                        for (int j = 0; j < dtYears.Rows.Count; j++)
                        {
                            try
                            {
                                System.Data.DataTable dtMonths = new System.Data.DataTable();
                                // A year that fails to convert skips just that year for this city.
                                dtMonths = WorldArea.getDistinct_MonthsByCityByYears(dt.Rows[i]["city"].ToString(), Convert.ToInt32(dtYears.Rows[j]["years"]));
                                for (int k = 0; k < dtMonths.Rows.Count; k++)
                                {
                                    try
                                    {
                                        string monthName = WorldArea.GetMonthName(Convert.ToInt32(dtMonths.Rows[k]["month"]));
                                        world.Countries.Add(new Country(monthName + " " + dtYears.Rows[j]["years"].ToString()
                                            , dt.Rows[i]["city"].ToString(), dtMonths.Rows[k]["month"].ToString()
                                            ,dtYears.Rows[j]["years"].ToString(), "PLACE VIEW"));
                                    }
                                    catch (Exception ex)
                                    {
                                        
                                    }
                                }
                            }
                            catch (Exception ex)
                            {

                            }
                        }
                        // Unlike the custom-range overloads, a city node is added even when its
                        // list stays empty.
                        worlds.Add(world);
                    }
                    catch (Exception ex)
                    {

                    }

                }
            }

            return worlds;
        }

        /// <summary>
        /// Displays human readable text form of this object instance.
        /// </summary>
        /// <returns>Human readable string form of this class.</returns>
        public override string ToString()
        {
            // object.ToString gives the full type name, Organizer.WorldArea, not Name, so every
            // instance yields the same text.
            return base.ToString();
        }
    }
}
