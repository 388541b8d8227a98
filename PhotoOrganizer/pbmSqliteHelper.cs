/*
 * Gives the program one SQLite catalogue in the user's application-data folder, plus static
 * methods to run statements against it. The static field initializers open the catalogue and run
 * the embedded schema script once per process. Every query method then locks on the class type, so
 * calls from different threads run one at a time. The non-query methods and the parameterless
 * reader work on a copy of the shared connection. The scalar methods and the parameterised reader
 * use conForInsert itself.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SQLite;
using System.IO;
using System.Windows;


namespace Organizer
{
    public static class pbmSqliteHelper
    {
        /// <summary>
        /// This field is declared before conForInsert because static initializers run in textual
        /// order and openCatalogue reads this path. Swapping the two would leave the path null when
        /// openCatalogue runs.
        /// </summary>
        static string conStr = pbmAppDataFolderFileNameDb();

        /// <summary>
        /// The one connection to the catalogue (StatsConst.conForInsert is this object). Opening it
        /// creates the folder and any missing table of DB/Organizer.sql.
        /// </summary>
        internal static readonly SQLiteConnection conForInsert = openCatalogue();

        private static string pbmAppDataFolderFileNameDb()
        {
            // Builds a per-user path under ApplicationData that ends in Organizer, then
            // Organizer.sqlite.
            return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Contoso Labs", "Organizer", "Organizer.sqlite");
        }

        private static SQLiteConnection openCatalogue()
        {
            // CreateDirectory also succeeds when the folder already exists, so this step behaves
            // the same on every start.
            Directory.CreateDirectory(Path.GetDirectoryName(conStr));
            SQLiteConnection cn = new SQLiteConnection("data source=" + conStr);
            cn.Open();
            // The whole embedded script runs as one command. A missing resource yields a null
            // stream, which StreamReader rejects. Any exception thrown here surfaces as a
            // TypeInitializationException on first use of the class.
            using (StreamReader schema = new StreamReader(typeof(pbmSqliteHelper).Assembly.GetManifestResourceStream("Organizer.DB.Organizer.sql")))
            using (SQLiteCommand create = new SQLiteCommand(schema.ReadToEnd(), cn))
            {
                create.ExecuteNonQuery();
            }
            return cn;
        }
        /// <summary>
        /// Returns a database path under the folder named by the ProgramFiles environment variable.
        /// </summary>
        private static string ProgramFilesx86()
        {
            lock (typeof(pbmSqliteHelper))
            {
                
                string path = "";
                if (8 == IntPtr.Size || !string.IsNullOrEmpty(Environment.GetEnvironmentVariable("PROCESSOR_ARCHITEW6432")))
                {
                    path = Environment.GetEnvironmentVariable("ProgramFiles(x86)");
                }
                path = Environment.GetEnvironmentVariable("ProgramFiles");
                var appFilesDir = new System.IO.DirectoryInfo(Environment.GetEnvironmentVariable("ProgramFiles"));
                path = appFilesDir.FullName + "\\PicBackMan\\picbackmanDb.sqlite";
                return path;
                
            }
        }

        /// <summary>
        /// Runs one parameterless statement on a copy of the shared connection, opened if closed
        /// and disposed afterwards. Returns ExecuteNonQuery's count of affected rows; exceptions
        /// are passed on to the caller.
        /// </summary>
        public static int insertDeleteUpdateQuery(string query)
        {
            lock (typeof(pbmSqliteHelper))
            {
                try
                {
                    int rowInserted = 0;
                    using (var cn = new SQLiteConnection(conForInsert))
                    {
                        SQLiteCommand qury = new SQLiteCommand(cn);
                        if (cn.State == ConnectionState.Closed)
                            cn.Open();
                        qury.CommandText = query;
                        rowInserted = qury.ExecuteNonQuery();
                   }
                    return rowInserted;
                    
                }
                catch (Exception ex)
                {
                    throw ex;
                }
            }
        }

        /// <summary>
        /// Same as the overload above, but adds the parameters first. A null array is skipped.
        /// </summary>
        public static int insertDeleteUpdateQuery(string query, params SQLiteParameter[] parameters)
        {
            lock (typeof(pbmSqliteHelper))
            {
                int rowInserted = 0;
                using (var cn = new SQLiteConnection(conForInsert))
                {
                    SQLiteCommand qury = new SQLiteCommand(cn);
                    if (cn.State == ConnectionState.Closed)
                        cn.Open();
                    qury.CommandText = query;
                    if (parameters != null)
                        qury.Parameters.AddRange(parameters);
                    rowInserted = qury.ExecuteNonQuery();
                }
                return rowInserted;
            }
        }

        /// <summary>
        /// Fills a DataSet from the query over a new connection copied from the shared one and
        /// returns the first table. Exceptions are written to the console.
        /// </summary>
        public static DataTable readerQuery(string query)
        {
            lock (typeof(pbmSqliteHelper))
            {
                DataSet ds = new DataSet();
                try
                {
                    SQLiteConnection cn = new SQLiteConnection(conForInsert);
                    if (cn.State == ConnectionState.Closed)
                        cn.Open();
                    SQLiteDataAdapter myDB = new SQLiteDataAdapter(query, cn);
                    myDB.Fill(ds);
                }
                catch (Exception ex)
                {
                    Console.WriteLine(ex.ToString());
                }

                return ds.Tables[0];
            }
        }

        /// <summary>
        /// Uses the shared connection directly; the data adapter opens it if it is closed. The
        /// parameters array goes straight to AddRange with no null check, unlike the other
        /// parameterised overloads.
        /// </summary>
        public static DataTable readerQuery(string query, params SQLiteParameter[] parameters)
        {
            lock (typeof(pbmSqliteHelper))
            {
                DataSet ds = new DataSet();
                SQLiteDataAdapter myDB = new SQLiteDataAdapter(query, conForInsert);
                myDB.SelectCommand.Parameters.AddRange(parameters);
                myDB.Fill(ds);
                return ds.Tables[0];
            }
        }
        /// <summary>
        /// Returns the first column of the first row, or null when the query yields no rows. It
        /// runs on the shared connection, opening it if needed and leaving it open.
        /// </summary>
        public static object scalarQuery(string query)
        {

            lock (typeof(pbmSqliteHelper))
            {
                try
                {
                    object result = null;
                    SQLiteCommand comd = new SQLiteCommand(conForInsert);
                    if (conForInsert.State == ConnectionState.Closed)
                        conForInsert.Open();
                    comd.CommandText = query;
                    result = comd.ExecuteScalar();
                    return result;
                
                }
                catch (Exception ex)
                {
                    throw ex;
                }
            }
        }

        /// <summary>
        /// Parameterised form of scalarQuery. The login and registration checks rely on its null
        /// result to mean that no row matched.
        /// </summary>
        public static object scalarQuery(string query, params SQLiteParameter[] parameters)
        {
            lock (typeof(pbmSqliteHelper))
            {
                object result = null;
                SQLiteCommand comd = new SQLiteCommand(conForInsert);
                if (conForInsert.State == ConnectionState.Closed)
                    conForInsert.Open();
                comd.CommandText = query;
                if (parameters != null)
                    comd.Parameters.AddRange(parameters);
                result = comd.ExecuteScalar();
                return result;
            }
        }

    }
}
