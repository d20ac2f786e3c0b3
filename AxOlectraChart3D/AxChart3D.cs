/*
 * Hosts the 3D chart ActiveX control in a Windows Forms form and gives it a typed managed surface.
 * Each property, and each method from Refresh to AboutBox, checks that ocx is set and then
 * forwards to it. When ocx is null they throw InvalidActiveXStateException, naming the member and
 * whether it was a get, a set or a call. ocx starts as an OlectraChartStandIn.Chart3DStandIn built
 * in the constructor and may be replaced in AttachInterfaces. CreateSink connects an event sink to
 * ocx and DetachSink disconnects it. Control events then reach subscribers through the internal
 * RaiseOn methods.
 */
using Microsoft.Win32;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxOlectraChart3D
{
	/// <summary>
	/// The class id names the same COM class as the GUID string passed to the base constructor and
	/// the Guid on Chart3DClass. DefaultEvent makes ModifyEnd the event the designer wires on a
	/// double-click. DesignTimeVisible lets the control appear on the design surface.
	/// </summary>
	[DesignTimeVisible(true), DefaultEvent("ModifyEnd"), AxHost.ClsidAttribute("{ca888f03-45f5-11cf-80b2-0020af19ee14}")]
	public class AxChart3D : OlectraChartStandIn.ChartHost
	{
		/// <summary>
		/// The object every member forwards to; while it is null each of them throws
		/// InvalidActiveXStateException. It is set in the constructor, may be replaced in
		/// AttachInterfaces, and is the connection-point source in CreateSink.
		/// </summary>
		private OlectraChart3D._DChart3D ocx;

		/// <summary>
		/// Sink object handed to the connection point in CreateSink; it is built with a reference
		/// back to this wrapper.
		/// </summary>
		private AxChart3DEventMulticaster eventMulticaster;

		/// <summary>
		/// Result of connecting the sink in CreateSink; DetachSink calls Disconnect on it. If
		/// CreateSink never succeeded it stays null, and the resulting exception in DetachSink is
		/// caught there.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;

		/// <summary>
		/// Synchronized makes the add and remove accessors lock on this instance, so handlers
		/// subscribed from several threads are not lost. Several events carry an Event suffix
		/// because Control, which the host derives from, already has members named Click, KeyDown,
		/// KeyPress, KeyUp, MouseDown, MouseMove, MouseUp and Resize.
		/// </summary>
		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event EventHandler ClickEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event EventHandler DblClick;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_ErrorEventHandler Error;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_KeyDownEventHandler KeyDownEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_KeyPressEventHandler KeyPressEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_KeyUpEventHandler KeyUpEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_MouseDownEventHandler MouseDownEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_MouseMoveEventHandler MouseMoveEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_MouseUpEventHandler MouseUpEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event EventHandler ModifyEnd;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_ModifyStartEventHandler ModifyStart;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_View3DModifyEventHandler View3DModify;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_ViewportModifyEventHandler ViewportModify;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_ResizeEventHandler ResizeEvent;

		[method: MethodImpl(MethodImplOptions.Synchronized)]
		public event _DChart3DEvents_RepaintEventHandler Repaint;

		/// <summary>
		/// Hidden keeps the designer from writing this value into generated initialization code.
		/// The getter and the setter each check ocx on their own and report PropertyGet or
		/// PropertySet respectively.
		/// </summary>
		[DispId(1)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IsBatched
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.IsBatched;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IsBatched", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.IsBatched = value;
			}
		}

		[DispId(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IsDoubleBuffered
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IsDoubleBuffered", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.IsDoubleBuffered;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IsDoubleBuffered", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.IsDoubleBuffered = value;
			}
		}

		/// <summary>
		/// Read-only and kept out of the property grid by Browsable(false). Callers set members
		/// such as Text on the returned Title rather than assigning a new one.
		/// </summary>
		[Browsable(false), DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual OlectraChart3D.Title Header
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Header", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Header;
			}
		}

		[DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
		public virtual OlectraChart3D.Title Footer
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Footer", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Footer;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(5)]
		public virtual OlectraChart3D.Legend Legend
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Legend", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Legend;
			}
		}

		[Browsable(false), DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual OlectraChart3D.Border Border
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Border;
			}
		}

		[Browsable(false), DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual OlectraChart3D.Interior Interior
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Interior", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Interior;
			}
		}

		/// <summary>
		/// Axes are reached through this object as ChartArea.Axes.Item(index); each axis has a
		/// Title and Min and Max bounds.
		/// </summary>
		[DispId(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
		public virtual OlectraChart3D.ChartArea ChartArea
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ChartArea", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ChartArea;
			}
		}

		/// <summary>
		/// Surface data is reached as ChartGroups.Item(index).ElevationData, whose RowCount,
		/// ColumnCount and get_Value/set_Value size and address the grid by row and column.
		/// </summary>
		[DispId(9), Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual OlectraChart3D.ChartGroupCollection ChartGroups
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ChartGroups", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ChartGroups;
			}
		}

		[DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int ErrorOffset
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ErrorOffset", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ErrorOffset;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ErrorOffset", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ErrorOffset = value;
			}
		}

		[Browsable(false), DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual OlectraChart3D.ChartLabelCollection ChartLabels
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ChartLabels", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ChartLabels;
			}
		}

		/// <summary>
		/// The returned collection's Add takes a message, a modifier, a key code and an action as
		/// shorts; RemoveAll clears every mapping.
		/// </summary>
		[DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
		public virtual OlectraChart3D.ActionMapCollection ActionMaps
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ActionMaps", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ActionMaps;
			}
		}

		[DispId(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual OlectraChart3D.PreviewMethodConstants PreviewMethod
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("PreviewMethod", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PreviewMethod;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("PreviewMethod", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PreviewMethod = value;
			}
		}

		/// <summary>
		/// DispId -515 is the standard dispatch id for a control's window handle. The handle
		/// travels as a 32-bit int, as ComAliasName records.
		/// </summary>
		[Browsable(false), ComAliasName("System.Int32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-515)]
		public virtual int hWnd
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.hWnd;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.hWnd = value;
			}
		}

		[DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool AllowUserChanges
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("AllowUserChanges", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AllowUserChanges;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("AllowUserChanges", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AllowUserChanges = value;
			}
		}

		/// <summary>
		/// Read-only and typed only as object, so callers must cast it or bind to it late.
		/// </summary>
		[DispId(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object ChartDispatch
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ChartDispatch", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ChartDispatch;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(25)]
		public virtual string DataPath
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DataPath;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DataPath", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.DataPath = value;
			}
		}

		/// <summary>
		/// Declared virtual without override, so it hides Control.Refresh rather than overriding
		/// it. A call through a Control or AxHost reference runs the base Refresh, while a call
		/// through AxChart3D forwards to the chart.
		/// </summary>
		public virtual void Refresh()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Refresh", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.Refresh();
		}

		/// <summary>
		/// Returns the control's success flag for reading the chart from fileName. A false result
		/// raises nothing here, so callers must check the return value.
		/// </summary>
		public virtual bool Load(string fileName)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Load", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.Load(fileName);
		}

		public virtual bool Save(string fileName)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Save", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.Save(fileName);
		}

		public virtual void CallAction(OlectraChart3D.ActionConstants action, int xCoord, int yCoord)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CallAction", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.CallAction(action, xCoord, yCoord);
		}

		/// <summary>
		/// hdc is a device-context handle passed as a 32-bit int, and format is one of the
		/// FormatConstants values 1 to 4. The target rectangle is given by left, top, width and
		/// height.
		/// </summary>
		public virtual bool DrawToDC(int hdc, OlectraChart3D.FormatConstants format, OlectraChart3D.ScaleConstants scale, int left, int top, int width, int height)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("DrawToDC", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.DrawToDC(hdc, format, scale, left, top, width, height);
		}

		public virtual bool PrintChart(OlectraChart3D.FormatConstants format, OlectraChart3D.ScaleConstants scale, int left, int top, int width, int height)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PrintChart", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.PrintChart(format, scale, left, top, width, height);
		}

		public virtual bool CopyToClipboard(OlectraChart3D.FormatConstants format)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CopyToClipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.CopyToClipboard(format);
		}

		public virtual bool DrawToFile(string fileName, OlectraChart3D.FormatConstants format)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("DrawToFile", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.DrawToFile(fileName, format);
		}

		/// <summary>
		/// element is a ChartEditorElementConstants value cast to short by the caller. For example,
		/// (short)ChartEditorElementConstants.oc3dceeAxes passes 2. The result is the control's
		/// success flag.
		/// </summary>
		public virtual bool ShowChartEditorElement(short element, bool show)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ShowChartEditorElement", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ShowChartEditorElement(element, show);
		}

		public virtual bool IsChartEditorElementVisible(short element)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("IsChartEditorElementVisible", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.IsChartEditorElementVisible(element);
		}

		public virtual bool LoadURL(string urlName)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("LoadURL", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.LoadURL(urlName);
		}

		public virtual bool SaveImageAsJpeg(string fileName, int quality, bool grayScale, bool optimizeCompression, bool progressiveJpeg)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("SaveImageAsJpeg", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.SaveImageAsJpeg(fileName, quality, grayScale, optimizeCompression, progressiveJpeg);
		}

		public virtual bool SaveImageAsPng(string fileName, bool interlace)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("SaveImageAsPng", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.SaveImageAsPng(fileName, interlace);
		}

		public virtual void AboutBox()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.AboutBox();
		}

		/// <summary>
		/// Passes the class id without braces to the base, then registers AboutBox as the about-box
		/// handler. It then points ocx at a new OlectraChartStandIn.Chart3DStandIn given this
		/// wrapper, so ocx is non-null from construction on and the null checks do not fire before
		/// AttachInterfaces runs.
		/// </summary>
		public AxChart3D() : base("ca888f03-45f5-11cf-80b2-0020af19ee14")
		{
			base.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
			ocx = new OlectraChartStandIn.Chart3DStandIn(this);
		}

		/// <summary>
		/// Builds the sink with a back-reference to this wrapper and connects it to ocx for the
		/// _DChart3DEvents source interface. Any exception, such as one from a source without that
		/// connection point, is swallowed. In that case cookie is left unchanged and the sink is
		/// not connected.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxChart3DEventMulticaster(this);
				this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OlectraChart3D._DChart3DEvents));
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Disconnects the sink connected in CreateSink. A null cookie or a failed disconnect
		/// throws inside the try and is swallowed, so no exception leaves this method.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				this.cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Replaces ocx with the object base.GetOcx returns, cast to _DChart3D. If the call or the
		/// cast throws, the assignment never happens and ocx keeps the object set in the
		/// constructor. A null from GetOcx is assigned, after which every member throws
		/// InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				this.ocx = (OlectraChart3D._DChart3D)base.GetOcx();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Copies the delegate to a local before the null test, so a handler removed on another
		/// thread between the test and the call cannot turn the call into a null invocation. sender
		/// and e are passed on unchanged, and each RaiseOn method below follows this pattern for
		/// its own event.
		/// </summary>
		internal void RaiseOnClickEvent(object sender, EventArgs e)
		{
			EventHandler clickEvent = this.ClickEvent;
			if (clickEvent != null)
			{
				clickEvent(sender, e);
			}
		}

		internal void RaiseOnDblClick(object sender, EventArgs e)
		{
			EventHandler dblClick = this.DblClick;
			if (dblClick != null)
			{
				dblClick(sender, e);
			}
		}

		internal void RaiseOnError(object sender, _DChart3DEvents_ErrorEvent e)
		{
			_DChart3DEvents_ErrorEventHandler error = this.Error;
			if (error != null)
			{
				error(sender, e);
			}
		}

		internal void RaiseOnKeyDownEvent(object sender, _DChart3DEvents_KeyDownEvent e)
		{
			_DChart3DEvents_KeyDownEventHandler keyDownEvent = this.KeyDownEvent;
			if (keyDownEvent != null)
			{
				keyDownEvent(sender, e);
			}
		}

		internal void RaiseOnKeyPressEvent(object sender, _DChart3DEvents_KeyPressEvent e)
		{
			_DChart3DEvents_KeyPressEventHandler keyPressEvent = this.KeyPressEvent;
			if (keyPressEvent != null)
			{
				keyPressEvent(sender, e);
			}
		}

		internal void RaiseOnKeyUpEvent(object sender, _DChart3DEvents_KeyUpEvent e)
		{
			_DChart3DEvents_KeyUpEventHandler keyUpEvent = this.KeyUpEvent;
			if (keyUpEvent != null)
			{
				keyUpEvent(sender, e);
			}
		}

		internal void RaiseOnMouseDownEvent(object sender, _DChart3DEvents_MouseDownEvent e)
		{
			_DChart3DEvents_MouseDownEventHandler mouseDownEvent = this.MouseDownEvent;
			if (mouseDownEvent != null)
			{
				mouseDownEvent(sender, e);
			}
		}

		internal void RaiseOnMouseMoveEvent(object sender, _DChart3DEvents_MouseMoveEvent e)
		{
			_DChart3DEvents_MouseMoveEventHandler mouseMoveEvent = this.MouseMoveEvent;
			if (mouseMoveEvent != null)
			{
				mouseMoveEvent(sender, e);
			}
		}

		internal void RaiseOnMouseUpEvent(object sender, _DChart3DEvents_MouseUpEvent e)
		{
			_DChart3DEvents_MouseUpEventHandler mouseUpEvent = this.MouseUpEvent;
			if (mouseUpEvent != null)
			{
				mouseUpEvent(sender, e);
			}
		}

		internal void RaiseOnModifyEnd(object sender, EventArgs e)
		{
			EventHandler modifyEnd = this.ModifyEnd;
			if (modifyEnd != null)
			{
				modifyEnd(sender, e);
			}
		}

		internal void RaiseOnModifyStart(object sender, _DChart3DEvents_ModifyStartEvent e)
		{
			_DChart3DEvents_ModifyStartEventHandler modifyStart = this.ModifyStart;
			if (modifyStart != null)
			{
				modifyStart(sender, e);
			}
		}

		internal void RaiseOnView3DModify(object sender, _DChart3DEvents_View3DModifyEvent e)
		{
			_DChart3DEvents_View3DModifyEventHandler view3DModify = this.View3DModify;
			if (view3DModify != null)
			{
				view3DModify(sender, e);
			}
		}

		internal void RaiseOnViewportModify(object sender, _DChart3DEvents_ViewportModifyEvent e)
		{
			_DChart3DEvents_ViewportModifyEventHandler viewportModify = this.ViewportModify;
			if (viewportModify != null)
			{
				viewportModify(sender, e);
			}
		}

		internal void RaiseOnResizeEvent(object sender, _DChart3DEvents_ResizeEvent e)
		{
			_DChart3DEvents_ResizeEventHandler resizeEvent = this.ResizeEvent;
			if (resizeEvent != null)
			{
				resizeEvent(sender, e);
			}
		}

		/// <summary>
		/// Like the other forwarding methods, this does nothing when no handler is subscribed.
		/// </summary>
		internal void RaiseOnRepaint(object sender, _DChart3DEvents_RepaintEvent e)
		{
			_DChart3DEvents_RepaintEventHandler repaint = this.Repaint;
			if (repaint != null)
			{
				repaint(sender, e);
			}
		}
	}
}
