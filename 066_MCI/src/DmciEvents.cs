/*
 * Declares the 44 callbacks the multimedia control raises: first six OLE drag-and-drop
 * notifications, then one completion, two focus changes and one click for each of nine buttons
 * (Prev, Eject, Record, Stop, Step, Back, Pause, Play, Next), plus StatusUpdate and Done.
 * DmciEvents_SinkHelper implements it. Every argument is passed by reference with In and Out, so
 * any value a handler changes is marshaled back to the control when the call returns.
 */
namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The control's outgoing (source) interface, dispatch only: the control calls it through
    /// IDispatch, so the dispatch ids matter, not the order. Its interface id is the one
    /// MMControl.InitDmciEvents asks the connection point container for. Only the OLE events carry
    /// the standard OLE ids; the ids of the control's own events are not known here.
    /// </summary>
    [ComImport, Guid("c1a8af27-1257-101b-8fb0-0020af039ca3"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DmciEvents {
        
        /// <summary>
        /// Only the six OLE members carry explicit dispatch ids. The ids count down without gaps
        /// from 0x613 for OLEDragDrop to 0x60e for OLEStartDrag, and each must stay unique within
        /// the interface.
        /// </summary>
        [PreserveSig, DispId(0x613)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
        
        /// <summary>
        /// OLEDragOver takes the same six arguments as OLEDragDrop plus a seventh, State.
        /// </summary>
        [PreserveSig, DispId(0x612)]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
        
        [PreserveSig, DispId(0x611)]
        void OLECompleteDrag([In, Out] ref int Effect);
        
        /// <summary>
        /// Data is an interface reference marshaled by reference, so the callee may hand back a
        /// different object than the one it received.
        /// </summary>
        [PreserveSig, DispId(0x610)]
        void OLESetData([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref short DataFormat);
        
        /// <summary>
        /// Both Effect and DefaultCursors travel back to the control after the call.
        /// </summary>
        [PreserveSig, DispId(0x60f)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
        
        [PreserveSig, DispId(0x60e)]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref IVBDataObject Data, [In, Out] ref int AllowedEffects);
        
        /// <summary>
        /// Each of the nine Completed callbacks passes a single int Errorcode by reference, and
        /// whatever the handler leaves in it is marshaled back.
        /// </summary>
        [PreserveSig]
        void PrevCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void EjectCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void RecordCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void StopCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void StepCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void BackCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void PauseCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void PlayCompleted([In, Out] ref int Errorcode);
        
        [PreserveSig]
        void NextCompleted([In, Out] ref int Errorcode);
        
        /// <summary>
        /// StatusUpdate and the eighteen focus callbacks take no arguments, so nothing flows back
        /// from them.
        /// </summary>
        [PreserveSig]
        void StatusUpdate();
        
        [PreserveSig]
        void EjectLostFocus();
        
        [PreserveSig]
        void EjectGotFocus();
        
        [PreserveSig]
        void RecordLostFocus();
        
        [PreserveSig]
        void RecordGotFocus();
        
        /// <summary>
        /// Stop lists GotFocus before LostFocus, the reverse of the other eight buttons.
        /// </summary>
        [PreserveSig]
        void StopGotFocus();
        
        [PreserveSig]
        void StopLostFocus();
        
        [PreserveSig]
        void StepLostFocus();
        
        [PreserveSig]
        void StepGotFocus();
        
        [PreserveSig]
        void BackLostFocus();
        
        [PreserveSig]
        void BackGotFocus();
        
        [PreserveSig]
        void PauseLostFocus();
        
        [PreserveSig]
        void PauseGotFocus();
        
        [PreserveSig]
        void PlayLostFocus();
        
        [PreserveSig]
        void PlayGotFocus();
        
        [PreserveSig]
        void NextLostFocus();
        
        [PreserveSig]
        void NextGotFocus();
        
        [PreserveSig]
        void PrevLostFocus();
        
        [PreserveSig]
        void PrevGotFocus();
        
        /// <summary>
        /// Each of the nine Click callbacks passes a short Cancel by reference.
        /// </summary>
        [PreserveSig]
        void EjectClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void RecordClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void StopClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void StepClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void PauseClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void PlayClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void NextClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void PrevClick([In, Out] ref short Cancel);
        
        [PreserveSig]
        void BackClick([In, Out] ref short Cancel);
        
        /// <summary>
        /// Done is the last member. It passes a short NotifyCode by reference, the only short
        /// argument outside the click and OLE callbacks.
        /// </summary>
        [PreserveSig]
        void Done([In, Out] ref short NotifyCode);
    }
}
