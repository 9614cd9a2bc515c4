/*
 * Declares all 24 methods abstract, one add and one remove for each of twelve events, so every
 * concrete subclass has to supply each of them. The names follow the CLR's add_/remove_ accessor
 * pattern for events called Resume, Pause and so on, which matches the events of
 * _IDAViewerControlEvents_Event.
 */
namespace DirectAnimation
{
    /// <summary>
    /// The viewer control's default interface, written as an abstract class because
    /// DAViewerControl overrides its event accessors. It holds only those accessors.
    /// </summary>
    public abstract class __DAViewerControl
    {
        /// <summary>
        /// Resume's pair, like every pair below, takes the same handler type in both methods, so
        /// any delegate that add_ accepts is also a valid argument to remove_.
        /// </summary>
        public abstract void add_Resume(_IDAViewerControlEvents_ResumeEventHandler handler);

        public abstract void remove_Resume(_IDAViewerControlEvents_ResumeEventHandler handler);

        public abstract void add_Pause(_IDAViewerControlEvents_PauseEventHandler handler);

        public abstract void remove_Pause(_IDAViewerControlEvents_PauseEventHandler handler);

        public abstract void add_Stop(_IDAViewerControlEvents_StopEventHandler handler);

        public abstract void remove_Stop(_IDAViewerControlEvents_StopEventHandler handler);

        /// <summary>
        /// Error's handler receives an int and a string; no other pair carries text.
        /// </summary>
        public abstract void add_Error(_IDAViewerControlEvents_ErrorEventHandler handler);

        public abstract void remove_Error(_IDAViewerControlEvents_ErrorEventHandler handler);

        public abstract void add_KeyDown(_IDAViewerControlEvents_KeyDownEventHandler handler);

        public abstract void remove_KeyDown(_IDAViewerControlEvents_KeyDownEventHandler handler);

        public abstract void add_KeyUp(_IDAViewerControlEvents_KeyUpEventHandler handler);

        public abstract void remove_KeyUp(_IDAViewerControlEvents_KeyUpEventHandler handler);

        /// <summary>
        /// KeyPress handlers get one int, while KeyDown and KeyUp handlers get two.
        /// </summary>
        public abstract void add_KeyPress(_IDAViewerControlEvents_KeyPressEventHandler handler);

        public abstract void remove_KeyPress(_IDAViewerControlEvents_KeyPressEventHandler handler);

        public abstract void add_Click(_IDAViewerControlEvents_ClickEventHandler handler);

        public abstract void remove_Click(_IDAViewerControlEvents_ClickEventHandler handler);

        /// <summary>
        /// The three mouse pairs each take their own delegate type even though the parameter lists
        /// match, so passing one mouse handler to another's add_ will not compile.
        /// </summary>
        public abstract void add_MouseMove(_IDAViewerControlEvents_MouseMoveEventHandler handler);

        public abstract void remove_MouseMove(_IDAViewerControlEvents_MouseMoveEventHandler handler);

        public abstract void add_MouseDown(_IDAViewerControlEvents_MouseDownEventHandler handler);

        public abstract void remove_MouseDown(_IDAViewerControlEvents_MouseDownEventHandler handler);

        public abstract void add_MouseUp(_IDAViewerControlEvents_MouseUpEventHandler handler);

        public abstract void remove_MouseUp(_IDAViewerControlEvents_MouseUpEventHandler handler);

        /// <summary>
        /// Start's pair ends the list. Adding an event means adding both an add_ and a remove_ here
        /// and overriding both in each concrete subclass.
        /// </summary>
        public abstract void add_Start(_IDAViewerControlEvents_StartEventHandler handler);

        public abstract void remove_Start(_IDAViewerControlEvents_StartEventHandler handler);
    }
}
