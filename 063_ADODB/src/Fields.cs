/*
 * The indexer checks Name against the opened table's columns and returns a new Field that holds
 * only the recordset and the name.
 */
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
                // No row is read here; Field.Value reads the current row when used, so a missing
                // current row fails only then.
                if (!m_Recordset.Rows.Columns.Contains(Name))
                {
                    throw new IndexOutOfRangeException("The recordset has no field named " + Name + ".");
                }
                return new Field(m_Recordset, Name);
            }
        }
    }
}
