/*
 * Most callbacks take their arguments by value, so they only build an event object and raise it,
 * and whatever a handler writes to those fields is dropped. Only KeyPress, KeyUp and KeyDown have
 * a ref parameter, and each writes back just that key value. DisplayModeChange, NewStream and
 * Error take no parameters and pass a fresh EventArgs. The handler delegates for the event objects
 * are declared after the class in the same file.
 */
namespace AxMediaPlayer
{
    using System;

    /// <summary>
    /// Sink for the player's COM event interface: each callback wraps its arguments in an event
    /// object and raises the matching event on the hosting control, always passing that control as
    /// the sender. Arguments the player passes by reference are written back from the event object
    /// after the handlers ran, so a handler can change them.
    /// </summary>
    public class AxMediaPlayerEventMulticaster : MediaPlayer._MediaPlayerEvents
    {
        /// <summary>
        /// Set once by the constructor and read by every callback. A null value makes each callback
        /// throw NullReferenceException.
        /// </summary>
        private AxMediaPlayer parent;

        public AxMediaPlayerEventMulticaster(AxMediaPlayer parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// ReadyState arrives by value, so a handler changing e.readyState has no effect on the
        /// player.
        /// </summary>
        public virtual void ReadyStateChange(MediaPlayer.MPReadyStateConstants ReadyState)
        {
            _MediaPlayerEvents_ReadyStateChangeEvent e = new _MediaPlayerEvents_ReadyStateChangeEvent(ReadyState);
            this.parent.RaiseOnReadyStateChange(this.parent, e);
        }

        /// <summary>
        /// There are no arguments, so a new EventArgs is built on each call and nothing flows back.
        /// </summary>
        public virtual void DisplayModeChange()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDisplayModeChange(this.parent, e);
        }

        /// <summary>
        /// Both positions are forwarded as doubles in the order old then new; nothing checks that
        /// they differ.
        /// </summary>
        public virtual void PositionChange(double oldPosition, double newPosition)
        {
            _MediaPlayerEvents_PositionChangeEvent e = new _MediaPlayerEvents_PositionChangeEvent(oldPosition, newPosition);
            this.parent.RaiseOnPositionChange(this.parent, e);
        }

        public virtual void Disconnect(int Result)
        {
            _MediaPlayerEvents_DisconnectEvent e = new _MediaPlayerEvents_DisconnectEvent(Result);
            this.parent.RaiseOnDisconnect(this.parent, e);
        }

        public virtual void NewStream()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnNewStream(this.parent, e);
        }

        /// <summary>
        /// Description passes through as given, so a null string from the player reaches handlers
        /// as null.
        /// </summary>
        public virtual void Warning(int WarningType, int Param, string Description)
        {
            _MediaPlayerEvents_WarningEvent e = new _MediaPlayerEvents_WarningEvent(WarningType, Param, Description);
            this.parent.RaiseOnWarning(this.parent, e);
        }

        public virtual void MarkerHit(int MarkerNum)
        {
            _MediaPlayerEvents_MarkerHitEvent e = new _MediaPlayerEvents_MarkerHitEvent(MarkerNum);
            this.parent.RaiseOnMarkerHit(this.parent, e);
        }

