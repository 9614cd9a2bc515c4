/*
 * Lists the date-time picker's properties and methods for the wrapper, bound by dispatch id. Only
 * the ids tie a call to the control, not the member order.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The DTPicker control's properties and methods as AxDTPicker uses them. Its interface id is
    /// not known here, so it is declared as a plain dispatch interface: each member goes by the
    /// dispatch id the wrapper gives it.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IDTPicker
    {
        /// <summary>
        /// Format has id 10 even though it is listed first, because ids, not order, bind the calls.
        /// </summary>
        [DispId(10)]
        FormatConstants Format { get; set; }

        /// <summary>
        /// The colors travel as unsigned 32-bit values.
        /// </summary>
        [DispId(1)]
        uint CalendarBackColor { get; set; }

        [DispId(2)]
        uint CalendarForeColor { get; set; }

        [DispId(3)]
        uint CalendarTitleBackColor { get; set; }

        [DispId(4)]
        uint CalendarTitleForeColor { get; set; }

        [DispId(5)]
        uint CalendarTrailingForeColor { get; set; }

        [DispId(6)]
        bool CheckBox { get; set; }

        [DispId(7)]
        string CustomFormat { get; set; }

        /// <summary>
        /// The object-typed date parts marshal as VARIANTs, so a getter can return values of
        /// different types, including null for an empty VARIANT.
        /// </summary>
        [DispId(8)]
        object Day { get; set; }

        [DispId(9)]
        object DayOfWeek { get; set; }

        /// <summary>
        /// Enabled (-514), Font (-512) and hWnd (-515) use the stock dispatch ids.
        /// </summary>
        [DispId(-514)]
        bool Enabled { get; set; }

        [DispId(-512)]
        stdole.IFontDisp Font { get; set; }

        [DispId(11)]
        object Hour { get; set; }

        [DispId(-515)]
        int hWnd { get; set; }

        [DispId(12)]
        System.DateTime MaxDate { get; set; }

        [DispId(13)]
        System.DateTime MinDate { get; set; }

        [DispId(14)]
        object Minute { get; set; }

        [DispId(15)]
        object Month { get; set; }

        [DispId(16)]
        stdole.IPictureDisp MouseIcon { get; set; }

        [DispId(17)]
        MousePointerConstants MousePointer { get; set; }

        [DispId(1551)]
        OLEDropConstants OLEDropMode { get; set; }

        [DispId(18)]
        object Second { get; set; }

        [DispId(19)]
        bool UpDown { get; set; }

        /// <summary>
        /// Value has id 20, while _Value has id 0, the default-member id. A late-bound access to
        /// the default member therefore reaches _Value.
        /// </summary>
        [DispId(20)]
        object Value { get; set; }

        [DispId(0)]
        object _Value { get; set; }

        [DispId(21)]
        object Year { get; set; }

        /// <summary>
        /// Refresh (-550) and AboutBox (-552) use stock ids too.
        /// </summary>
        [DispId(-550)]
        void Refresh();

        void OLEDrag();

        [DispId(-552)]
        void AboutBox();
    }
}
