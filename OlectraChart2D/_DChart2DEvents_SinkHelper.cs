namespace OlectraChart2D
{
    #region _DChart2DEvents_SinkHelper
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DChart2DEvents_SinkHelper : OlectraChart2D._DChart2DEvents
    {
        public int m_dwCookie;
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
            if(m_ClickDelegate != null)
                m_ClickDelegate();
        }
        public void DblClick()
        {
            if(m_DblClickDelegate != null)
                m_DblClickDelegate();
        }
        public void Error(short a, ref string b, int c, string d, string e, int f, ref bool g)
        {
            if(m_ErrorDelegate != null)
                m_ErrorDelegate(a, ref b, c, d, e, f, ref g);
        }
        public void KeyDown(ref short a, short b)
        {
            if(m_KeyDownDelegate != null)
                m_KeyDownDelegate(ref a, b);
        }
        public void KeyPress(ref short a)
        {
            if(m_KeyPressDelegate != null)
                m_KeyPressDelegate(ref a);
        }
        public void KeyUp(ref short a, short b)
        {
            if(m_KeyUpDelegate != null)
                m_KeyUpDelegate(ref a, b);
        }
        public void MouseDown(short a, short b, int c, int d)
        {
            if(m_MouseDownDelegate != null)
                m_MouseDownDelegate(a, b, c, d);
        }
        public void MouseMove(short a, short b, int c, int d)
        {
            if(m_MouseMoveDelegate != null)
                m_MouseMoveDelegate(a, b, c, d);
        }
        public void MouseUp(short a, short b, int c, int d)
        {
            if(m_MouseUpDelegate != null)
                m_MouseUpDelegate(a, b, c, d);
        }
        public void ModifyEnd()
        {
            if(m_ModifyEndDelegate != null)
                m_ModifyEndDelegate();
        }
        public void ModifyStart(ref bool a)
        {
            if(m_ModifyStartDelegate != null)
                m_ModifyStartDelegate(ref a);
        }
        public void PlotAreaModify(bool a, ref int b, ref int c, ref int d, ref int e, ref bool f)
        {
            if(m_PlotAreaModifyDelegate != null)
                m_PlotAreaModifyDelegate(a, ref b, ref c, ref d, ref e, ref f);
        }
        public void View3DModify(ref int a, ref int b, ref bool c)
        {
            if(m_View3DModifyDelegate != null)
                m_View3DModifyDelegate(ref a, ref b, ref c);
        }
        public void Resize(int a, int b)
        {
            if(m_ResizeDelegate != null)
                m_ResizeDelegate(a, b);
        }
        public void Repaint(int a, int b, int c, int d, int e)
        {
            if(m_RepaintDelegate != null)
                m_RepaintDelegate(a, b, c, d, e);
        }
        public void ZoomAxisModify(ref double a, ref double b, ref double c, ref double d, ref double e, ref double f, ref bool g)
        {
            if(m_ZoomAxisModifyDelegate != null)
                m_ZoomAxisModifyDelegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g);
        }
        #endregion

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
