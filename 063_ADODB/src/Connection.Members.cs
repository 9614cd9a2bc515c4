namespace ADODB
{
    using System;

    /// <summary>
    /// The members of a connection that part 035 uses. ADO's Jet provider can't be had here, so the
    /// database is the stand-in AdoSqlite.Database (stubs/AdoSqlite), a SQLite file.
    /// </summary>
    public partial class Connection
    {
        /// <summary>
        /// Null while the connection is closed.
        /// </summary>
        private AdoSqlite.Database m_Database;

        /// <summary>
        /// Names the database: "Provider=...;Data Source=file".
        /// </summary>
        public string ConnectionString { get; set; } = "";

        public void Open()
        {
            m_Database = new AdoSqlite.Database(ConnectionString);
        }

        public void Close()
        {
            Database.Close();
            m_Database = null;
        }

        protected virtual void Dispose(bool disposing)
        {
            if (disposing && m_Database != null)
            {
                Close();
            }
        }

        /// <summary>
        /// The open database; a closed connection can't be used.
        /// </summary>
        internal AdoSqlite.Database Database
        {
            get
            {
                if (m_Database == null)
                {
                    throw new InvalidOperationException("The connection is closed.");
                }
                return m_Database;
            }
        }
    }
}
