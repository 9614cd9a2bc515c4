/*
 * Lists the animation control's eleven events for .NET code, each typed by a delegate named after
 * it: six OLE drag-and-drop events, then mouse and click events.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    /// <summary>
    /// The events of DAnimationEvents as .NET events, which Animation declares.
    /// </summary>
    [ComVisible(false)]
    public interface DAnimationEvents_Event
    {
        /// <summary>
        /// The delegate type here is distinct from the DDTPickerEvents type for the same event, so
        /// one control's drag handler cannot be assigned to the other's event.
        /// </summary>
        event DAnimationEvents_OLEDragDropEventHandler OLEDragDrop;
        event DAnimationEvents_OLEDragOverEventHandler OLEDragOver;
        event DAnimationEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DAnimationEvents_OLESetDataEventHandler OLESetData;
        event DAnimationEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DAnimationEvents_OLEStartDragEventHandler OLEStartDrag;
        event DAnimationEvents_MouseUpEventHandler MouseUp;
        event DAnimationEvents_MouseMoveEventHandler MouseMove;
        event DAnimationEvents_MouseDownEventHandler MouseDown;
        event DAnimationEvents_DblClickEventHandler DblClick;
        event DAnimationEvents_ClickEventHandler Click;
    }
}