        public virtual void Error()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnError(this.parent, e);
        }

        public virtual void Buffering(bool Start)
        {
            _MediaPlayerEvents_BufferingEvent e = new _MediaPlayerEvents_BufferingEvent(Start);
            this.parent.RaiseOnBuffering(this.parent, e);
        }

        public virtual void ScriptCommand(string scType, string Param)
        {
            _MediaPlayerEvents_ScriptCommandEvent e = new _MediaPlayerEvents_ScriptCommandEvent(scType, Param);
            this.parent.RaiseOnScriptCommand(this.parent, e);
        }

        /// <summary>
        /// PlayStateChange and OpenStateChange share one shape: two ints, old then new, forwarded
        /// without checks.
        /// </summary>
        public virtual void PlayStateChange(int OldState, int NewState)
        {
            _MediaPlayerEvents_PlayStateChangeEvent e = new _MediaPlayerEvents_PlayStateChangeEvent(OldState, NewState);
            this.parent.RaiseOnPlayStateChange(this.parent, e);
        }

        public virtual void OpenStateChange(int OldState, int NewState)
        {
            _MediaPlayerEvents_OpenStateChangeEvent e = new _MediaPlayerEvents_OpenStateChangeEvent(OldState, NewState);
            this.parent.RaiseOnOpenStateChange(this.parent, e);
        }

        /// <summary>
        /// The mouse callbacks pass Button, Shift, x and y by value. Click, MouseUp, MouseDown and
        /// MouseMove raise through methods whose names end in Event, while DblClick raises through
        /// RaiseOnDblClick.
        /// </summary>
        public virtual void DblClick(short Button, short Shift, int x, int y)
        {
            _MediaPlayerEvents_DblClickEvent e = new _MediaPlayerEvents_DblClickEvent(Button, Shift, x, y);
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        public virtual void Click(short Button, short Shift, int x, int y)
        {
            _MediaPlayerEvents_ClickEvent e = new _MediaPlayerEvents_ClickEvent(Button, Shift, x, y);
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        public virtual void MouseUp(short Button, short Shift, int x, int y)
        {
            _MediaPlayerEvents_MouseUpEvent e = new _MediaPlayerEvents_MouseUpEvent(Button, Shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        public virtual void MouseDown(short Button, short Shift, int x, int y)
        {
            _MediaPlayerEvents_MouseDownEvent e = new _MediaPlayerEvents_MouseDownEvent(Button, Shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        public virtual void MouseMove(short Button, short Shift, int x, int y)
        {
            _MediaPlayerEvents_MouseMoveEvent e = new _MediaPlayerEvents_MouseMoveEvent(Button, Shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        /// <summary>
        /// Example: KeyAscii arrives as 65 and a handler sets e.keyAscii to 0, so the assignment
        /// below hands 0 back to the player. If no handler touches it, 65 goes back.
        /// </summary>
        public virtual void KeyPress(ref short KeyAscii)
        {
            _MediaPlayerEvents_KeyPressEvent e = new _MediaPlayerEvents_KeyPressEvent(KeyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            // Runs only if the raise returns normally. An exception from a handler leaves KeyAscii
            // as it came in.
            KeyAscii = e.keyAscii;
        }

        /// <summary>
        /// Only KeyCode is ref here. A handler's change to e.keyCode reaches the player, but Shift
        /// is by value, so a change to e.shift is ignored.
        /// </summary>
        public virtual void KeyUp(ref short KeyCode, short Shift)
        {
            _MediaPlayerEvents_KeyUpEvent e = new _MediaPlayerEvents_KeyUpEvent(KeyCode, Shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            KeyCode = e.keyCode;
        }

        /// <summary>
        /// Same as KeyUp: keyCode goes back to the player, shift does not.
        /// </summary>
        public virtual void KeyDown(ref short KeyCode, short Shift)
        {
            _MediaPlayerEvents_KeyDownEvent e = new _MediaPlayerEvents_KeyDownEvent(KeyCode, Shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            KeyCode = e.keyCode;
        }

        /// <summary>
        /// Result is forwarded by value, so nothing a handler does reaches the player.
        /// </summary>
        public virtual void EndOfStream(int Result)
        {
            _MediaPlayerEvents_EndOfStreamEvent e = new _MediaPlayerEvents_EndOfStreamEvent(Result);
            this.parent.RaiseOnEndOfStream(this.parent, e);
        }

        /// <summary>
        /// Three ints are forwarded in order, and nothing here interprets them.
        /// </summary>
        public virtual void DVDNotify(int EventCode, int EventParam1, int EventParam2)
        {
            _MediaPlayerEvents_DVDNotifyEvent e = new _MediaPlayerEvents_DVDNotifyEvent(EventCode, EventParam1, EventParam2);
            this.parent.RaiseOnDVDNotify(this.parent, e);
        }
    }

    /// <summary>
    /// Each handler delegate takes the sender object and one event object from the host's argument
    /// classes. No delegate is declared here for the three parameterless callbacks.
    /// </summary>
    public delegate void _MediaPlayerEvents_ReadyStateChangeEventHandler(object sender, _MediaPlayerEvents_ReadyStateChangeEvent e);

    public delegate void _MediaPlayerEvents_PositionChangeEventHandler(object sender, _MediaPlayerEvents_PositionChangeEvent e);

    public delegate void _MediaPlayerEvents_DisconnectEventHandler(object sender, _MediaPlayerEvents_DisconnectEvent e);

    public delegate void _MediaPlayerEvents_WarningEventHandler(object sender, _MediaPlayerEvents_WarningEvent e);

    public delegate void _MediaPlayerEvents_MarkerHitEventHandler(object sender, _MediaPlayerEvents_MarkerHitEvent e);

    public delegate void _MediaPlayerEvents_BufferingEventHandler(object sender, _MediaPlayerEvents_BufferingEvent e);

    public delegate void _MediaPlayerEvents_ScriptCommandEventHandler(object sender, _MediaPlayerEvents_ScriptCommandEvent e);

    public delegate void _MediaPlayerEvents_PlayStateChangeEventHandler(object sender, _MediaPlayerEvents_PlayStateChangeEvent e);

    public delegate void _MediaPlayerEvents_OpenStateChangeEventHandler(object sender, _MediaPlayerEvents_OpenStateChangeEvent e);

    public delegate void _MediaPlayerEvents_DblClickEventHandler(object sender, _MediaPlayerEvents_DblClickEvent e);

    public delegate void _MediaPlayerEvents_ClickEventHandler(object sender, _MediaPlayerEvents_ClickEvent e);

    public delegate void _MediaPlayerEvents_MouseUpEventHandler(object sender, _MediaPlayerEvents_MouseUpEvent e);

    public delegate void _MediaPlayerEvents_MouseDownEventHandler(object sender, _MediaPlayerEvents_MouseDownEvent e);

    public delegate void _MediaPlayerEvents_MouseMoveEventHandler(object sender, _MediaPlayerEvents_MouseMoveEvent e);

    /// <summary>
    /// These are the only handlers besides KeyUp and KeyDown whose writes, to e.keyAscii, reach the
    /// player.
    /// </summary>
    public delegate void _MediaPlayerEvents_KeyPressEventHandler(object sender, _MediaPlayerEvents_KeyPressEvent e);

    public delegate void _MediaPlayerEvents_KeyUpEventHandler(object sender, _MediaPlayerEvents_KeyUpEvent e);

    public delegate void _MediaPlayerEvents_KeyDownEventHandler(object sender, _MediaPlayerEvents_KeyDownEvent e);

    public delegate void _MediaPlayerEvents_EndOfStreamEventHandler(object sender, _MediaPlayerEvents_EndOfStreamEvent e);

    /// <summary>
    /// DVDNotify handlers only read; the multicaster copies nothing back from this event.
    /// </summary>
    public delegate void _MediaPlayerEvents_DVDNotifyEventHandler(object sender, _MediaPlayerEvents_DVDNotifyEvent e);
}
