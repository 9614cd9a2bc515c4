// Stand-in for the Jet database engine that ADO's Connection and Recordset reach (part 063):
// a Jet connection string's Data Source names a SQLite file, read and written through Mono.Data.Sqlite.
// A database file that does not exist yet is created from the schema file of the same name with the
// extension .sql beside it (Options.mdb from Options.sql).
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace AdoSqlite
{
    public sealed class Database
    {
        private readonly SqliteConnection m_Connection;

        /// <summary>
        /// Opens the file that the connection string's Data Source names; a Windows path's
        /// backslashes stand for this system's separator.
        /// </summary>
        public Database(string connectionString)
        {
            DbConnectionStringBuilder builder = new DbConnectionStringBuilder();
            builder.ConnectionString = connectionString;
            string path = ((string)builder["Data Source"]).Replace('\\', Path.DirectorySeparatorChar);
            string schema = Path.ChangeExtension(path, ".sql");
            bool created = !File.Exists(path);
            if (created && !File.Exists(schema))
            {
                throw new FileNotFoundException("Could not find file '" + path + "'.", path);
            }
            m_Connection = new SqliteConnection("Data Source=" + path);
            m_Connection.Open();
            if (created)
            {
                using (SqliteCommand command = new SqliteCommand(File.ReadAllText(schema), m_Connection))
                {
                    command.ExecuteNonQuery();
                }
            }
        }

        /// <summary>All rows of the table, in a DataTable named after it.</summary>
        public DataTable Select(string table)
        {
            DataTable rows = new DataTable(table);
            using (SqliteDataAdapter adapter = Adapter(table))
            {
                adapter.Fill(rows);
            }
            return rows;
        }

        /// <summary>Writes the rows added or changed in a table that Select returned.</summary>
        public void Update(DataTable rows)
        {
            using (SqliteDataAdapter adapter = Adapter(rows.TableName))
            using (new SqliteCommandBuilder(adapter))
            {
                adapter.Update(rows);
            }
        }

        public void Close()
        {
            m_Connection.Close();
        }

        private SqliteDataAdapter Adapter(string table)
        {
            return new SqliteDataAdapter("SELECT * FROM [" + table + "]", m_Connection);
        }
    }
}
