/*
 * Forwards the player's events to .NET handlers. The player calls one of the methods here through
 * IDispatch. Each method checks its own delegate field and, if it is set, calls it with the
 * arguments unchanged; otherwise it returns without doing anything. ClassInterface(None) means the
 * sink exposes to COM only the _MediaPlayerEvents interface it implements, not a generated class
 * interface. The fields are public so the code that creates the sink can set its delegate and
 * cookie directly.
 */
namespace MediaPlayer
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The sink that each event accessor of MediaPlayer advises on the player's connection point.
    /// It holds the cookie of its own connection and the one handler it was made for, and calls
    /// that handler when the player raises the matching event; every other delegate field stays
    /// null, so the other events pass it by.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _MediaPlayerEvents_SinkHelper : _MediaPlayerEvents
    {
        /// <summary>
        /// Stays zero until the creator stores the cookie that the connection point returned when
        /// the sink was advised. Unadvising that connection later needs this value.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Each field is read only by the method of the same event. Nothing in this class writes to
        /// the fields, so they change only when outside code assigns them.
        /// </summary>
        public _MediaPlayerEvents_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;
        public _MediaPlayerEvents_DisplayModeChangeEventHandler m_DisplayModeChangeDelegate;
        public _MediaPlayerEvents_PositionChangeEventHandler m_PositionChangeDelegate;
        public _MediaPlayerEvents_DisconnectEventHandler m_DisconnectDelegate;
        public _MediaPlayerEvents_NewStreamEventHandler m_NewStreamDelegate;
        public _MediaPlayerEvents_WarningEventHandler m_WarningDelegate;
        public _MediaPlayerEvents_MarkerHitEventHandler m_MarkerHitDelegate;
        public _MediaPlayerEvents_ErrorEventHandler m_ErrorDelegate;
        public _MediaPlayerEvents_BufferingEventHandler m_BufferingDelegate;
        public _MediaPlayerEvents_ScriptCommandEventHandler m_ScriptCommandDelegate;
        public _MediaPlayerEvents_PlayStateChangeEventHandler m_PlayStateChangeDelegate;
        public _MediaPlayerEvents_OpenStateChangeEventHandler m_OpenStateChangeDelegate;
        public _MediaPlayerEvents_DblClickEventHandler m_DblClickDelegate;
        public _MediaPlayerEvents_ClickEventHandler m_ClickDelegate;
        public _MediaPlayerEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _MediaPlayerEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _MediaPlayerEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _MediaPlayerEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _MediaPlayerEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _MediaPlayerEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _MediaPlayerEvents_EndOfStreamEventHandler m_EndOfStreamDelegate;
        public _MediaPlayerEvents_DVDNotifyEventHandler m_DVDNotifyDelegate;

        /// <summary>
        /// The null check lets the player raise an event that has no handler attached; without it
        /// the call would throw a NullReferenceException back to the caller.
        /// </summary>
        public void ReadyStateChange(MPReadyStateConstants ReadyState)
        {
            if (this.m_ReadyStateChangeDelegate != null)
            {
                // Invoking the delegate runs every handler combined into it, in order,
                // synchronously on the thread the player's call arrives on.
                this.m_ReadyStateChangeDelegate(ReadyState);
            }
        }

        public void DisplayModeChange()
        {
            if (this.m_DisplayModeChangeDelegate != null)
            {
                this.m_DisplayModeChangeDelegate();
            }
        }

        public void PositionChange(double oldPosition, double newPosition)
        {
            if (this.m_PositionChangeDelegate != null)
            {
                // The arguments pass straight through, old position first and new second, with no
                // range check or conversion.
                this.m_PositionChangeDelegate(oldPosition, newPosition);
            }
        }

        public void Disconnect(int Result)
        {
            if (this.m_DisconnectDelegate != null)
            {
                this.m_DisconnectDelegate(Result);
            }
        }

        public void NewStream()
        {
            if (this.m_NewStreamDelegate != null)
            {
                this.m_NewStreamDelegate();
            }
        }

        public void Warning(int WarningType, int Param, string Description)
        {
            if (this.m_WarningDelegate != null)
            {
                this.m_WarningDelegate(WarningType, Param, Description);
            }
        }

        public void MarkerHit(int MarkerNum)
        {
            if (this.m_MarkerHitDelegate != null)
            {
                this.m_MarkerHitDelegate(MarkerNum);
            }
        }

        /// <summary>
        /// Error takes no arguments, so the handler is told only that an error event occurred.
        /// </summary>
        public void Error()
        {
            if (this.m_ErrorDelegate != null)
            {
                this.m_ErrorDelegate();
            }
        }

        public void Buffering(bool Start)
        {
            if (this.m_BufferingDelegate != null)
            {
                this.m_BufferingDelegate(Start);
            }
        }

        public void ScriptCommand(string scType, string Param)
        {
            if (this.m_ScriptCommandDelegate != null)
            {
                this.m_ScriptCommandDelegate(scType, Param);
            }
        }

        /// <summary>
        /// OldState and NewState go to the handler unchanged; nothing here compares or stores them.
        /// </summary>
        public void PlayStateChange(int OldState, int NewState)
        {
            if (this.m_PlayStateChangeDelegate != null)
            {
                this.m_PlayStateChangeDelegate(OldState, NewState);
            }
        }

        public void OpenStateChange(int OldState, int NewState)
        {
            if (this.m_OpenStateChangeDelegate != null)
            {
                this.m_OpenStateChangeDelegate(OldState, NewState);
            }
        }

        public void DblClick(short Button, short Shift, int x, int y)
        {
            if (this.m_DblClickDelegate != null)
            {
                this.m_DblClickDelegate(Button, Shift, x, y);
            }
        }

        public void Click(short Button, short Shift, int x, int y)
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate(Button, Shift, x, y);
            }
        }

        public void MouseUp(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(Button, Shift, x, y);
            }
        }

        public void MouseDown(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(Button, Shift, x, y);
            }
        }

        public void MouseMove(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(Button, Shift, x, y);
            }
        }

        public void KeyPress(ref short KeyAscii)
        {
            if (this.m_KeyPressDelegate != null)
            {
                // KeyAscii is passed to the delegate by ref, so a value the handler assigns lands
                // in this method's parameter and, through the interface's [In, Out], goes back to
                // the player. For example, if the handler sets it to 0, the player receives 0.
                this.m_KeyPressDelegate(ref KeyAscii);
            }
        }

        public void KeyUp(ref short KeyCode, short Shift)
        {
            if (this.m_KeyUpDelegate != null)
            {
                // KeyCode returns to the player the same way. Shift is a copy, so a change to it
                // stays in the handler.
                this.m_KeyUpDelegate(ref KeyCode, Shift);
            }
        }

        public void KeyDown(ref short KeyCode, short Shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
            }
        }

        public void EndOfStream(int Result)
        {
            if (this.m_EndOfStreamDelegate != null)
            {
                this.m_EndOfStreamDelegate(Result);
            }
        }

        /// <summary>
        /// Like the other forwarders, this method returns nothing and catches no exceptions, so an
        /// exception thrown by a handler propagates out of this call.
        /// </summary>
        public void DVDNotify(int EventCode, int EventParam1, int EventParam2)
        {
            if (this.m_DVDNotifyDelegate != null)
            {
                this.m_DVDNotifyDelegate(EventCode, EventParam1, EventParam2);
            }
        }
    }
}
