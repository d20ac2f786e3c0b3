/*
 * Event dispatch object that receives the chart control's events through the implemented event
 * interface and forwards each one to a .NET delegate held in a public field. Code elsewhere
 * assigns or combines handlers in those fields. Each interface method checks its own field and
 * invokes it only when it is non-null, so an event with no subscriber is silently dropped.
 * Parameters passed by ref flow back through the delegate, letting handlers change values or set
 * cancel flags that the event's caller then reads.
 */
namespace OlectraChart3D
{
    /// <summary>
    /// ClassInterfaceType.None exposes only the implemented event interface to COM with no
    /// generated class interface, and FHidden hides the type in type library browsers.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DChart3DEvents_SinkHelper : _DChart3DEvents
    {
        /// <summary>
        /// These fields are public and null until assigned, and a null field turns the matching
        /// method into a no-op. Combined delegates run in order and share ref arguments: with two
        /// View3DModify handlers, if the first changes rotation from 30 to 45, the second sees 45
        /// and the caller gets 45.
        /// </summary>
        public _DChart3DEvents_ClickEventHandler m_ClickDelegate;
        public _DChart3DEvents_DblClickEventHandler m_DblClickDelegate;
        public _DChart3DEvents_ErrorEventHandler m_ErrorDelegate;
        public _DChart3DEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DChart3DEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DChart3DEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _DChart3DEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DChart3DEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DChart3DEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DChart3DEvents_ModifyEndEventHandler m_ModifyEndDelegate;
        public _DChart3DEvents_ModifyStartEventHandler m_ModifyStartDelegate;
        public _DChart3DEvents_View3DModifyEventHandler m_View3DModifyDelegate;
        public _DChart3DEvents_ViewportModifyEventHandler m_ViewportModifyDelegate;
        public _DChart3DEvents_ResizeEventHandler m_ResizeDelegate;
        public _DChart3DEvents_RepaintEventHandler m_RepaintDelegate;
        /// <summary>
        /// Set to 0 by the constructor and never read or written by any method of this class.
        /// </summary>
        public int m_dwCookie;

		public void Click()
		{
			if (m_ClickDelegate != null)
			{
				m_ClickDelegate();
				return;
			}
		}

		public void DblClick()
		{
			if (m_DblClickDelegate != null)
			{
				m_DblClickDelegate();
				return;
			}
		}

		/// <summary>
		/// With no handler, description and cancelDisplay return exactly as the caller passed them.
		/// A handler can rewrite the text or set the flag.
		/// </summary>
		public void Error(short number, ref string description, int scode, string source, string helpFile, int helpContext, ref bool cancelDisplay)
		{
			if (m_ErrorDelegate != null) 
			{
				m_ErrorDelegate(number, ref description, scode, source, helpFile, helpContext, ref cancelDisplay);
				return;
			}
		}

		/// <summary>
		/// keyCode is passed by ref, so a handler can replace the value the caller reads back.
		/// shift is passed by value and is only informational.
		/// </summary>
		public void KeyDown(ref short keyCode, short shift)
		{
			if (m_KeyDownDelegate != null)
			{
				m_KeyDownDelegate(ref keyCode, shift);
				return;
			}
		}

		public void KeyPress(ref short keyAscii)
		{
			if (m_KeyPressDelegate != null)
			{
				m_KeyPressDelegate(ref keyAscii);
				return;
			}
		}

		public void KeyUp(ref short keyCode, short shift)
		{
			if (m_KeyUpDelegate != null)
			{
				m_KeyUpDelegate(ref keyCode, shift);
				return;
			}
		}

		public void MouseDown(short button, short shift, int x, int y)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(button, shift, x, y);
				return;
			}
		}

		public void MouseMove(short button, short shift, int x, int y)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(button, shift, x, y);
				return;
			}
		}

		public void MouseUp(short button, short shift, int x, int y)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(button, shift, x, y);
				return;
			}
		}

		public void ModifyEnd()
		{
			if (m_ModifyEndDelegate != null)
			{
				m_ModifyEndDelegate();
				return;
			}
		}

		/// <summary>
		/// When no handler is set, cancel is left as the caller supplied it, so the modification
		/// goes ahead according to the caller's own default.
		/// </summary>
		public void ModifyStart(ref bool cancel)
		{
			if (m_ModifyStartDelegate != null)
			{
				m_ModifyStartDelegate(ref cancel);
				return;
			}
		}

		/// <summary>
		/// All four values are passed by ref, so a handler can adjust elevation, rotation or
		/// perspective, or set cancel, before the caller applies them.
		/// </summary>
		public void View3DModify(ref double elevation, ref double rotation, ref double perspective, ref bool cancel)
		{
			if (m_View3DModifyDelegate != null)
			{
				m_View3DModifyDelegate(ref elevation, ref rotation, ref perspective, ref cancel);
				return;
			}
		}

		public void ViewportModify(ref double horizontalOffset, ref double verticalOffset, ref double scale, ref bool cancel)
		{
			if (m_ViewportModifyDelegate != null)
			{
				m_ViewportModifyDelegate(ref horizontalOffset, ref verticalOffset, ref scale, ref cancel);
				return;
			}
		}

		public void Resize(int width, int height)
		{
			if (m_ResizeDelegate != null)
			{
				m_ResizeDelegate(width, height);
				return;
			}
		}

		/// <summary>
		/// deviceContext is passed through as a plain int and is not converted or checked here.
		/// </summary>
		public void Repaint(int deviceContext, int left, int top, int right, int bottom)
		{
			if (m_RepaintDelegate != null)
			{
				m_RepaintDelegate(deviceContext, left, top, right, bottom);
				return;
			}
		}

		/// <summary>
		/// Being internal, this constructor lets only code in this assembly create helpers. The
		/// explicit null and zero assignments match the field defaults.
		/// </summary>
		internal _DChart3DEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_ClickDelegate = null;
			m_DblClickDelegate = null;
			m_ErrorDelegate = null;
			m_KeyDownDelegate = null;
			m_KeyPressDelegate = null;
			m_KeyUpDelegate = null;
			m_MouseDownDelegate = null;
			m_MouseMoveDelegate = null;
			m_MouseUpDelegate = null;
			m_ModifyEndDelegate = null;
			m_ModifyStartDelegate = null;
			m_View3DModifyDelegate = null;
			m_ViewportModifyDelegate = null;
			m_ResizeDelegate = null;
			m_RepaintDelegate = null;
		}
    }
}
