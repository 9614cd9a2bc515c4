using System;

namespace ADODB
{
    /// <summary>
    /// The fields of a recordset's current row, found by name.
    /// </summary>
    public class Fields
    {
        private readonly Recordset m_Recordset;

        internal Fields(Recordset recordset)
        {
            m_Recordset = recordset;
        }

        public Field this[string Name]
        {
            get
            {
                if (!m_Recordset.Rows.Columns.Contains(Name))
                {
                    throw new IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.");
                }
                return new Field(m_Recordset, Name);
            }
        }
    }
}
