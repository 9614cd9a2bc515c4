using System;
using System.Data;

namespace ADODB
{
    /// <summary>
    /// The members of a recordset that part 035 uses. The rows of the table it opens are read and
    /// written through its connection's database (the stand-in in stubs/AdoSqlite).
    /// </summary>
    public partial class Recordset
    {
        private Connection m_Connection;
        /// <summary>
        /// The table's rows, those added by AddNew included; null while the recordset is closed.
        /// </summary>
        private DataTable m_Rows;
        /// <summary>
        /// The index of the current row in m_Rows.
        /// </summary>
        private int m_Position;
        private LockTypeEnum m_LockType;

        /// <summary>
        /// Opens the table named Source; the current row is its first.
        /// </summary>
        public void Open(string Source, Connection ActiveConnection, CursorTypeEnum CursorType = CursorTypeEnum.adOpenForwardOnly, LockTypeEnum LockType = LockTypeEnum.adLockReadOnly)
        {
            m_Rows = ActiveConnection.Database.Select(Source);
            m_Connection = ActiveConnection;
            m_Position = 0;
            m_LockType = LockType;
        }

        /// <summary>
        /// Adds an empty row and makes it the current one; Update writes it.
        /// </summary>
        public void AddNew()
        {
            CheckUpdatable();
            Rows.Rows.Add(Rows.NewRow());
            m_Position = Rows.Rows.Count - 1;
        }

        /// <summary>
        /// Writes the rows added or changed since the recordset was opened or last updated.
        /// </summary>
        public void Update()
        {
            CheckUpdatable();
            m_Connection.Database.Update(Rows);
        }

        public EditModeEnum EditMode
        {
            get
            {
                return Rows.GetChanges(DataRowState.Added) == null ? EditModeEnum.adEditNone : EditModeEnum.adEditAdd;
            }
        }

        /// <summary>
        /// Undoes the rows added or changed since the recordset was opened or last updated.
        /// </summary>
        public void CancelUpdate()
        {
            Rows.RejectChanges();
        }

        /// <summary>
        /// Rows added and not updated are dropped.
        /// </summary>
        public void Close()
        {
            CheckOpen();
            m_Rows = null;
            m_Connection = null;
        }

        /// <summary>
        /// The fields of the current row.
        /// </summary>
        public Fields Fields
        {
            get
            {
                CheckOpen();
                return new Fields(this);
            }
        }

        internal DataTable Rows
        {
            get
            {
                CheckOpen();
                return m_Rows;
            }
        }

        internal DataRow CurrentRow
        {
            get
            {
                if (m_Position >= Rows.Rows.Count)
                {
                    throw new InvalidOperationException("There is no current row.");
                }
                return Rows.Rows[m_Position];
            }
        }

        private void CheckOpen()
        {
            if (m_Rows == null)
            {
                throw new InvalidOperationException("The recordset is closed.");
            }
        }

        private void CheckUpdatable()
        {
            CheckOpen();
            if (m_LockType == LockTypeEnum.adLockReadOnly)
            {
                throw new InvalidOperationException("The recordset was opened read-only.");
            }
        }
    }
}
