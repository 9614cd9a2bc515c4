/*
 * Holds a set-data request's data object and format; handlers may replace either before it is
 * copied back.
 */
namespace AxMSComCtl2
{
    public class DUpDownEvents_OLESetDataEvent
    {
        public MSComCtl2.IVBDataObject data;
        public short dataFormat;

        public DUpDownEvents_OLESetDataEvent(MSComCtl2.IVBDataObject data, short dataFormat)
        {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }
}
