/*
 * Wraps an ActiveX chart control as a Windows Forms component and forwards a fixed set of COM
 * members and events through it. The private ocx reference is set once by the constructor and may
 * later be replaced when AttachInterfaces casts the result of GetOcx. Every property and method
 * guards against a null ocx and then forwards to it unchanged. Events flow the other way:
 * CreateSink connects an AxChart2DEventMulticaster to the control's event interface, and the
 * multicaster calls the internal RaiseOn methods, which invoke whatever handlers were added
 * through the public event accessors. The small event classes after the control only carry event
 * arguments as public fields.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxOlectraChart2D { 

    /// <summary>
    /// The ClsidAttribute and the GUID string passed to the base constructor are the same value, so
    /// both name the same COM class. DefaultEvent marks ModifyEnd as the event a designer opens
    /// when the control is double-clicked.
    /// </summary>
    [
        AxHost.ClsidAttribute("{92d71e93-25a8-11cf-a640-9986b64d9618}")
    ]
    [DesignTimeVisible(true)]
    [DefaultEvent("ModifyEnd")]
    public class AxChart2D : OlectraChartStandIn.ChartHost
    {
        /// <summary>
        /// Every forwarding member reads this field, and each one throws
        /// InvalidActiveXStateException while it is null. The constructor sets it and
        /// AttachInterfaces may replace it, so the object that calls go to can change after
        /// construction.
        /// </summary>
        private OlectraChart2D._DChart2D ocx = null;

        /// <summary>
        /// This object receives the COM events and hands them on to the RaiseOn methods. It is
        /// created in CreateSink and kept here for as long as the connection is alive.
        /// </summary>
        private AxChart2DEventMulticaster eventMulticaster = null;
        /// <summary>
        /// This cookie stays null if CreateSink never ran or failed before it was assigned.
        /// DetachSink uses it to end the connection.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Each of these fields holds the combined handler list behind one public event. A null
        /// field means the event has no subscribers, and its RaiseOn method then does nothing.
        /// </summary>
        private EventHandler onClickEventDelegate;
        private EventHandler onDblClickDelegate;
        private _DChart2DEvents_ErrorEventHandler onErrorDelegate;
        private _DChart2DEvents_KeyDownEventHandler onKeyDownEventDelegate;
        private _DChart2DEvents_KeyPressEventHandler onKeyPressEventDelegate;
        private _DChart2DEvents_KeyUpEventHandler onKeyUpEventDelegate;
        private _DChart2DEvents_MouseDownEventHandler onMouseDownEventDelegate;
        private _DChart2DEvents_MouseMoveEventHandler onMouseMoveEventDelegate;
        private _DChart2DEvents_MouseUpEventHandler onMouseUpEventDelegate;
        private EventHandler onModifyEndDelegate;
        private _DChart2DEvents_ModifyStartEventHandler onModifyStartDelegate;
        private _DChart2DEvents_PlotAreaModifyEventHandler onPlotAreaModifyDelegate;
        private _DChart2DEvents_View3DModifyEventHandler onView3DModifyDelegate;
        private _DChart2DEvents_ResizeEventHandler onResizeEventDelegate;
        private _DChart2DEvents_RepaintEventHandler onRepaintDelegate;
        private _DChart2DEvents_ZoomAxisModifyEventHandler onZoomAxisModifyDelegate;

        /// <summary>
        /// The GUID passed to the base constructor must match the ClsidAttribute on the class. Both
        /// identify the COM class that this control hosts.
        /// </summary>
        public AxChart2D() : base("92d71e93-25a8-11cf-a640-9986b64d9618")
        {
            // This registers AboutBox as the about-box callback. Invoking that callback runs the
            // same ocx null check as every other forwarded method.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
            // ocx is given an object created over this control before AttachInterfaces can run.
            // This means the guarded members below do not throw right after construction.
            ocx = new OlectraChartStandIn.Chart2DStandIn(this);
        }

        #region Event delegates

        /// <summary>
        /// Every event accessor below follows the same pattern. add combines the handler into the
        /// matching private field and remove takes it out. Removing a handler that was never added
        /// leaves the field unchanged.
        /// </summary>
        public event EventHandler ClickEvent
        {
            // On an instance member, MethodImplOptions.Synchronized makes the runtime lock on this
            // object for the whole accessor. Concurrent add and remove calls therefore run one at
            // a time, and they share that lock with any other synchronized member of the instance.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onClickEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onClickEventDelegate -= value;
            }
        }

        public event EventHandler DblClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onDblClickDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onDblClickDelegate -= value;
            }
        }

        /// <summary>
        /// Error handlers receive a _DChart2DEvents_ErrorEvent. Its public fields, cancelDisplay
        /// among them, can be written by a handler. Whether a change has any effect depends on what
        /// the code that raised the event does after the handlers return.
        /// </summary>
        public event _DChart2DEvents_ErrorEventHandler Error
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onErrorDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onErrorDelegate -= value;
            }
        }

        public event _DChart2DEvents_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onKeyDownEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onKeyDownEventDelegate -= value;
            }
        }

        public event _DChart2DEvents_KeyPressEventHandler KeyPressEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onKeyPressEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onKeyPressEventDelegate -= value;
            }
        }

        public event _DChart2DEvents_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onKeyUpEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onKeyUpEventDelegate -= value;
            }
        }

        public event _DChart2DEvents_MouseDownEventHandler MouseDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onMouseDownEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onMouseDownEventDelegate -= value;
            }
        }

        public event _DChart2DEvents_MouseMoveEventHandler MouseMoveEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onMouseMoveEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onMouseMoveEventDelegate -= value;
            }
        }

        public event _DChart2DEvents_MouseUpEventHandler MouseUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onMouseUpEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onMouseUpEventDelegate -= value;
            }
        }

        /// <summary>
        /// ModifyEnd is the class's DefaultEvent, and like ClickEvent and DblClick it carries a
        /// plain EventArgs with no data.
        /// </summary>
        public event EventHandler ModifyEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onModifyEndDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onModifyEndDelegate -= value;
            }
        }

        /// <summary>
        /// ModifyStart handlers receive a _DChart2DEvents_ModifyStartEvent whose isOK field they
        /// can overwrite.
        /// </summary>
        public event _DChart2DEvents_ModifyStartEventHandler ModifyStart
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onModifyStartDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onModifyStartDelegate -= value;
            }
        }

        public event _DChart2DEvents_PlotAreaModifyEventHandler PlotAreaModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onPlotAreaModifyDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onPlotAreaModifyDelegate -= value;
            }
        }

        public event _DChart2DEvents_View3DModifyEventHandler View3DModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onView3DModifyDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onView3DModifyDelegate -= value;
            }
        }

        /// <summary>
        /// ResizeEvent and the other members named with an Event suffix are separate events with
        /// their own delegate fields. Subscribing here does not subscribe to any similarly named
        /// event inherited from the base class.
        /// </summary>
        public event _DChart2DEvents_ResizeEventHandler ResizeEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onResizeEventDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onResizeEventDelegate -= value;
            }
        }

        /// <summary>
        /// Repaint handlers receive the device-context handle and the rectangle as plain int fields
        /// in _DChart2DEvents_RepaintEvent.
        /// </summary>
        public event _DChart2DEvents_RepaintEventHandler Repaint
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onRepaintDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onRepaintDelegate -= value;
            }
        }

        public event _DChart2DEvents_ZoomAxisModifyEventHandler ZoomAxisModify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                onZoomAxisModifyDelegate += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                onZoomAxisModifyDelegate -= value;
            }
        }

        #endregion

        #region OlectraChart2D._DChart2D interface functions

        /// <summary>
        /// All of the get-only object properties below, Header through ActionMaps, return whatever
        /// the current ocx returns. DesignerSerializationVisibility.Hidden keeps the designer from
        /// writing them into generated code, and Browsable(false) hides them from the property
        /// grid.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        [Browsable(false)]
        public virtual OlectraChart2D.Title Header
        {
            get
            {
                // This guard repeats in every member. The exception records the member name and
                // whether it was a property get, a property set or a method call, so the message
                // points to the member that was used.
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Header", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Header;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        [Browsable(false)]
        public virtual OlectraChart2D.Title Footer
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Footer", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Footer;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(3)]
        [Browsable(false)]
        public virtual OlectraChart2D.Legend Legend
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Legend", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Legend;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        [Browsable(false)]
        public virtual OlectraChart2D.Border Border
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Border;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        [Browsable(false)]
        public virtual OlectraChart2D.Interior Interior
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("Interior", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.Interior;
            }
        }

        /// <summary>
        /// IsBatched and IsDoubleBuffered are read-write pass-throughs. Each accessor checks ocx
        /// separately, so a get can succeed while a later set throws if ocx has become null in
        /// between.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual bool IsBatched
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.IsBatched;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.IsBatched = value;
            }
        }

        /// <summary>
        /// This member is not marked Browsable(false), so it still appears in the property grid,
        /// but Hidden keeps the designer from serializing its value.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual bool IsDoubleBuffered
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsDoubleBuffered", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.IsDoubleBuffered;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("IsDoubleBuffered", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.IsDoubleBuffered = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(8)]
        public virtual OlectraChart2D.ChartArea ChartArea
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartArea", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ChartArea;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
        [Browsable(false)]
        public virtual OlectraChart2D.ChartGroupCollection ChartGroups
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartGroups", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ChartGroups;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(10)]
        public virtual OlectraChart2D.ChartLabelCollection ChartLabels
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartLabels", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ChartLabels;
            }
        }

        /// <summary>
        /// ErrorOffset passes the int through unchanged in both directions. Any range limits are
        /// applied by ocx, not here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual int ErrorOffset
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ErrorOffset", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ErrorOffset;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ErrorOffset", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.ErrorOffset = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(12)]
        public virtual OlectraChart2D.ActionMapCollection ActionMaps
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ActionMaps", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ActionMaps;
            }
        }

        /// <summary>
        /// DispId -515 is the standard COM dispatch id for a window handle. ComAliasName records
        /// the COM type as System.Int32, and the value is passed through as a 32-bit int.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-515)]
        [ComAliasName("System.Int32")]
        [Browsable(false)]
        public virtual int hWnd
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.hWnd;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.hWnd = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual bool AllowUserChanges
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("AllowUserChanges", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.AllowUserChanges;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("AllowUserChanges", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.AllowUserChanges = value;
            }
        }

        /// <summary>
        /// DataSource passes the cursor object straight to ocx. A null value is forwarded without
        /// any check here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(21)]
        public virtual OlectraChart2D.IDataCursor DataSource
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataSource", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DataSource;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataSource", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DataSource = value;
            }
        }

        /// <summary>
        /// ChartDispatch is get-only and is typed as object, so callers must cast the result to use
        /// it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(24)]
        public virtual object ChartDispatch
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("ChartDispatch", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.ChartDispatch;
            }
        }

        /// <summary>
        /// DataPath forwards the string unchanged, including null or empty values.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(25)]
        public virtual string DataPath
        {
            get
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertyGet);
                return ocx.DataPath;
            }
            set
            {
                if (ocx == null)
                    throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertySet);
                ocx.DataPath = value;
            }
        }

        /// <summary>
        /// Refresh takes no arguments and returns nothing. Like every method in this region, it
        /// throws only through the ocx guard before it delegates.
        /// </summary>
        public virtual void Refresh()
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("Refresh", AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.Refresh();
        }

        /// <summary>
        /// Load, Save and the other bool-returning methods pass back the value from ocx as it
        /// stands. This wrapper adds no exception of its own for a false result.
        /// </summary>
        public virtual bool Load(string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("Load", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Load(fileName);
        }

        public virtual bool Save(string fileName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("Save", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Save(fileName);
        }

        /// <summary>
        /// The action constant and the two coordinates are passed to ocx unchanged. This wrapper
        /// does no bounds checking on them.
        /// </summary>
        public virtual void CallAction(OlectraChart2D.ActionConstants action, int xCoord, int yCoord)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CallAction", AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.CallAction(action, xCoord, yCoord);
        }

        /// <summary>
        /// hdc is an int device-context handle. The format and scale enums, together with the
        /// target rectangle (left, top, width, height), go to ocx in the same order they arrive.
        /// </summary>
        public virtual bool DrawToDC(int hdc, OlectraChart2D.FormatConstants format, OlectraChart2D.ScaleConstants scale, int left, int top, int width, int height)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("DrawToDC", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.DrawToDC(hdc, format, scale, left, top, width, height);
        }

        /// <summary>
        /// PrintChart takes the same format, scale and rectangle arguments as DrawToDC but no
        /// device context.
        /// </summary>
        public virtual bool PrintChart(OlectraChart2D.FormatConstants format, OlectraChart2D.ScaleConstants scale, int left, int top, int width, int height)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("PrintChart", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.PrintChart(format, scale, left, top, width, height);
        }

        /// <summary>
        /// Only the format is passed. The clipboard work and the meaning of the return value are
        /// left to ocx.
        /// </summary>
        public virtual bool CopyToClipboard(OlectraChart2D.FormatConstants format)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("CopyToClipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.CopyToClipboard(format);
        }

        /// <summary>
        /// The file name and format are forwarded as they are. No path check is done in this
        /// method.
        /// </summary>
        public virtual bool DrawToFile(string fileName, OlectraChart2D.FormatConstants format)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("DrawToFile", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.DrawToFile(fileName, format);
        }

        /// <summary>
        /// element is a short code that goes straight to ocx. Together with
        /// IsChartEditorElementVisible, this lets a caller show or hide an editor element and then
        /// read its state back.
        /// </summary>
        public virtual bool ShowChartEditorElement(short element, bool show)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("ShowChartEditorElement", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.ShowChartEditorElement(element, show);
        }

        public virtual bool IsChartEditorElementVisible(short element)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("IsChartEditorElementVisible", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.IsChartEditorElementVisible(element);
        }

        /// <summary>
        /// The URL string is forwarded without checks, and the bool result comes from ocx.
        /// </summary>
        public virtual bool LoadURL(string urlName)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("LoadURL", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.LoadURL(urlName);
        }

        /// <summary>
        /// quality and the three flags are passed unchanged to ocx. Any valid range for quality is
        /// enforced there, if anywhere.
        /// </summary>
        public virtual bool SaveImageAsJpeg(string fileName, int quality, bool grayScale, bool optimizeCompression, bool progressiveJpeg)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("SaveImageAsJpeg", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.SaveImageAsJpeg(fileName, quality, grayScale, optimizeCompression, progressiveJpeg);
        }

        /// <summary>
        /// interlace is the only option here. The file name is forwarded as it is.
        /// </summary>
        public virtual bool SaveImageAsPng(string fileName, bool interlace)
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("SaveImageAsPng", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.SaveImageAsPng(fileName, interlace);
        }

        /// <summary>
        /// This is the method registered as the about-box callback in the constructor, so that
        /// callback also throws while ocx is null.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.AboutBox();
        }

        #endregion

        /// <summary>
        /// Builds the event bridge. Any exception is swallowed, so a failed connection leaves the
        /// control working for calls but raising no events. If the multicaster was created but the
        /// cookie constructor threw, cookie stays null.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster keeps a reference to this control so it can call the internal
                // RaiseOn methods.
                eventMulticaster = new AxChart2DEventMulticaster(this);
                // The connection is made to whatever ocx holds at this moment, using
                // _DChart2DEvents as the event interface the multicaster implements. If ocx is
                // later replaced, this connection is not moved to the new object.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(OlectraChart2D._DChart2DEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Ends the event connection. All exceptions are swallowed, including the
        /// NullReferenceException thrown when CreateSink never set cookie, so detaching never fails
        /// visibly.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // The cookie is not set to null afterwards. A second DetachSink call would call
                // Disconnect on the same cookie again, and any exception from that is swallowed
                // too.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Swaps ocx for the real control interface. If GetOcx throws or the cast fails, the
        /// exception is swallowed and ocx keeps the object set in the constructor.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // An explicit cast, so an object that does not implement _DChart2DEvents2D-style
                // _DChart2D raises InvalidCastException, which the catch below absorbs.
                ocx = (OlectraChart2D._DChart2D)GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Each RaiseOn method passes sender and the argument object on unchanged to every
        /// subscribed handler, in the order they were added. These methods are internal so that the
        /// multicaster in this assembly can reach them.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            // The field is read twice, once for the null test and once for the call, and no lock
            // is taken here. The null test simply skips the call when there are no subscribers.
            if (onClickEventDelegate != null)
                onClickEventDelegate(sender, e);
        }

        internal void RaiseOnDblClick(object sender, EventArgs e)
        {
            if (onDblClickDelegate != null)
                onDblClickDelegate(sender, e);
        }

        /// <summary>
        /// The same _DChart2DEvents_ErrorEvent instance is passed to every handler, so a field
        /// written by one handler is seen by the handlers after it.
        /// </summary>
        internal void RaiseOnError(object sender, _DChart2DEvents_ErrorEvent e)
        {
            if (onErrorDelegate != null)
                onErrorDelegate(sender, e);
        }

        internal void RaiseOnKeyDownEvent(object sender, _DChart2DEvents_KeyDownEvent e)
        {
            if (onKeyDownEventDelegate != null)
                onKeyDownEventDelegate(sender, e);
        }

        internal void RaiseOnKeyPressEvent(object sender, _DChart2DEvents_KeyPressEvent e)
        {
            if (onKeyPressEventDelegate != null)
                onKeyPressEventDelegate(sender, e);
        }

        internal void RaiseOnKeyUpEvent(object sender, _DChart2DEvents_KeyUpEvent e)
        {
            if (onKeyUpEventDelegate != null)
                onKeyUpEventDelegate(sender, e);
        }

        internal void RaiseOnMouseDownEvent(object sender, _DChart2DEvents_MouseDownEvent e)
        {
            if (onMouseDownEventDelegate != null)
                onMouseDownEventDelegate(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(object sender, _DChart2DEvents_MouseMoveEvent e)
        {
            if (onMouseMoveEventDelegate != null)
                onMouseMoveEventDelegate(sender, e);
        }

        internal void RaiseOnMouseUpEvent(object sender, _DChart2DEvents_MouseUpEvent e)
        {
            if (onMouseUpEventDelegate != null)
                onMouseUpEventDelegate(sender, e);
        }

        /// <summary>
        /// ModifyEnd passes on the EventArgs it was given. No data object is created here.
        /// </summary>
        internal void RaiseOnModifyEnd(object sender, EventArgs e)
        {
            if (onModifyEndDelegate != null)
                onModifyEndDelegate(sender, e);
        }

        internal void RaiseOnModifyStart(object sender, _DChart2DEvents_ModifyStartEvent e)
        {
            if (onModifyStartDelegate != null)
                onModifyStartDelegate(sender, e);
        }

        internal void RaiseOnPlotAreaModify(object sender, _DChart2DEvents_PlotAreaModifyEvent e)
        {
            if (onPlotAreaModifyDelegate != null)
                onPlotAreaModifyDelegate(sender, e);
        }

        internal void RaiseOnView3DModify(object sender, _DChart2DEvents_View3DModifyEvent e)
        {
            if (onView3DModifyDelegate != null)
                onView3DModifyDelegate(sender, e);
        }

        internal void RaiseOnResizeEvent(object sender, _DChart2DEvents_ResizeEvent e)
        {
            if (onResizeEventDelegate != null)
                onResizeEventDelegate(sender, e);
        }

        internal void RaiseOnRepaint(object sender, _DChart2DEvents_RepaintEvent e)
        {
            if (onRepaintDelegate != null)
                onRepaintDelegate(sender, e);
        }

        internal void RaiseOnZoomAxisModify(object sender, _DChart2DEvents_ZoomAxisModifyEvent e)
        {
            if (onZoomAxisModifyDelegate != null)
                onZoomAxisModifyDelegate(sender, e);
        }
    }

    /// <summary>
    /// Holds the arguments of the Error event as public, writable fields filled from the
    /// constructor. Handlers and the code that raised the event share this one instance.
    /// </summary>
    public class _DChart2DEvents_ErrorEvent
    {
        public short number;
        public string description;
        public int scode;
        public string source;
        public string helpFile;
        public int helpContext;
        /// <summary>
        /// A handler may set this flag. This class does nothing with it, and any effect depends on
        /// the code that reads it after the event.
        /// </summary>
        public bool cancelDisplay;
 
        public _DChart2DEvents_ErrorEvent(short number, string description, int scode, string source, string helpFile, int helpContext, bool cancelDisplay)
        {
            this.number = number;
            this.description = description;
            this.scode = scode;
            this.source = source;
            this.helpFile = helpFile;
            this.helpContext = helpContext;
            this.cancelDisplay = cancelDisplay;
        }
    }

    /// <summary>
    /// Key code and shift state, both as short values. _DChart2DEvents_KeyUpEvent below has the
    /// same shape.
    /// </summary>
    public class _DChart2DEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;
 
        public _DChart2DEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Holds a single short key value, stored as given.
    /// </summary>
    public class _DChart2DEvents_KeyPressEvent
    {
        public short keyAscii;
 
        public _DChart2DEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DChart2DEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;
 
        public _DChart2DEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// The mouse button and shift state are shorts and the position is int x and y. The MouseMove
    /// and MouseUp classes repeat the same four fields.
    /// </summary>
    public class _DChart2DEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;
 
        public _DChart2DEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Same layout as the MouseDown argument class. It is passed to MouseMoveEvent handlers.
    /// </summary>
    public class _DChart2DEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;
 
        public _DChart2DEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DChart2DEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;
 
        public _DChart2DEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Holds only isOK, which is public so that a handler can change it before the code that raised
    /// the event reads it again.
    /// </summary>
    public class _DChart2DEvents_ModifyStartEvent
    {
        public bool isOK;
 
        public _DChart2DEvents_ModifyStartEvent(bool isOK)
        {
            this.isOK = isOK;
        }
    }

    /// <summary>
    /// Carries a reset flag, the left, right, top and bottom edges as ints, and a writable isOK
    /// flag. The constructor assigns them in that order.
    /// </summary>
    public class _DChart2DEvents_PlotAreaModifyEvent
    {
        public bool isReset;
        public int left;
        public int right;
        public int top;
        public int bottom;
        public bool isOK;
 
        public _DChart2DEvents_PlotAreaModifyEvent(bool isReset, int left, int right, int top, int bottom, bool isOK)
        {
            this.isReset = isReset;
            this.left = left;
            this.right = right;
            this.top = top;
            this.bottom = bottom;
            this.isOK = isOK;
        }
    }

    /// <summary>
    /// rotation and elevation are stored as given with no range check, along with a writable isOK
    /// flag.
    /// </summary>
    public class _DChart2DEvents_View3DModifyEvent
    {
        public int rotation;
        public int elevation;
        public bool isOK;
 
        public _DChart2DEvents_View3DModifyEvent(int rotation, int elevation, bool isOK)
        {
            this.rotation = rotation;
            this.elevation = elevation;
            this.isOK = isOK;
        }
    }

    /// <summary>
    /// width and height are copied as they are. Zero or negative values are not rejected here.
    /// </summary>
    public class _DChart2DEvents_ResizeEvent
    {
        public int width;
        public int height;
 
        public _DChart2DEvents_ResizeEvent(int width, int height)
        {
            this.width = width;
            this.height = height;
        }
    }

    /// <summary>
    /// Holds the device-context handle as an int together with the left, top, width and height of
    /// the area. All five are copied from the constructor arguments.
    /// </summary>
    public class _DChart2DEvents_RepaintEvent
    {
        public int hdc;
        public int left;
        public int top;
        public int width;
        public int height;
 
        public _DChart2DEvents_RepaintEvent(int hdc, int left, int top, int width, int height)
        {
            this.hdc = hdc;
            this.left = left;
            this.top = top;
            this.width = width;
            this.height = height;
        }
    }
}
