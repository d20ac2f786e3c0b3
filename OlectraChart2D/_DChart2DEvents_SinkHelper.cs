/*
 * Receives chart control events through the _DChart2DEvents interface and hands each one to the
 * matching delegate field, if one is set. Outside code assigns the public delegate fields. Each
 * interface method then checks its own field and calls it with the same arguments, so one sink
 * object can carry any mix of handlers. Event methods with no handler assigned do nothing.
 */
namespace OlectraChart2D
{
    #region _DChart2DEvents_SinkHelper
    /// <summary>
    /// FHidden marks the type as hidden in the type library, so type browsers do not list it as a
    /// usable class.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DChart2DEvents_SinkHelper : OlectraChart2D._DChart2DEvents
    {
        /// <summary>
        /// Starts at 0 in the constructor. Nothing in this class reads it, so any other value is
        /// written by outside code.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Each delegate field matches one event method below. A null field means that event is
        /// ignored.
        /// </summary>
        public OlectraChart2D._DChart2DEvents_ClickEventHandler m_ClickDelegate;
        public OlectraChart2D._DChart2DEvents_DblClickEventHandler m_DblClickDelegate;
        public OlectraChart2D._DChart2DEvents_ErrorEventHandler m_ErrorDelegate;
        public OlectraChart2D._DChart2DEvents_KeyDownEventHandler m_KeyDownDelegate;
        public OlectraChart2D._DChart2DEvents_KeyPressEventHandler m_KeyPressDelegate;
        public OlectraChart2D._DChart2DEvents_KeyUpEventHandler m_KeyUpDelegate;
        public OlectraChart2D._DChart2DEvents_MouseDownEventHandler m_MouseDownDelegate;
        public OlectraChart2D._DChart2DEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public OlectraChart2D._DChart2DEvents_MouseUpEventHandler m_MouseUpDelegate;
        public OlectraChart2D._DChart2DEvents_ModifyEndEventHandler m_ModifyEndDelegate;
        public OlectraChart2D._DChart2DEvents_ModifyStartEventHandler m_ModifyStartDelegate;
        public OlectraChart2D._DChart2DEvents_PlotAreaModifyEventHandler m_PlotAreaModifyDelegate;
        public OlectraChart2D._DChart2DEvents_View3DModifyEventHandler m_View3DModifyDelegate;
        public OlectraChart2D._DChart2DEvents_ResizeEventHandler m_ResizeDelegate;
        public OlectraChart2D._DChart2DEvents_RepaintEventHandler m_RepaintDelegate;
        public OlectraChart2D._DChart2DEvents_ZoomAxisModifyEventHandler m_ZoomAxisModifyDelegate;

        #region _DChart2DEvents_SinkHelper Member

        public void Click()
        {
            // Every method follows this same guard: with no delegate assigned, the call returns
            // without doing anything.
            if(m_ClickDelegate != null)
                m_ClickDelegate();
        }
        public void DblClick()
        {
            if(m_DblClickDelegate != null)
                m_DblClickDelegate();
        }
        /// <summary>
        /// description and cancelDisplay are passed by ref. Whatever the handler writes to them
        /// flows back to the caller through this method. With no handler, both keep the values they
        /// came in with.
        /// </summary>
        public void Error(short number, ref string description, int scode, string source, string helpFile, int helpContext, ref bool cancelDisplay)
        {
            if(m_ErrorDelegate != null)
                m_ErrorDelegate(number, ref description, scode, source, helpFile, helpContext, ref cancelDisplay);
        }
        /// <summary>
        /// keyCode is forwarded by ref, so a handler can change it, for example to 0, and the
        /// caller sees the new value. shift is passed by value, so changes to it stay local.
        /// </summary>
        public void KeyDown(ref short keyCode, short shift)
        {
            if(m_KeyDownDelegate != null)
                m_KeyDownDelegate(ref keyCode, shift);
        }
        public void KeyPress(ref short keyAscii)
        {
            if(m_KeyPressDelegate != null)
                m_KeyPressDelegate(ref keyAscii);
        }
        public void KeyUp(ref short keyCode, short shift)
        {
            if(m_KeyUpDelegate != null)
                m_KeyUpDelegate(ref keyCode, shift);
        }
        public void MouseDown(short button, short shift, int x, int y)
        {
            if(m_MouseDownDelegate != null)
                m_MouseDownDelegate(button, shift, x, y);
        }
        public void MouseMove(short button, short shift, int x, int y)
        {
            if(m_MouseMoveDelegate != null)
                m_MouseMoveDelegate(button, shift, x, y);
        }
        public void MouseUp(short button, short shift, int x, int y)
        {
            if(m_MouseUpDelegate != null)
                m_MouseUpDelegate(button, shift, x, y);
        }
        public void ModifyEnd()
        {
            if(m_ModifyEndDelegate != null)
                m_ModifyEndDelegate();
        }
        /// <summary>
        /// isOK is forwarded by ref, so the handler's value replaces what the caller passed in.
        /// With no handler, the caller's own value comes back unchanged.
        /// </summary>
        public void ModifyStart(ref bool isOK)
        {
            if(m_ModifyStartDelegate != null)
                m_ModifyStartDelegate(ref isOK);
        }
        /// <summary>
        /// The four edges and isOK are all by ref, so the handler can adjust the rectangle or set
        /// isOK. isReset is only an input.
        /// </summary>
        public void PlotAreaModify(bool isReset, ref int left, ref int right, ref int top, ref int bottom, ref bool isOK)
        {
            if(m_PlotAreaModifyDelegate != null)
                m_PlotAreaModifyDelegate(isReset, ref left, ref right, ref top, ref bottom, ref isOK);
        }
        public void View3DModify(ref int rotation, ref int elevation, ref bool isOK)
        {
            if(m_View3DModifyDelegate != null)
                m_View3DModifyDelegate(ref rotation, ref elevation, ref isOK);
        }
        public void Resize(int width, int height)
        {
            if(m_ResizeDelegate != null)
                m_ResizeDelegate(width, height);
        }
        /// <summary>
        /// hdc and the rectangle are plain int values. The handler gets copies and cannot send
        /// anything back through them.
        /// </summary>
        public void Repaint(int hdc, int left, int top, int width, int height)
        {
            if(m_RepaintDelegate != null)
                m_RepaintDelegate(hdc, left, top, width, height);
        }
        /// <summary>
        /// All six axis bounds and isOK are by ref. A handler can rewrite, say, xAxisMin 0 and
        /// xAxisMax 100 to 10 and 50, and the caller reads 10 and 50 after the call.
        /// </summary>
        public void ZoomAxisModify(ref double xAxisMin, ref double xAxisMax, ref double yAxisMin, ref double yAxisMax, ref double y2AxisMin, ref double y2AxisMax, ref bool isOK)
        {
            if(m_ZoomAxisModifyDelegate != null)
                m_ZoomAxisModifyDelegate(ref xAxisMin, ref xAxisMax, ref yAxisMin, ref yAxisMax, ref y2AxisMin, ref y2AxisMax, ref isOK);
        }
        #endregion

        /// <summary>
        /// Internal, so only code in this assembly can create a sink. It starts with no handlers
        /// and a cookie of 0.
        /// </summary>
        internal _DChart2DEvents_SinkHelper()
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
            m_PlotAreaModifyDelegate = null;
            m_View3DModifyDelegate = null;
            m_ResizeDelegate = null;
            m_RepaintDelegate = null;
            m_ZoomAxisModifyDelegate = null;
        }   
    }
    #endregion 
}
