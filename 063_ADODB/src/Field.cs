using System;

namespace ADODB
{
    /// <summary>
    /// One field of a recordset's current row.
    /// </summary>
    public class Field
    {
        private readonly Recordset m_Recordset;
        private readonly string m_Name;

        internal Field(Recordset recordset, string name)
        {
            m_Recordset = recordset;
            m_Name = name;
        }

        /// <summary>
        /// DBNull stands for a field without a value.
        /// </summary>
        public object Value
        {
            get { return m_Recordset.CurrentRow[m_Name]; }
            set { m_Recordset.CurrentRow[m_Name] = value ?? DBNull.Value; }
        }
    }
}
