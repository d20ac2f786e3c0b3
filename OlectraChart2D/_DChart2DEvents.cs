/*
 * Declares the managed view of a COM event source for a chart control, plus one delegate per event
 * so .NET code can subscribe with ordinary handlers. The interface is a dispinterface: the control
 * fires each event through IDispatch::Invoke using the DispId on the matching method, so binding
 * depends on those ids rather than on method order or names. Many events pass arguments by
 * reference, which lets a handler overwrite values such as flags, bounds or axis limits that the
 * control then reads back after the call returns. Each delegate mirrors one interface method's
 * parameter list exactly.
 */
namespace OlectraChart2D
{

	/// <summary>
	/// ComImport with this GUID marks the interface as defined by the COM type rather than by
	/// managed code, and InterfaceIsIDispatch means calls arrive late-bound, so each DispId below
	/// must stay equal to the id the control fires or the handler is never reached.
	/// </summary>
	[System.Runtime.InteropServices.GuidAttribute("92D71E92-25A8-11CF-A640-9986B64D9618")]
	[System.Runtime.InteropServices.ComImportAttribute()]
	[System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
	public interface _DChart2DEvents
	{
		
		/// <summary>
		/// InternalCall with MethodCodeType.Runtime leaves the body to the runtime's COM interop
		/// layer, and PreserveSig keeps the signature as declared instead of rewriting it around a
		/// returned HRESULT; the same pair is repeated on every member.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(1)]
		void ModifyEnd();
		
		
		/// <summary>
		/// IsOK is passed by reference, so the value the handler leaves in it is what the control
		/// sees once the call returns.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(2)]
		void ModifyStart(ref bool IsOK);
		
		
		/// <summary>
		/// IsReset arrives by value, while the four edges and IsOK are by reference, so a handler
		/// can replace any of the bounds in place; all five are read back from the same call.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(3)]
		void PlotAreaModify(bool IsReset, ref int Left, ref int Right, ref int Top, ref int Bottom, ref bool IsOK);
		
		
		/// <summary>
		/// Rotation and Elevation are in-out integers, so a handler may substitute different angles
		/// before the control continues, along with the IsOK flag.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(4)]
		void View3DModify(ref int Rotation, ref int Elevation, ref bool IsOK);
		
		
		/// <summary>
		/// Width and Height are passed by value, so this event only reports the new size and offers
		/// no way to change it.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(5)]
		void Resize(int Width, int Height);
		
		
		/// <summary>
		/// Hdc is typed int but aliased to OLE_HANDLE, so it carries the device context handle as a
		/// raw 32-bit value; Left, Top, Width and Height are by value and cannot be changed by the
		/// handler.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(6)]
		void Repaint([System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);
		
		
		/// <summary>
		/// The six doubles are three min/max pairs, for the x axis, the y axis and the second y
		/// axis, all passed by reference so a handler can rewrite any limit; IsOK is returned
		/// alongside them.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(7)]
		void ZoomAxisModify(ref double XAxisMin, ref double XAxisMax, ref double YAxisMin, ref double YAxisMax, ref double Y2AxisMin, ref double Y2AxisMax, ref bool IsOK);
		
		/// <summary>
		/// The negative ids from -600 to -608 are the standard OLE stock event DispIds (click,
		/// double click, key down, key press, key up, mouse down, mouse move, mouse up, error),
		/// which lets containers recognise these events without the control's own type information.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-600)]
		void Click();
		
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-601)]
		void DblClick();
		
		/// <summary>
		/// Scode is marshalled as UnmanagedType.Error, an HRESULT, and the strings as BSTRs;
		/// Description and CancelDisplay are by reference, so a handler can replace the message
		/// text or set the flag that is handed back to the control.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-608)]
		void Error(short Number, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string Description, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Error)] int Scode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);
		
		/// <summary>
		/// KeyCode is by reference and may be changed by the handler, while Shift is a by-value
		/// modifier state.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-602)]
		void KeyDown(ref short KeyCode, short Shift);
		
		/// <summary>
		/// KeyAscii is the only argument and is in-out, so a handler can substitute the character
		/// code that the control reads back.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-603)]
		void KeyPress(ref short KeyAscii);
		
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-604)]
		void KeyUp(ref short KeyCode, short Shift);
		
		/// <summary>
		/// The x and y aliases mark the coordinates as pixels; all four mouse events share this
		/// by-value signature, so none of them can alter the reported position.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-605)]
		void MouseDown(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);
		
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-606)]
		void MouseMove(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);
		
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType = System.Runtime.CompilerServices.MethodCodeType.Runtime)] [System.Runtime.InteropServices.DispIdAttribute(-607)]
		void MouseUp(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);
	}

	/// <summary>
	/// ComVisible(false) keeps these delegate types out of any type library exported to COM; they
	/// exist only for managed subscribers.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_ClickEventHandler();

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_DblClickEventHandler();

	/// <summary>
	/// The signature, including each MarshalAs on Scode and the strings, must stay identical to the
	/// interface's Error method so the arguments can be forwarded unchanged.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_ErrorEventHandler(short Number, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string Description, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Error)] int Scode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_KeyPressEventHandler(ref short KeyAscii);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_ModifyEndEventHandler();

	/// <summary>
	/// Because IsOK is ref here too, a handler assigning to it changes the value seen on the COM
	/// side.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_ModifyStartEventHandler(ref bool IsOK);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_MouseDownEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_MouseMoveEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_MouseUpEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);

	/// <summary>
	/// Matches PlotAreaModify parameter for parameter; reordering Left, Right, Top and Bottom would
	/// silently swap the bounds passed through.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_PlotAreaModifyEventHandler(bool IsReset, ref int Left, ref int Right, ref int Top, ref int Bottom, ref bool IsOK);

	/// <summary>
	/// Keeps the OLE_HANDLE alias on Hdc so the delegate carries the same type as the interface's
	/// Repaint method.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_RepaintEventHandler([System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_ResizeEventHandler(int Width, int Height);

	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_View3DModifyEventHandler(ref int Rotation, ref int Elevation, ref bool IsOK);

	/// <summary>
	/// The six axis limits follow the same order as the interface method: x min, x max, y min, y
	/// max, y2 min, y2 max, then IsOK.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _DChart2DEvents_ZoomAxisModifyEventHandler(ref double XAxisMin, ref double XAxisMax, ref double YAxisMin, ref double YAxisMax, ref double Y2AxisMin, ref double Y2AxisMax, ref bool IsOK);
}
