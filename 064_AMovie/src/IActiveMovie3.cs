namespace AMovie
{
using System.Runtime.InteropServices;

	/// <summary>
	/// Interface IActiveMovie3, the control's own interface, with the members the AxAMovie host
	/// reaches through it. Each DispId is the one the host gives the same member.
	/// </summary>
	[InterfaceType(ComInterfaceType.InterfaceIsDual)]
	public interface IActiveMovie3
	{
		[DispId(4)]
		int ImageSourceWidth { get; }
		[DispId(5)]
		int ImageSourceHeight { get; }
		[DispId(6)]
		string Author { get; }
		[DispId(7)]
		string Title { get; }
		[DispId(8)]
		string Copyright { get; }
		[DispId(9)]
		string Description { get; }
		[DispId(10)]
		string Rating { get; }
		[DispId(11)]
		string FileName { get; set; }
		[DispId(12)]
		double Duration { get; }
		[DispId(13)]
		double CurrentPosition { get; set; }
		[DispId(14)]
		int PlayCount { get; set; }
		[DispId(15)]
		double SelectionStart { get; set; }
		[DispId(16)]
		double SelectionEnd { get; set; }
		[DispId(17)]
		StateConstants CurrentState { get; }
		[DispId(18)]
		double Rate { get; set; }
		[DispId(19)]
		int Volume { get; set; }
		[DispId(20)]
		int Balance { get; set; }
		[DispId(21)]
		bool EnableContextMenu { get; set; }
		[DispId(22)]
		bool ShowDisplay { get; set; }
		[DispId(23)]
		bool ShowControls { get; set; }
		[DispId(24)]
		bool ShowPositionControls { get; set; }
		[DispId(25)]
		bool ShowSelectionControls { get; set; }
		[DispId(26)]
		bool ShowTracker { get; set; }
		[DispId(27)]
		bool EnablePositionControls { get; set; }
		[DispId(28)]
		bool EnableSelectionControls { get; set; }
		[DispId(29)]
		bool EnableTracker { get; set; }
		[DispId(30)]
		bool AllowHideDisplay { get; set; }
		[DispId(31)]
		bool AllowHideControls { get; set; }
		[DispId(32)]
		DisplayModeConstants DisplayMode { get; set; }
		[DispId(33)]
		bool AllowChangeDisplayMode { get; set; }
		[DispId(34)]
		object FilterGraph { get; set; }
		[DispId(35)]
		object FilterGraphDispatch { get; }
		[DispId(36)]
		uint DisplayForeColor { get; set; }
		[DispId(37)]
		uint DisplayBackColor { get; set; }
		[DispId(38)]
		WindowSizeConstants MovieWindowSize { get; set; }
		[DispId(39)]
		bool FullScreenMode { get; set; }
		[DispId(40)]
		bool AutoStart { get; set; }
		[DispId(41)]
		bool AutoRewind { get; set; }
		[DispId(-515)]
		int hWnd { get; }
		[DispId(-520)]
		AppearanceConstants Appearance { get; set; }
		[DispId(42)]
		BorderStyleConstants BorderStyle { get; set; }
		[DispId(-514)]
		bool Enabled { get; set; }
		[DispId(1610743885)]
		int Info { get; }
		[DispId(-525)]
		ReadyStateConstants ReadyState { get; }
		[DispId(1111)]
		object MediaPlayer { get; }
		bool IsSoundCardEnabled();
		void Stop();
		void Pause();
		void Run();
		void AboutBox();
	}

	/// <summary>
	/// The control's play state (CurrentState; StateChange passes it as an int). Its values are the
	/// control's own; nothing here names one.
	/// </summary>
	public enum StateConstants
	{
	}

	/// <summary>
	/// The size of the movie window (MovieWindowSize), in the control's own values.
	/// </summary>
	public enum WindowSizeConstants
	{
	}

	/// <summary>
	/// The control's ready state (ReadyState, ReadyStateChange), in the control's own values.
	/// </summary>
	public enum ReadyStateConstants
	{
	}
}
