/*
 * Tests of pbmSqliteHelper and WorldArea against a real SQLite catalogue. The application-data
 * folder is redirected to a new temp folder once per test run. All the tests in the class share
 * that one catalogue file and never clean it, so rows from one test are still there for the
 * others.
 */
using System;
using System.Data;
using System.Data.SQLite;
using System.IO;
using System.Linq;
using Organizer;
using Xunit;

namespace PhotoOrganizer.Tests
{
    public class CatalogueTests
    {
        /// <summary>Points the application-data folder (where the catalogue lives) at a fresh temp folder, once.</summary>
        internal static readonly string AppData = SetAppData();

        /// <summary>
        /// XDG_CONFIG_HOME is the variable .NET reads on Unix for the application-data folder. It
        /// has to be set before the helper first resolves the path, because the catalogue is
        /// created at that moment.
        /// </summary>
        private static string SetAppData()
        {
            string dir = Path.Combine(Path.GetTempPath(), "po-tests-" + Guid.NewGuid().ToString("N"));
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir);
            return dir;
        }

        [Fact]
        public void OpeningCreatesTheCatalogueThatQueriesWriteAndRead()
        {
            // Reading AppData forces the static initializer to run, so the folder is redirected
            // before pbmSqliteHelper is touched.
            Assert.NotNull(AppData);
            int added = pbmSqliteHelper.insertDeleteUpdateQuery(
                "INSERT INTO destinationFolder (folderName,folderPath) VALUES (@name,@path)",
                new SQLiteParameter("@name", "Photos"), new SQLiteParameter("@path", "/home/u/Photos"));
            // insertDeleteUpdateQuery returns the number of rows affected, which is 1 for one
            // insert.
            Assert.Equal(1, added);

            DataTable rows = pbmSqliteHelper.readerQuery("select folderName,folderPath from destinationFolder");
            Assert.Equal("/home/u/Photos", rows.Rows[0]["folderPath"]);
            Assert.Equal("Photos", pbmSqliteHelper.scalarQuery("select folderName from destinationFolder where folderPath=@p", new SQLiteParameter("@p", "/home/u/Photos")));
            // The catalogue is created as Contoso Labs/Organizer/Organizer.sqlite inside the
            // redirected folder.
            Assert.True(File.Exists(Path.Combine(AppData, "Contoso Labs", "Organizer", "Organizer.sqlite")));
        }

        [Fact]
        public void ANewPhotoRowWaitsToBeOrganized()
        {
            Assert.NotNull(AppData);
            // Organized is not given, so the row takes the column's default, and the query below
            // expects that default to be 0.
            pbmSqliteHelper.insertDeleteUpdateQuery("INSERT INTO LatLongDetails (FileName, Lat,Lon,Img_Date,sourceFolderFullPath) VALUES ('/src/a.jpg','','','2015-09-03','/src')");
            // OrganizePhotosInDestinationFolder picks up rows with Organized=0 that have a date.
            Assert.Equal(1, pbmSqliteHelper.readerQuery("Select FileName, Img_Date from LatLongDetails where Organized=0 and Img_Date is not null order by Img_Date").Rows.Count);
        }

        [Fact]
        public void ACustomDateViewListsOnlyTheMonthsInsideItsRange()
        {
            Assert.NotNull(AppData);
            pbmSqliteHelper.insertDeleteUpdateQuery("INSERT INTO LatLongDetails (FileName,Lat,Lon,Img_Date,sourceFolderFullPath,City) VALUES ('/src/feb.jpg','','','2019-02-10','/src','Lyon'), ('/src/jul.jpg','','','2019-07-05','/src','Lyon')");
            // The range runs from 1 January to 31 March 2019. It holds 10 February but not 5 July,
            // so only one month entry, named "Feb 2019", is expected under the year "2019".
            DateTime start = new DateTime(2019, 1, 1), end = new DateTime(2019, 3, 31);

            Assert.Equal(new[] { "Feb 2019" }, WorldArea.GetAll("", "", start, end, "", "").Single(w => w.Name == "2019").Countries.Select(c => c.Name));
            // The fifth argument narrows the result to the city Lyon. The single area returned
            // must still list only February.
            Assert.Equal(new[] { "Feb 2019" }, WorldArea.GetAll("", "", start, end, "Lyon", "").Single().Countries.Select(c => c.Name));
        }

        [Fact]
        public void ABadStatementReachesTheCaller()
        {
            Assert.NotNull(AppData);
            // The helper lets the SQLite error propagate to the caller.
            Assert.Throws<SQLiteException>(() => pbmSqliteHelper.insertDeleteUpdateQuery("INSERT INTO noSuchTable VALUES (1)"));
        }
    }
}
