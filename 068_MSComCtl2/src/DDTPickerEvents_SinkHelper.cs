/*
 * Passes the date picker's events on to .NET handlers. Each callback method reads its own delegate
 * field and, if it is set, calls it, passing ref and out arguments through so that a handler's
 * changes reach the control. With no delegate a method does nothing, except that FormatSize and
 * Format must still assign their out parameters, returning 0 and null. Each field sits next to the
 * method that reads it.
 */
namespace MSComCtl2
{
	using System;
	using System.Runtime.InteropServices;

	/// <summary>
	/// The sink DTPicker advises, one per subscription: only the delegate of the event it was made
	/// for is set, so every other callback finds its delegate null and does nothing.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class DDTPickerEvents_SinkHelper : DDTPickerEvents
	{
		/// <summary>
		/// Cookie returned by Advise; the matching Unadvise needs it.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// Set by the subscriber; the sink itself never assigns any of these delegate fields.
		/// </summary>
		public DDTPickerEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;

		public void OLEDragDrop(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y)
		{
			if (m_OLEDragDropDelegate != null)
			{
				// All six arguments are passed by ref, so a value the handler assigns, such as a
				// new Effect, is what the control gets back.
				m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
			}
		}

		public DDTPickerEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;

		public void OLEDragOver(ref IVBDataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State)
		{
			if (m_OLEDragOverDelegate != null)
			{
				m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
			}
		}

		public DDTPickerEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;

		public void OLECompleteDrag(ref int Effect)
		{
			if (m_OLECompleteDragDelegate != null)
			{
				m_OLECompleteDragDelegate(ref Effect);
			}
		}

		public DDTPickerEvents_OLESetDataEventHandler m_OLESetDataDelegate;

		public void OLESetData(ref IVBDataObject Data, ref short DataFormat)
		{
			if (m_OLESetDataDelegate != null)
			{
				m_OLESetDataDelegate(ref Data, ref DataFormat);
			}
		}

		public DDTPickerEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;

		public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors)
		{
			if (m_OLEGiveFeedbackDelegate != null)
			{
				m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
			}
		}

		public DDTPickerEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;

		public void OLEStartDrag(ref IVBDataObject Data, ref int AllowedEffects)
		{
			if (m_OLEStartDragDelegate != null)
			{
				m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
			}
		}

		public DDTPickerEvents_MouseUpEventHandler m_MouseUpDelegate;

		public void MouseUp(short Button, short Shift, int x, int y)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(Button, Shift, x, y);
			}
		}

		public DDTPickerEvents_MouseMoveEventHandler m_MouseMoveDelegate;

		public void MouseMove(short Button, short Shift, int x, int y)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(Button, Shift, x, y);
			}
		}

		public DDTPickerEvents_MouseDownEventHandler m_MouseDownDelegate;

		public void MouseDown(short Button, short Shift, int x, int y)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(Button, Shift, x, y);
			}
		}

		public DDTPickerEvents_KeyPressEventHandler m_KeyPressDelegate;

		public void KeyPress(ref short KeyAscii)
		{
			if (m_KeyPressDelegate != null)
			{
				m_KeyPressDelegate(ref KeyAscii);
			}
		}

		public DDTPickerEvents_KeyUpEventHandler m_KeyUpDelegate;

		public void KeyUp(ref short KeyCode, short Shift)
		{
			if (m_KeyUpDelegate != null)
			{
				m_KeyUpDelegate(ref KeyCode, Shift);
			}
		}

		public DDTPickerEvents_KeyDownEventHandler m_KeyDownDelegate;

		public void KeyDown(ref short KeyCode, short Shift)
		{
			if (m_KeyDownDelegate != null)
			{
				m_KeyDownDelegate(ref KeyCode, Shift);
			}
		}

		public DDTPickerEvents_DblClickEventHandler m_DblClickDelegate;

		/// <summary>
		/// Unlike the mouse events, DblClick and Click carry no button or position, so the handler
		/// learns only that the click happened.
		/// </summary>
		public void DblClick()
		{
			if (m_DblClickDelegate != null)
			{
				m_DblClickDelegate();
			}
		}

		public DDTPickerEvents_ClickEventHandler m_ClickDelegate;

		public void Click()
		{
			if (m_ClickDelegate != null)
			{
				m_ClickDelegate();
			}
		}

		public DDTPickerEvents_FormatSizeEventHandler m_FormatSizeDelegate;

		public void FormatSize(string CallbackField, out short Size)
		{
			if (m_FormatSizeDelegate != null)
			{
				// The delegate must assign Size, so the control receives the handler's value.
				m_FormatSizeDelegate(CallbackField, out Size);
				// Returning here keeps the default assignment below from overwriting the handler's
				// Size.
				return;
			}
			// C# requires an out parameter to be assigned on every path, so with no handler the
			// control gets 0.
			Size = default;
		}

		public DDTPickerEvents_FormatEventHandler m_FormatDelegate;

		public void Format(string CallbackField, out string FormattedString)
		{
			if (m_FormatDelegate != null)
			{
				m_FormatDelegate(CallbackField, out FormattedString);
				return;
			}
			// With no handler FormattedString is null, so the control receives no string from this
			// sink.
			FormattedString = default;
		}

		public DDTPickerEvents_DropDownEventHandler m_DropDownDelegate;

		public void DropDown()
		{
			if (m_DropDownDelegate != null)
			{
				m_DropDownDelegate();
			}
		}

		public DDTPickerEvents_CloseUpEventHandler m_CloseUpDelegate;

		public void CloseUp()
		{
			if (m_CloseUpDelegate != null)
			{
				m_CloseUpDelegate();
			}
		}

		public DDTPickerEvents_ChangeEventHandler m_ChangeDelegate;

		public void Change()
		{
			if (m_ChangeDelegate != null)
			{
				m_ChangeDelegate();
			}
		}

		public DDTPickerEvents_CallbackKeyDownEventHandler m_CallbackKeyDownDelegate;

		/// <summary>
		/// KeyCode, Shift and CallbackField go in by value. Only CallbackDate is by ref, so a date
		/// the handler sets, for example one day later, is the one returned to the control.
		/// </summary>
		public void CallbackKeyDown(short KeyCode, short Shift, string CallbackField, ref DateTime CallbackDate)
		{
			if (m_CallbackKeyDownDelegate != null)
			{
				m_CallbackKeyDownDelegate(KeyCode, Shift, CallbackField, ref CallbackDate);
			}
		}
	}
}
