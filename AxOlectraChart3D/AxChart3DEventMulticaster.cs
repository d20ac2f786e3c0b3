/*
 * Forwards the chart control's COM event callbacks to its managed wrapper. Each callback packs its
 * arguments into an event-args object, or a plain EventArgs when there are none, and passes it to
 * the matching Raise method on the parent AxChart3D, with the parent as sender. Afterwards, every
 * argument passed by ref is read back from the event-args object, so a handler's changes reach the
 * control. The delegates at the end give the handler signature for each event-args type.
 */
using AxHost = System.Windows.Forms.AxHost;
using System;
using OlectraChart3D;

namespace AxOlectraChart3D
{

    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the interfaces the class implements, here the
    /// event interface, and no generated class interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxChart3DEventMulticaster : _DChart3DEvents
    {

        /// <summary>
        /// The parent Ax object that this class is an events multicaster for.
        /// </summary>

        private AxChart3D parent;
        /// <summary>
        /// Every callback dereferences parent, so a null parent fails on the first event raised,
        /// not here.
        /// </summary>
        public AxChart3DEventMulticaster(AxChart3D parent)
        {
            this.parent = parent;
        }

        public virtual void Click()
        {

            // Click carries no data, so an empty EventArgs is enough; DblClick and ModifyEnd work
            // the same way.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        public virtual void DblClick()
        {

            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDblClick(parent, e);
        }

        public virtual void Error(short number, ref string description, int scode, string source, string helpFile, int helpContext, ref bool cancelDisplay)
        {

            // Only description and cancelDisplay are ref parameters, so only those two are copied
            // back after the handlers run. For example, if a handler sets e.cancelDisplay to true,
            // the control receives true. Changes to the other fields of e are dropped.
            _DChart3DEvents_ErrorEvent e = new _DChart3DEvents_ErrorEvent(number, description, scode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
            description = e.description;
            cancelDisplay = e.cancelDisplay;
        }

        public virtual void KeyDown(ref short keyCode, short shift)
        {

            // Only keyCode is copied back, since shift is passed by value. If a handler sets
            // e.keyCode to 0, the control receives 0.
            _DChart3DEvents_KeyDownEvent e = new _DChart3DEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            keyCode = e.keyCode;
        }

        public virtual void KeyPress(ref short keyAscii)
        {

            // A handler can replace the character by changing e.keyAscii, which is written back to
            // keyAscii.
            _DChart3DEvents_KeyPressEvent e = new _DChart3DEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            keyAscii = e.keyAscii;
        }

        public virtual void KeyUp(ref short keyCode, short shift)
        {

            _DChart3DEvents_KeyUpEvent e = new _DChart3DEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            keyCode = e.keyCode;
        }

        public virtual void MouseDown(short button, short shift, int x, int y)
        {

            // All mouse arguments are passed by value, so the mouse callbacks copy nothing back
            // and handler changes are not seen by the control.
            _DChart3DEvents_MouseDownEvent e = new _DChart3DEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {

            _DChart3DEvents_MouseMoveEvent e = new _DChart3DEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseUp(short button, short shift, int x, int y)
        {

            _DChart3DEvents_MouseUpEvent e = new _DChart3DEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void ModifyEnd()
        {

            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnModifyEnd(parent, e);
        }

        public virtual void ModifyStart(ref bool isOK)
        {

            // Whatever value handlers leave in e.isOK replaces the caller's isOK.
            _DChart3DEvents_ModifyStartEvent e = new _DChart3DEvents_ModifyStartEvent(isOK);
            parent.RaiseOnModifyStart(parent, e);
            isOK = e.isOK;
        }

        public virtual void View3DModify(ref double xRotation, ref double yRotation, ref double zRotation, ref bool isOK)
        {

            // All four ref values are written back after the handlers run, so a handler can change
            // the rotations as well as isOK.
            _DChart3DEvents_View3DModifyEvent e = new _DChart3DEvents_View3DModifyEvent(xRotation, yRotation, zRotation, isOK);
            parent.RaiseOnView3DModify(parent, e);
            xRotation = e.xRotation;
            yRotation = e.yRotation;
            zRotation = e.zRotation;
            isOK = e.isOK;
        }

        public virtual void ViewportModify(ref double scaleFactor, ref double horizontalShift, ref double verticalShift, ref bool isOK)
        {

            // As with View3DModify, the scale, both shifts and isOK are all copied back from e.
            _DChart3DEvents_ViewportModifyEvent e = new _DChart3DEvents_ViewportModifyEvent(scaleFactor, horizontalShift, verticalShift, isOK);
            parent.RaiseOnViewportModify(parent, e);
            scaleFactor = e.scaleFactor;
            horizontalShift = e.horizontalShift;
            verticalShift = e.verticalShift;
            isOK = e.isOK;
        }

        public virtual void Resize(int width, int height)
        {

            // Width and height are passed by value, so nothing is returned to the control.
            _DChart3DEvents_ResizeEvent e = new _DChart3DEvents_ResizeEvent(width, height);
            parent.RaiseOnResizeEvent(parent, e);
        }

        public virtual void Repaint(int hdc, int left, int top, int width, int height)
        {

            // The device context handle arrives as a plain int and is handed on unchanged, and
            // nothing is copied back.
            _DChart3DEvents_RepaintEvent e = new _DChart3DEvents_RepaintEvent(hdc, left, top, width, height);
            parent.RaiseOnRepaint(parent, e);
        }
    }

    /// <summary>
    /// There is one delegate per event-args type, taking the sender and that args object. Click,
    /// DblClick and ModifyEnd use plain EventArgs, so they have no delegate here.
    /// </summary>
    public delegate void _DChart3DEvents_ErrorEventHandler(object sender, _DChart3DEvents_ErrorEvent e);

    public delegate void _DChart3DEvents_KeyDownEventHandler(object sender, _DChart3DEvents_KeyDownEvent e);

    public delegate void _DChart3DEvents_KeyPressEventHandler(object sender, _DChart3DEvents_KeyPressEvent e);

    public delegate void _DChart3DEvents_KeyUpEventHandler(object sender, _DChart3DEvents_KeyUpEvent e);

    public delegate void _DChart3DEvents_ModifyStartEventHandler(object sender, _DChart3DEvents_ModifyStartEvent e);

    public delegate void _DChart3DEvents_MouseDownEventHandler(object sender, _DChart3DEvents_MouseDownEvent e);

    public delegate void _DChart3DEvents_MouseMoveEventHandler(object sender, _DChart3DEvents_MouseMoveEvent e);

    public delegate void _DChart3DEvents_MouseUpEventHandler(object sender, _DChart3DEvents_MouseUpEvent e);

    public delegate void _DChart3DEvents_RepaintEventHandler(object sender, _DChart3DEvents_RepaintEvent e);

    public delegate void _DChart3DEvents_ResizeEventHandler(object sender, _DChart3DEvents_ResizeEvent e);

    public delegate void _DChart3DEvents_View3DModifyEventHandler(object sender, _DChart3DEvents_View3DModifyEvent e);

    public delegate void _DChart3DEvents_ViewportModifyEventHandler(object sender, _DChart3DEvents_ViewportModifyEvent e);
}
