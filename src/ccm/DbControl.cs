/*
 * Runs a query against the SQLite file ccm.db beside the program, first building it from the
 * masterdata.sql script when the file is absent. Each row's name, waight and cal values are
 * appended as strings to three parallel public lists. The lists are never cleared, so repeated
 * calls on one instance add to them.
 */
using System;
using System.Collections.Generic;
using System.IO;
using Mono.Data.Sqlite;

namespace ccm
{
    // The program's SQLite database, ccm.db beside the program, made from masterdata.sql when it
    // is missing.
    class DbControl
    {
        public List<string> name = new List<string>();
        public List<string> waight = new List<string>();
        public List<string> cal = new List<string>();

        // Runs the query and keeps the rows' columns; returns the number of rows, or -1 when the
        // query fails.
        public int ExecSqlSelect(string sql)
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            string dbFile = Path.Combine(dir, "ccm.db");
            try
            {
                // Checked before Open, because opening a connection creates an empty file and the
                // seed script would then never run.
                bool missing = !File.Exists(dbFile);
                using (SqliteConnection con = new SqliteConnection("Data Source=" + dbFile))
                {
                    con.Open();
                    SqliteCommand cmd = con.CreateCommand();
                    if (missing)
                    {
                        cmd.CommandText = File.ReadAllText(Path.Combine(dir, "masterdata.sql"));
                        cmd.ExecuteNonQuery();
                    }
                    cmd.CommandText = sql;
                    using (SqliteDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // Every row must have name, waight and cal columns, and index i of
                            // each list belongs to the same row; a missing column throws and ends
                            // in -1.
                            name.Add(reader["name"].ToString());
                            waight.Add(reader["waight"].ToString());
                            cal.Add(reader["cal"].ToString());
                        }
                    }
                }
                // Counts everything in the lists, so three matching rows give 3.
                return name.Count;
            }
            catch (Exception)
            {
                // A missing masterdata.sql or a file that is not a database also lands here; rows
                // added before the failure stay in the lists.
                return -1;
            }
        }
    }
}
