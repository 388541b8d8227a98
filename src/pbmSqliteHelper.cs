using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SQLite;
using System.Windows;


namespace Organizer
{
    public static class pbmSqliteHelper
    {
        static string conStr = pbmAppDataFolderFileNameDb();
        private static string pbmAppDataFolderFileNameDb()
        {
            return "D:\\organizer_sqlite\\Organizer.sqlite";
		}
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

        public static int insertDeleteUpdateQuery(string query)
        {
            lock (typeof(pbmSqliteHelper))
            {
                try
                {
                    int rowInserted = 0;
                    using (var cn = new SQLiteConnection(StatsConst.conForInsert))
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

        public static int insertDeleteUpdateQuery(string query, params SQLiteParameter[] parameters)
        {
            lock (typeof(pbmSqliteHelper))
            {
                int rowInserted = 0;
                using (var cn = new SQLiteConnection(StatsConst.conForInsert))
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

        public static DataTable readerQuery(string query)
        {
            lock (typeof(pbmSqliteHelper))
            {
                DataSet ds = new DataSet();
                try
                {
                    SQLiteConnection cn = new SQLiteConnection(StatsConst.conForInsert);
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
        public static object scalarQuery(string query)
        {

            lock (typeof(pbmSqliteHelper))
            {
                try
                {
                    object result = null;
                    SQLiteCommand comd = new SQLiteCommand(StatsConst.conForInsert);
                    if (StatsConst.conForInsert.State == ConnectionState.Closed)
                        StatsConst.conForInsert.Open();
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

        public static object scalarQuery(string query, params SQLiteParameter[] parameters)
        {
            lock (typeof(pbmSqliteHelper))
            {
                object result = null;
                SQLiteCommand comd = new SQLiteCommand(StatsConst.conForInsert);
                if (StatsConst.conForInsert.State == ConnectionState.Closed)
                    StatsConst.conForInsert.Open();
                comd.CommandText = query;
                if (parameters != null)
                    comd.Parameters.AddRange(parameters);
                result = comd.ExecuteScalar();
                return result;
            }
        }

    }
}
