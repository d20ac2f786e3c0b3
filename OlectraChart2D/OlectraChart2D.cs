/*
 * Declares managed wrappers for a COM charting control, its helper objects, and the integer
 * constant sets that their members take or return. Each class is marked ComImport with
 * ClassInterface None and a Guid, so the runtime creates the COM object for that class. Every
 * extern member is supplied by runtime interop rather than by a managed body. The DispId values
 * tie each method to its dispatch slot on the COM side. The Chart2DClass control is the root: its
 * ChartGroups collection yields ChartGroup objects whose Data property holds the per-series
 * values, and its ActionMaps collection holds entries keyed by message, modifier and key code.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{	
	/// <summary>
	/// COM collection of action map entries. Add, Remove and get__Item all take the same Message,
	/// Modifier and KeyCode triple, so an entry added with one triple must be looked up or removed
	/// with exactly the same three values.
	/// </summary>
	[ComImport, Guid("F4CC7DE3-9AE0-11CF-B9E2-00A024169263"), ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ActionMapCollectionClass : IActionMapCollection, ActionMapCollection
	{
		// Methods:
		[DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ActionMap Add(short Message, short Modifier, short KeyCode, ActionConstants Action);
		/// <summary>
		/// Dispatch slot 4 takes the same three key values as Add but no ActionConstants, because
		/// the triple alone identifies the entry to drop.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
		public virtual extern void Remove(short Message, short Modifier, short KeyCode);
		/// <summary>
		/// DispId 0 is the standard default-member slot, so late-bound callers can index the
		/// collection directly with the three key values. FHidden keeps this accessor out of type
		/// library browsers.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), SpecialName, DispId(0)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ActionMap get__Item(short Message, short Modifier, short KeyCode);
		[DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void RemoveAll();
		/// <summary>
		/// Reset uses dispatch slot 7 and RemoveAll uses slot 6, so the two calls reach different
		/// COM methods even though neither takes arguments.
		/// </summary>
		[DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void Reset();

	}

	/// <summary>
	/// Values start at 1, so default(AdjustConstants), which is 0, matches no named member. Set it
	/// explicitly before passing it to the control.
	/// </summary>
	public enum AdjustConstants : int
	{
		oc2dAdjustLeft = 1,
		oc2dAdjustRight = 2,
		oc2dAdjustCenter = 3
	}

	/// <summary>
	/// Values combine as bit flags. East is 1 and West is 2 in the low bits, North is 16 and South
	/// is 32 higher up. Each diagonal is the OR of its two parts: for example, NorthEast 17 = 16 |
	/// 1 and SouthWest 34 = 32 | 2. Center sets no bits, and Auto uses the separate bit 256.
	/// </summary>
	public enum AnchorConstants : int
	{
		oc2dAnchorNorth = 16,
		oc2dAnchorSouth = 32,
		oc2dAnchorEast = 1,
		oc2dAnchorWest = 2,
		oc2dAnchorNorthEast = 17,
		oc2dAnchorNorthWest = 18,
		oc2dAnchorSouthEast = 33,
		oc2dAnchorSouthWest = 34,
		oc2dAnchorCenter = 0,
		oc2dAnchorAuto = 256
	}

	/// <summary>
	/// Numbering starts at 1, so a zero-initialised field holds no valid unit.
	/// </summary>
	public enum AngleUnitConstants : int
	{
		oc2dAngleUnitDegrees = 1,
		oc2dAngleUnitRadians = 2,
		oc2dAngleUnitGrads = 3
	}

	/// <summary>
	/// Values run from 0, so an unset field of this type is oc2dAnnotateValues.
	/// </summary>
	public enum AnnotationMethodConstants : int
	{
		oc2dAnnotateValues = 0,
		oc2dAnnotatePointLabels = 1,
		oc2dAnnotateValueLabels = 2,
		oc2dAnnotateTimeLabels = 3
	}

	/// <summary>
	/// oc2dAnnotateAuto is 0, which makes it the value an uninitialised field of this type carries.
	/// </summary>
	public enum AnnotationPlacementConstants : int
	{
		oc2dAnnotateAuto = 0,
		oc2dAnnotateOrigin = 1,
		oc2dAnnotateMinimum = 2,
		oc2dAnnotateMaximum = 3
	}

	/// <summary>
	/// These members have no explicit values, so they take 0 to 3 in declaration order. Reordering
	/// them would change the numbers sent to the control.
	/// </summary>
	public enum AttachMethodConstants : int
	{
		oc2dAttachCoord,
		oc2dAttachDataCoord,
		oc2dAttachDataIndex,
		oc2dAttachDataIndexDataY
	}

	/// <summary>
	/// COM collection of axes. The Index passed to get__Item is marshalled as a VARIANT
	/// (UnmanagedType.Struct), so any boxed value that the COM side accepts as a key can be passed.
	/// </summary>
	[ComImport, ClassInterface(ClassInterfaceType.None), Guid("FC2C9F2B-26A2-11CF-A641-E996DF2C9318"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class AxisCollectionClass : IAxisCollection, AxisCollection
	{
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0), SpecialName]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Axis get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
		public virtual extern Axis Item(object Index);

	}

	/// <summary>
	/// Implicit numbering gives X = 0, Y = 1 and Y2 = 2. Keep the declaration order, because the
	/// control receives these raw integers.
	/// </summary>
	public enum AxisIDConstants : int
	{
		oc2dAxisX,
		oc2dAxisY,
		oc2dAxisY2
	}

	/// <summary>
	/// Implicit values run from oc2dBorderNone = 0 to oc2dBorderBevel = 9 in declaration order, and
	/// None is the zero default.
	/// </summary>
	public enum BorderTypeConstants : int
	{
		oc2dBorderNone,
		oc2dBorder3DOut,
		oc2dBorder3DIn,
		oc2dBorderShadow,
		oc2dBorderPlain,
		oc2dBorderEtchedIn,
		oc2dBorderEtchedOut,
		oc2dBorderFrameIn,
		oc2dBorderFrameOut,
		oc2dBorderBevel
	}

	/// <summary>
	/// The numbering has gaps: 5, 6, 10 and 11 are not declared. Pass only the listed values, and
	/// never renumber them to close the gaps.
	/// </summary>
	public enum CategoryConstants : int
	{
		oc2dCategoryStandard = 1,
		oc2dCategoryNumber = 2,
		oc2dCategoryCurrency = 3,
		oc2dCategoryAccounting = 4,
		oc2dCategoryPercentage = 7,
		oc2dCategoryFraction = 8,
		oc2dCategoryScientific = 9,
		oc2dCategoryCustom = 12
	}

	/// <summary>
	/// The licensed, creatable chart control. ComSourceInterfaces names its event interface in the
	/// attribute's null-separated, double-null-terminated list form. Implementing
	/// _DChart2DEvents_Event lets managed handlers subscribe to those COM events. FLicensed means
	/// that creating an instance goes through COM licensing.
	/// </summary>
	[ComImport, ComSourceInterfaces("OlectraChart2D._DChart2DEvents\0\0"), Guid("92D71E93-25A8-11CF-A640-9986B64D9618"), ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	public class Chart2DClass : _DChart2D, Chart2D, _DChart2DEvents_Event
	{
		// Methods:
		[DispId(-550), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void Refresh();
		/// <summary>
		/// Load and Save both pass the file path as a BSTR and report their outcome as the bool
		/// return.
		/// </summary>
		[DispId(14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
		[DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
		[DispId(16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void CallAction(ActionConstants Action, int XCoord, int YCoord);
		/// <summary>
		/// Draws the chart into the device context given by Hdc. Format and Scale select the
		/// output, and Left, Top, Width and Height give the target rectangle. PrintChart below
		/// takes the same layout parameters but has no Hdc.
		/// </summary>
		[DispId(17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
		[DispId(18), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
		[DispId(19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CopyToClipboard(FormatConstants Format);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(20)]
		public virtual extern bool DrawToFile([MarshalAs(UnmanagedType.BStr)] string FileName, FormatConstants Format);
		/// <summary>
		/// Element is a short, while ChartEditorElementConstants is an int enum, so callers cast.
		/// For example, (short)ChartEditorElementConstants.oc2dceeAxes passes 2. The largest
		/// declared value, 445, fits in a short.
		/// </summary>
		[DispId(22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool ShowChartEditorElement(short Element, bool Show);
		/// <summary>
		/// Takes the same short Element code as ShowChartEditorElement, so the same cast from
		/// ChartEditorElementConstants applies.
		/// </summary>
		[DispId(23), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool IsChartEditorElementVisible(short Element);
		[DispId(26), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
		/// <summary>
		/// Quality, GrayScale, OptimizeCompression and ProgressiveJpeg are handed straight to the
		/// COM method. The managed side does no range checking on Quality.
		/// </summary>
		[DispId(27), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool SaveImageAsJpeg([MarshalAs(UnmanagedType.BStr)] string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg);
		[DispId(28), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool SaveImageAsPng([MarshalAs(UnmanagedType.BStr)] string FileName, bool Interlace);
		/// <summary>
		/// DispId -552 is the standard dispatch id for an About box, just as Refresh above uses the
		/// standard -550.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-552)]
		public virtual extern void AboutBox();
		// Properties:
		public virtual extern Title Header { get; }
		public virtual extern Title Footer { get; }
		public virtual extern Legend Legend { get; }
		public virtual extern Border Border { get; }
		public virtual extern Interior Interior { get; }
		public virtual extern bool IsBatched { get; set; }
		public virtual extern bool IsDoubleBuffered { get; set; }
		public virtual extern ChartArea ChartArea { get; }
		/// <summary>
		/// The entry point to the data. Each ChartGroup in this collection exposes a Data object
		/// that holds its series values.
		/// </summary>
		public virtual extern ChartGroupCollection ChartGroups { get; }
		public virtual extern ChartLabelCollection ChartLabels { get; }
		public virtual extern int ErrorOffset { get; set; }
		/// <summary>
		/// Gives access to the collection of key bindings whose entries are keyed by message,
		/// modifier and key code.
		/// </summary>
		public virtual extern ActionMapCollection ActionMaps { get; }
		public virtual extern int hWnd { get; set; }
		public virtual extern bool AllowUserChanges { get; set; }
		public virtual extern IDataCursor DataSource { get; set; }
		public virtual extern object ChartDispatch { get; }
		public virtual extern string DataPath { get; set; }

	}

	/// <summary>
	/// Series data store addressed by (Series, Point) pairs. Indexed properties appear as get_/set_
	/// method pairs that share one DispId: FirstPoint 17, LastPoint 18, x 19, y 20, SeriesDisplay
	/// 21. Each setter adds the new value as its last parameter.
	/// </summary>
	[ComImport, ClassInterface(ClassInterfaceType.None), Guid("D86FB461-2743-11CF-A641-E996DF2C9318"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class Chart2DDataClass : IChart2DData, Chart2DData
	{
		// Methods:
		[DispId(0), SpecialName, TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern double get__Y(int Series, int Point);
		/// <summary>
		/// The setter shares DispId 0 with get__Y above, which makes _Y the default member. It is a
		/// separate dispatch slot from y at DispId 20.
		/// </summary>
		[DispId(0), SpecialName, TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set__Y(int Series, int Point, double p2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
		public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);
		[DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool ShiftPoints(int Series, int NumPoints, int Dest, int Src);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
		public virtual extern bool Sort();
		[DispId(13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
		/// <summary>
		/// FirstPoint and LastPoint are read and written per series through DispIds 17 and 18, so
		/// each series keeps its own pair of values.
		/// </summary>
		[DispId(17), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int get_FirstPoint(int Series);
		[DispId(17), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_FirstPoint(int Series, int p1);
		[DispId(18), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int get_LastPoint(int Series);
		[DispId(18), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_LastPoint(int Series, int p1);
		/// <summary>
		/// The x getter and setter both use DispId 19. The value being assigned travels as the
		/// trailing p2 parameter after Series and Point.
		/// </summary>
		[DispId(19), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern double get_x(int Series, int Point);
		[DispId(19), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_x(int Series, int Point, double p2);
		[DispId(20), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern double get_y(int Series, int Point);
		[DispId(20), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_y(int Series, int Point, double p2);
		/// <summary>
		/// The four flags are written back through ref parameters, so callers must pass initialised
		/// bool variables. CheckNewPointsObject, at DispId 29, takes the same Series and NewPoints
		/// but returns a result object instead of using ref parameters.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
		public virtual extern bool CheckNewPoints(int Series, int NewPoints, ref bool IsOutsideXMin, ref bool IsOutsideXMax, ref bool IsOutsideYMin, ref bool IsOutsideYMax);
		/// <summary>
		/// Takes the same Series and NewPoints pair as CheckNewPoints, so one count can be checked
		/// first and then drawn.
		/// </summary>
		[DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool DrawNewPoints(int Series, int NewPoints);
		/// <summary>
		/// SeriesDisplay is read and written per series as a short through DispId 21, unlike the
		/// int and double values around it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(21), SpecialName]
		public virtual extern short get_SeriesDisplay(int Series);
		[DispId(21), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_SeriesDisplay(int Series, short p1);
		/// <summary>
		/// vArray is marshalled as a VARIANT, so a managed array crosses as a SAFEARRAY inside that
		/// VARIANT. The Y-vector and whole-Y-array variants below use the same marshalling.
		/// </summary>
		[DispId(22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CopyXVectorIn(int Series, [MarshalAs(UnmanagedType.Struct)] object vArray);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(23)]
		public virtual extern bool CopyYVectorIn(int Series, [MarshalAs(UnmanagedType.Struct)] object vArray);
		/// <summary>
		/// Unlike the vector copies, this call takes no Series argument, so one call covers the
		/// whole Y array.
		/// </summary>
		[DispId(24), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CopyYArrayIn([MarshalAs(UnmanagedType.Struct)] object vArray);
		/// <summary>
		/// The Out copies take vArray with the same VARIANT marshalling and by value, just as the
		/// In copies do.
		/// </summary>
		[DispId(25), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CopyXVectorOut(int Series, [MarshalAs(UnmanagedType.Struct)] object vArray);
		[DispId(26), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CopyYVectorOut(int Series, [MarshalAs(UnmanagedType.Struct)] object vArray);
		[DispId(27), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool CopyYArrayOut([MarshalAs(UnmanagedType.Struct)] object vArray);
		[DispId(28), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern int UpdateDataValue(double OldValue, double NewValue);
		[DispId(29), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DCheckNewPointsResult CheckNewPointsObject(int Series, int NewPoints);
		[DispId(30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
		/// <summary>
		/// NumPoints is read and written per series, like FirstPoint and LastPoint.
		/// </summary>
		public virtual extern int get_NumPoints(int Series);
		public virtual extern void set_NumPoints(int Series, int p1);

	}

	/// <summary>
	/// The values fall into blocks. Top-level editor elements use 1 to 14. Each element's sub-pages
	/// then start at 20 × (element + 1) + 1: for example, Axes 2 owns 61–68, and Legend 11 owns
	/// 241–246. Entries passed to ShowChartEditorElement must be cast to short.
	/// </summary>
	public enum ChartEditorElementConstants : int
	{
		oc2dceeControl = 1,
		oc2dceeAxes = 2,
		oc2dceeChartGroups = 3,
		oc2dceeChartStyles = 4,
		oc2dceeTitles = 5,
		oc2dceeView3D = 9,
		oc2dceeMarkers = 10,
		oc2dceeLegend = 11,
		oc2dceeChartArea = 12,
		oc2dceePlotArea = 13,
		oc2dceeChartLabels = 14,
		oc2dceeControlGeneral = 41,
		oc2dceeControlBorder = 42,
		oc2dceeControlInterior = 43,
		oc2dceeControlImage = 44,
		oc2dceeControlAbout = 45,
		oc2dceeAxesGeneral = 61,
		oc2dceeAxesAnnotation = 62,
		oc2dceeAxesScale = 63,
		oc2dceeAxesTitle = 64,
		oc2dceeAxesGrid = 65,
		oc2dceeAxesGridStyle = 66,
		oc2dceeAxesFont = 67,
		oc2dceeAxesPolarRadar = 68,
		oc2dceeChartGroupsGeneral = 81,
		oc2dceeChartGroupsData = 82,
		oc2dceeChartGroupsLabels = 83,
		oc2dceeChartGroupsBinding = 84,
		oc2dceeChartGroupsBar = 85,
		oc2dceeChartGroupsCandle = 86,
		oc2dceeChartGroupsHiLoOpenClose = 87,
		oc2dceeChartGroupsPie = 88,
		oc2dceeChartGroupsOtherSlice = 89,
		oc2dceeChartGroupsPolar = 90,
		oc2dceeChartGroupsInternet = 91,
		oc2dceeChartStylesFillStyle = 101,
		oc2dceeChartStylesLineStyle = 102,
		oc2dceeChartStylesSymbolStyle = 103,
		oc2dceeTitlesGeneral = 121,
		oc2dceeTitlesLabel = 122,
		oc2dceeTitlesLocation = 123,
		oc2dceeTitlesBorder = 124,
		oc2dceeTitlesInterior = 125,
		oc2dceeTitlesFont = 126,
		oc2dceeTitlesImage = 127,
		oc2dceeView3DGeneral = 201,
		oc2dceeMarkersGeneral = 221,
		oc2dceeMarkersAttach = 222,
		oc2dceeMarkersLineStyle = 223,
		oc2dceeLegendGeneral = 241,
		oc2dceeLegendLocation = 242,
		oc2dceeLegendBorder = 243,
		oc2dceeLegendInterior = 244,
		oc2dceeLegendFont = 245,
		oc2dceeLegendImage = 246,
		oc2dceeChartAreaGeneral = 261,
		oc2dceeChartAreaLocation = 262,
		oc2dceeChartAreaBorder = 263,
		oc2dceeChartAreaInterior = 264,
		oc2dceeChartAreaImage = 265,
		oc2dceePlotAreaGeneral = 281,
		oc2dceePlotAreaInterior = 282,
		oc2dceePlotAreaImage = 283,
		oc2dceeChartLabelsGeneral = 301,
		oc2dceeChartLabelsLabel = 302,
		oc2dceeChartLabelsBorder = 303,
		oc2dceeChartLabelsInterior = 304,
		oc2dceeChartLabelsFont = 305,
		oc2dceeChartLabelsLocation = 306,
		oc2dceeChartLabelsImage = 307,
		/// <summary>
		/// Further sub-entries sit in higher blocks, 361 to 445, named after the page they extend,
		/// such as ControlGeneral or ChartGroupsData.
		/// </summary>
		oc2dceeControlGeneralLoad = 361,
		oc2dceeControlGeneralSave = 362,
		oc2dceeChartStylesAdd = 401,
		oc2dceeChartStylesRemove = 402,
		oc2dceeChartGroupsDataLoad = 441,
		oc2dceeChartGroupsDataSave = 442,
		oc2dceeChartGroupsDataSort = 443,
		oc2dceeChartGroupsDataEdit = 444,
		oc2dceeChartGroupsDataSeries = 445
	}
	
	/// <summary>
	/// One chart group. It converts between pixel coordinates and data values, and exposes its
	/// series data through Data. Each ref-parameter conversion has a matching ...Object method,
	/// DispIds 17 to 20, that returns a result interface instead of writing through ref.
	/// </summary>
	[ComImport, DefaultMember("_ChartType"), Guid("D86FB463-2743-11CF-A641-E996DF2C9318"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ChartGroupClass : IChartGroup, ChartGroup
	{    
		// Methods:
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
		public virtual extern RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y);
		[DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void DataCoordToCoord(double x, double y, ref int XPixel, ref int YPixel);
		/// <summary>
		/// Writes the Series, Point and Distance found for the pixel through ref, using Focus to
		/// select the search. The Object variant below takes Focus as a short, so it needs a cast
		/// from FocusConstants.
		/// </summary>
		[DispId(11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern RegionConstants CoordToDataIndex(int XPixel, int YPixel, FocusConstants Focus, ref int Series, ref int Point, ref int Distance);
		/// <summary>
		/// The reverse of CoordToDataIndex: it writes the pixel position of a given series and
		/// point through the XPixel and YPixel refs.
		/// </summary>
		[DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void DataIndexToCoord(int Series, int Point, ref int XPixel, ref int YPixel);
		[DispId(17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);
		[DispId(18), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DCoordResult DataCoordToCoordObject(double x, double y);
		/// <summary>
		/// Focus is a short here, unlike the FocusConstants parameter of CoordToDataIndex, so
		/// callers cast the enum value.
		/// </summary>
		[DispId(19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel, short Focus);
		[DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Chart2DCoordResult DataIndexToCoordObject(int Series, int Point);
		/// <summary>
		/// Returns the data store for this group, which holds the per-series values read and
		/// written by (Series, Point).
		/// </summary>
		public virtual extern Chart2DData Data { get; }

	}

	/// <summary>
	/// COM collection of chart groups. Like the axis collection, its default get__Item at DispId 0
	/// takes Index marshalled as a VARIANT.
	/// </summary>
	[ComImport, Guid("D86FB465-2743-11CF-A641-E996DF2C9318"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ChartGroupCollectionClass : IChartGroupCollection, ChartGroupCollection
	{
		// Methods:
		[DispId(0), TypeLibFunc(TypeLibFuncFlags.FHidden), SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ChartGroup get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
		public virtual extern ChartGroup Item(object Index);

	}

}
