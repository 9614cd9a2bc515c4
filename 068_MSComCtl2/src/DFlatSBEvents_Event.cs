using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The events of DFlatSBEvents as .NET events, which FlatScrollBar declares.
    /// </summary>
    [ComVisible(false)]
    public interface DFlatSBEvents_Event
    {
        event DFlatSBEvents_ScrollEventHandler Scroll;
        event DFlatSBEvents_ChangeEventHandler Change;
    }
}
