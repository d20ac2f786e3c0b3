/*
 * Implements the _DChart2DEvents interface and forwards each chart event to the AxChart2D wrapper
 * passed to the constructor. Each method packs its arguments into an event object and calls the
 * parent's matching Raise method. For methods with ref parameters, it then copies the event
 * object's fields back into those parameters, so a handler's changes to key codes, plot bounds,
 * view angles, axis limits or the isOK flag reach the caller. The delegates give handler
 * signatures for the event objects, and the zoom event class is a plain holder of mutable fields.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using OlectraChart2D;
namespace AxOlectraChart2D{
// Create Handlers
public delegate void _DChart2DEvents_ErrorEventHandler(object sender, _DChart2DEvents_ErrorEvent e);
public delegate void _DChart2DEvents_KeyDownEventHandler(object sender, _DChart2DEvents_KeyDownEvent e);
public delegate void _DChart2DEvents_KeyPressEventHandler(object sender, _DChart2DEvents_KeyPressEvent e);
public delegate void _DChart2DEvents_KeyUpEventHandler(object sender, _DChart2DEvents_KeyUpEvent e);
public delegate void _DChart2DEvents_ModifyStartEventHandler(object sender, _DChart2DEvents_ModifyStartEvent e);
public delegate void _DChart2DEvents_MouseDownEventHandler(object sender, _DChart2DEvents_MouseDownEvent e);
public delegate void _DChart2DEvents_MouseMoveEventHandler(object sender, _DChart2DEvents_MouseMoveEvent e);
public delegate void _DChart2DEvents_MouseUpEventHandler(object sender, _DChart2DEvents_MouseUpEvent e);
public delegate void _DChart2DEvents_PlotAreaModifyEventHandler(object sender, _DChart2DEvents_PlotAreaModifyEvent e);
public delegate void _DChart2DEvents_ResizeEventHandler(object sender, _DChart2DEvents_ResizeEvent e);
public delegate void _DChart2DEvents_View3DModifyEventHandler(object sender, _DChart2DEvents_View3DModifyEvent e);
public delegate void _DChart2DEvents_RepaintEventHandler(object sender, _DChart2DEvents_RepaintEvent e);
public delegate void _DChart2DEvents_ZoomAxisModifyEventHandler(object sender, _DChart2DEvents_ZoomAxisModifyEvent e);



/// <summary>
/// Its fields are public and writable so a ZoomAxisModify handler can overwrite them.
/// ZoomAxisModify reads all seven back after the parent raises the event.
/// </summary>
public class _DChart2DEvents_ZoomAxisModifyEvent {

		public double xAxisMin;

		public double xAxisMax;

		public double yAxisMin;

		public double yAxisMax;

		public double y2AxisMin;

		public double y2AxisMax;

		/// <summary>
		/// Sent back to the caller with the six limits, so a handler's change to it is returned by
		/// ZoomAxisModify.
		/// </summary>
		public bool isOK;


		public _DChart2DEvents_ZoomAxisModifyEvent(double xAxisMin,double xAxisMax,double yAxisMin,double yAxisMax,double y2AxisMin,double y2AxisMax,bool isOK)
		{

			this.xAxisMin = xAxisMin;

			this.xAxisMax = xAxisMax;

			this.yAxisMin = yAxisMin;

			this.yAxisMax = yAxisMax;

			this.y2AxisMin = y2AxisMin;

			this.y2AxisMax = y2AxisMax;

			this.isOK = isOK;

		}


}

/// <summary>
/// ClassInterfaceType.None generates no class interface for COM, so COM clients see only the
/// implemented _DChart2DEvents interface.
/// </summary>
[ClassInterface(ClassInterfaceType.None)]
public class AxChart2DEventMulticaster:_DChart2DEvents{

	
      		/// <summary>
      		/// Every event method dereferences this, so it must refer to a live wrapper for as long
      		/// as events can arrive.
      		/// </summary>
      		private AxChart2D parent;
            public AxChart2DEventMulticaster(AxChart2D parent){
                             this.parent = parent;
            }

      /// <summary>
      /// Click, DblClick and ModifyEnd carry no data, so each passes a fresh empty EventArgs and
      /// returns nothing to the caller.
      /// </summary>
      public virtual void  Click() {

             EventArgs e= new EventArgs();
              parent.RaiseOnClickEvent(parent,e);

      }

      public virtual void  DblClick() {

             EventArgs e= new EventArgs();
              parent.RaiseOnDblClick(parent,e);

      }

      /// <summary>
      /// Only description and cancelDisplay are copied back after raising. The other values are
      /// inputs only, so handler changes to them are dropped.
      /// </summary>
      public virtual void  Error(Int16 number,ref string description,int scode,string source,string helpFile,int helpContext,ref bool cancelDisplay) {

			_DChart2DEvents_ErrorEvent e = new _DChart2DEvents_ErrorEvent(number,description,scode,source,helpFile,helpContext,cancelDisplay);

				parent.RaiseOnError(parent,e);
				description = e.description;
				cancelDisplay = e.cancelDisplay;
      }

      /// <summary>
      /// Only keyCode is copied back, while shift is input only. For example, if a handler sets
      /// keyCode to 0, the caller receives 0.
      /// </summary>
      public virtual void  KeyDown(ref Int16 keyCode,Int16 shift) {

			_DChart2DEvents_KeyDownEvent e = new _DChart2DEvents_KeyDownEvent(keyCode,shift);

				parent.RaiseOnKeyDownEvent(parent,e);
				keyCode = e.keyCode;
      }

      public virtual void  KeyPress(ref Int16 keyAscii) {

			_DChart2DEvents_KeyPressEvent e = new _DChart2DEvents_KeyPressEvent(keyAscii);

				parent.RaiseOnKeyPressEvent(parent,e);
				keyAscii = e.keyAscii;
      }

      public virtual void  KeyUp(ref Int16 keyCode,Int16 shift) {

			_DChart2DEvents_KeyUpEvent e = new _DChart2DEvents_KeyUpEvent(keyCode,shift);

				parent.RaiseOnKeyUpEvent(parent,e);
				keyCode = e.keyCode;
      }

      /// <summary>
      /// The mouse methods have no ref parameters, so a handler's changes to button, shift, x or y
      /// never reach the caller.
      /// </summary>
      public virtual void  MouseDown(Int16 button,Int16 shift,int x,int y) {

			_DChart2DEvents_MouseDownEvent e = new _DChart2DEvents_MouseDownEvent(button,shift,x,y);

				parent.RaiseOnMouseDownEvent(parent,e);
      }

      public virtual void  MouseMove(Int16 button,Int16 shift,int x,int y) {

			_DChart2DEvents_MouseMoveEvent e = new _DChart2DEvents_MouseMoveEvent(button,shift,x,y);

				parent.RaiseOnMouseMoveEvent(parent,e);
      }

      public virtual void  MouseUp(Int16 button,Int16 shift,int x,int y) {

			_DChart2DEvents_MouseUpEvent e = new _DChart2DEvents_MouseUpEvent(button,shift,x,y);

				parent.RaiseOnMouseUpEvent(parent,e);
      }

      public virtual void  ModifyEnd() {

             EventArgs e= new EventArgs();
              parent.RaiseOnModifyEnd(parent,e);

      }

      /// <summary>
      /// The isOK value round-trips through the event object, so a handler that sets it to false
      /// returns false to the caller.
      /// </summary>
      public virtual void  ModifyStart(ref bool isOK) {

			_DChart2DEvents_ModifyStartEvent e = new _DChart2DEvents_ModifyStartEvent(isOK);

				parent.RaiseOnModifyStart(parent,e);
				isOK = e.isOK;
      }

      /// <summary>
      /// isReset is input only, while left, right, top, bottom and isOK are copied back. If a
      /// handler changes left from 10 to 20, the caller sees 20.
      /// </summary>
      public virtual void  PlotAreaModify(bool isReset,ref int left,ref int right,ref int top,ref int bottom,ref bool isOK) {

			_DChart2DEvents_PlotAreaModifyEvent e = new _DChart2DEvents_PlotAreaModifyEvent(isReset,left,right,top,bottom,isOK);

				parent.RaiseOnPlotAreaModify(parent,e);
				left = e.left;
				right = e.right;
				top = e.top;
				bottom = e.bottom;
				isOK = e.isOK;
      }

      /// <summary>
      /// Rotation, elevation and isOK are all returned as the handler leaves them.
      /// </summary>
      public virtual void  View3DModify(ref int rotation,ref int elevation,ref bool isOK) {

			_DChart2DEvents_View3DModifyEvent e = new _DChart2DEvents_View3DModifyEvent(rotation,elevation,isOK);

				parent.RaiseOnView3DModify(parent,e);
				rotation = e.rotation;
				elevation = e.elevation;
				isOK = e.isOK;
      }

      /// <summary>
      /// Resize and Repaint report values without copying anything back, so handler edits have no
      /// effect on the caller.
      /// </summary>
      public virtual void  Resize(int width,int height) {

			_DChart2DEvents_ResizeEvent e = new _DChart2DEvents_ResizeEvent(width,height);

				parent.RaiseOnResizeEvent(parent,e);
      }

      public virtual void  Repaint(int hdc,int left,int top,int width,int height) {

			_DChart2DEvents_RepaintEvent e = new _DChart2DEvents_RepaintEvent(hdc,left,top,width,height);

				parent.RaiseOnRepaint(parent,e);
      }

      /// <summary>
      /// All seven ref values are copied back after raising, so a handler that narrows xAxisMin and
      /// xAxisMax from 0 and 100 to 10 and 50 returns 10 and 50.
      /// </summary>
      public virtual void  ZoomAxisModify(ref double xAxisMin,ref double xAxisMax,ref double yAxisMin,ref double yAxisMax,ref double y2AxisMin,ref double y2AxisMax,ref bool isOK) {

			_DChart2DEvents_ZoomAxisModifyEvent e = new _DChart2DEvents_ZoomAxisModifyEvent(xAxisMin,xAxisMax,yAxisMin,yAxisMax,y2AxisMin,y2AxisMax,isOK);

				parent.RaiseOnZoomAxisModify(parent,e);
				xAxisMin = e.xAxisMin;
				xAxisMax = e.xAxisMax;
				yAxisMin = e.yAxisMin;
				yAxisMax = e.yAxisMax;
				y2AxisMin = e.y2AxisMin;
				y2AxisMax = e.y2AxisMax;
				isOK = e.isOK;
      }




};
}
