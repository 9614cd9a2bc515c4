/*
 * Implements every event of DActiveMovieEvents2_Event explicitly, each accessor passing its
 * handler straight to the matching add_ or remove_ method and keeping no delegate of its own.
 * Because those methods are virtual on __ActiveMovie, the calls land in ActiveMovie's overrides,
 * and += on the interface and a direct add_ call register a handler by the same code.
 */
namespace AMovie
{
    /// <summary>
    /// Joins the events of DActiveMovieEvents2_Event to ActiveMovie's add_ and remove_ methods, so
    /// a handler added with += on the event interface goes through the same sinks.
    /// </summary>
    public partial class ActiveMovie
    {
        /// <summary>
        /// Being explicit, this event is visible only through a DActiveMovieEvents2_Event
        /// reference; code holding an ActiveMovie calls add_StateChange and remove_StateChange
        /// instead.
        /// </summary>
        event DActiveMovieEvents2_StateChangeEventHandler DActiveMovieEvents2_Event.StateChange { add { this.add_StateChange(value); } remove { this.remove_StateChange(value); } }
        event DActiveMovieEvents2_PositionChangeEventHandler DActiveMovieEvents2_Event.PositionChange { add { this.add_PositionChange(value); } remove { this.remove_PositionChange(value); } }
        event DActiveMovieEvents2_TimerEventHandler DActiveMovieEvents2_Event.Timer { add { this.add_Timer(value); } remove { this.remove_Timer(value); } }
        event DActiveMovieEvents2_OpenCompleteEventHandler DActiveMovieEvents2_Event.OpenComplete { add { this.add_OpenComplete(value); } remove { this.remove_OpenComplete(value); } }
        event DActiveMovieEvents2_ClickEventHandler DActiveMovieEvents2_Event.Click { add { this.add_Click(value); } remove { this.remove_Click(value); } }
        event DActiveMovieEvents2_DblClickEventHandler DActiveMovieEvents2_Event.DblClick { add { this.add_DblClick(value); } remove { this.remove_DblClick(value); } }
        /// <summary>
        /// KeyDown, KeyUp and KeyPress handlers get the key by ref, so a value a handler sets is
        /// written back through the sink to whoever raised the event.
        /// </summary>
        event DActiveMovieEvents2_KeyDownEventHandler DActiveMovieEvents2_Event.KeyDown { add { this.add_KeyDown(value); } remove { this.remove_KeyDown(value); } }
        event DActiveMovieEvents2_KeyUpEventHandler DActiveMovieEvents2_Event.KeyUp { add { this.add_KeyUp(value); } remove { this.remove_KeyUp(value); } }
        event DActiveMovieEvents2_KeyPressEventHandler DActiveMovieEvents2_Event.KeyPress { add { this.add_KeyPress(value); } remove { this.remove_KeyPress(value); } }
        event DActiveMovieEvents2_MouseDownEventHandler DActiveMovieEvents2_Event.MouseDown { add { this.add_MouseDown(value); } remove { this.remove_MouseDown(value); } }
        event DActiveMovieEvents2_MouseMoveEventHandler DActiveMovieEvents2_Event.MouseMove { add { this.add_MouseMove(value); } remove { this.remove_MouseMove(value); } }
        event DActiveMovieEvents2_MouseUpEventHandler DActiveMovieEvents2_Event.MouseUp { add { this.add_MouseUp(value); } remove { this.remove_MouseUp(value); } }
        /// <summary>
        /// An Error handler can set CancelDisplay, which the sink passes by ref back to the caller.
        /// </summary>
        event DActiveMovieEvents2_ErrorEventHandler DActiveMovieEvents2_Event.Error { add { this.add_Error(value); } remove { this.remove_Error(value); } }
        event DActiveMovieEvents2_DisplayModeChangeEventHandler DActiveMovieEvents2_Event.DisplayModeChange { add { this.add_DisplayModeChange(value); } remove { this.remove_DisplayModeChange(value); } }
        event DActiveMovieEvents2_ReadyStateChangeEventHandler DActiveMovieEvents2_Event.ReadyStateChange { add { this.add_ReadyStateChange(value); } remove { this.remove_ReadyStateChange(value); } }
        /// <summary>
        /// Sixteen events, one per event of the interface; an event added to
        /// DActiveMovieEvents2_Event needs its own forwarding line like these.
        /// </summary>
        event DActiveMovieEvents2_ScriptCommandEventHandler DActiveMovieEvents2_Event.ScriptCommand { add { this.add_ScriptCommand(value); } remove { this.remove_ScriptCommand(value); } }
    }
}
