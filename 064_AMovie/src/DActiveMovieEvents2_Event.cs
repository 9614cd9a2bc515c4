namespace AMovie
{
	/// <summary>
	/// The events of DActiveMovieEvents2 as .NET events, which ActiveMovie provides: a handler
	/// added here is advised on the control's connection point through its own sink.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public interface DActiveMovieEvents2_Event
	{
		event DActiveMovieEvents2_StateChangeEventHandler StateChange;
		event DActiveMovieEvents2_PositionChangeEventHandler PositionChange;
		event DActiveMovieEvents2_TimerEventHandler Timer;
		event DActiveMovieEvents2_OpenCompleteEventHandler OpenComplete;
		event DActiveMovieEvents2_ClickEventHandler Click;
		event DActiveMovieEvents2_DblClickEventHandler DblClick;
		event DActiveMovieEvents2_KeyDownEventHandler KeyDown;
		event DActiveMovieEvents2_KeyUpEventHandler KeyUp;
		event DActiveMovieEvents2_KeyPressEventHandler KeyPress;
		event DActiveMovieEvents2_MouseDownEventHandler MouseDown;
		event DActiveMovieEvents2_MouseMoveEventHandler MouseMove;
		event DActiveMovieEvents2_MouseUpEventHandler MouseUp;
		event DActiveMovieEvents2_ErrorEventHandler Error;
		event DActiveMovieEvents2_DisplayModeChangeEventHandler DisplayModeChange;
		event DActiveMovieEvents2_ReadyStateChangeEventHandler ReadyStateChange;
		event DActiveMovieEvents2_ScriptCommandEventHandler ScriptCommand;
	}
}
