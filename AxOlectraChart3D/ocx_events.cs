/*
 * Each class below carries the arguments of one chart event as public fields, filled in once by
 * its constructor, with no other behaviour. Nothing here checks or clamps a value, so any range
 * comes from whoever builds the object. The fields are public and not readonly, so a handler that
 * receives an instance can overwrite them, including flags such as cancelDisplay and isOK.
 */
namespace AxOlectraChart3D
{
	/// <summary>
	/// Error details are kept exactly as passed; nothing checks whether description, source or
	/// helpFile is null.
	/// </summary>
	public class _DChart3DEvents_ErrorEvent
	{
		public short number;

		public string description;

		public int scode;

		public string source;

		public string helpFile;

		public int helpContext;

		/// <summary>
		/// Holds whatever the caller passed; the class itself never changes it.
		/// </summary>
		public bool cancelDisplay;

		public _DChart3DEvents_ErrorEvent(short number, string description, int scode, string source, string helpFile, int helpContext, bool cancelDisplay)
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
	/// Key down and key up store the same two fields under the same names.
	/// </summary>
	public class _DChart3DEvents_KeyDownEvent
	{
		public short keyCode;

		public short shift;

		public _DChart3DEvents_KeyDownEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}
	/// <summary>
	/// Holds a single short as given; no conversion to char happens here.
	/// </summary>
	public class _DChart3DEvents_KeyPressEvent
	{
		public short keyAscii;

		public _DChart3DEvents_KeyPressEvent(short keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}
	public class _DChart3DEvents_KeyUpEvent
	{
		public short keyCode;

		public short shift;

		public _DChart3DEvents_KeyUpEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}
	/// <summary>
	/// The three mouse classes have the same shape; x and y are stored without bounds checks and
	/// may be negative.
	/// </summary>
	public class _DChart3DEvents_MouseDownEvent
	{
		public short button;

		public short shift;

		public int x;

		public int y;

		public _DChart3DEvents_MouseDownEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
	public class _DChart3DEvents_MouseMoveEvent
	{
		public short button;

		public short shift;

		public int x;

		public int y;

		public _DChart3DEvents_MouseMoveEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
	public class _DChart3DEvents_MouseUpEvent
	{
		public short button;

		public short shift;

		public int x;

		public int y;

		public _DChart3DEvents_MouseUpEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
	/// <summary>
	/// isOK is a writable flag that starts as the value passed in.
	/// </summary>
	public class _DChart3DEvents_ModifyStartEvent
	{
		public bool isOK;

		public _DChart3DEvents_ModifyStartEvent(bool isOK)
		{
			this.isOK = isOK;
		}
	}
	/// <summary>
	/// Rotations are copied without normalisation, so a value of 370 stays 370 rather than becoming
	/// 10.
	/// </summary>
	public class _DChart3DEvents_View3DModifyEvent
	{
		public double xRotation;

		public double yRotation;

		public double zRotation;

		public bool isOK;

		public _DChart3DEvents_View3DModifyEvent(double xRotation, double yRotation, double zRotation, bool isOK)
		{
			this.xRotation = xRotation;
			this.yRotation = yRotation;
			this.zRotation = zRotation;
			this.isOK = isOK;
		}
	}
	/// <summary>
	/// Scale and shifts are copied unchanged; a scaleFactor of zero or below is accepted.
	/// </summary>
	public class _DChart3DEvents_ViewportModifyEvent
	{
		public double scaleFactor;

		public double horizontalShift;

		public double verticalShift;

		public bool isOK;

		public _DChart3DEvents_ViewportModifyEvent(double scaleFactor, double horizontalShift, double verticalShift, bool isOK)
		{
			this.scaleFactor = scaleFactor;
			this.horizontalShift = horizontalShift;
			this.verticalShift = verticalShift;
			this.isOK = isOK;
		}
	}
	/// <summary>
	/// Width and height are not checked, so zero or negative sizes pass through.
	/// </summary>
	public class _DChart3DEvents_ResizeEvent
	{
		public int width;

		public int height;

		public _DChart3DEvents_ResizeEvent(int width, int height)
		{
			this.width = width;
			this.height = height;
		}
	}
	public class _DChart3DEvents_RepaintEvent
	{
		/// <summary>
		/// hdc is held as an int next to the rectangle given by left, top, width and height.
		/// </summary>
		public int hdc;

		public int left;

		public int top;

		public int width;

		public int height;

		public _DChart3DEvents_RepaintEvent(int hdc, int left, int top, int width, int height)
		{
			this.hdc = hdc;
			this.left = left;
			this.top = top;
			this.width = width;
			this.height = height;
		}
	}
}
