/*
 * Declares the COM interop types for the 3D chart control and the objects it hands out. ComImport
 * classes are each bound by Guid to a COM class and implement both a dispatch interface and the
 * matching plain interface. Alongside them sit the IDispatch interfaces themselves and the enums
 * their members take. Calls through an InterfaceIsIDispatch interface go by DispId, so each DispId
 * must equal the control's own id for that member. Chart3DClass is the hosted control; the others
 * are reached from it, for example ChartGroups, then a ChartGroup, then its ElevationData.
 */
namespace OlectraChart3D
{
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Guid identifies the COM class, and ClassInterface None means no class interface is
    /// generated. The object is therefore used only through IAxisCollection and AxisCollection.
    /// </summary>
    [ComImport()]
    [Guid("10E35F22-4F81-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class AxisCollectionClass : IAxisCollection, AxisCollection
    {
        /// <summary>
        /// DispId 0 is the standard default-member id, so this is the hidden indexer. Index is
        /// marshaled as a VARIANT, so any boxed value, an int or a string for example, is passed
        /// inside one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(0)]
        [System.Runtime.CompilerServices.SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Axis get__Item([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Implements AxisCollection.Item for callers of the plain interface; unlike get__Item it
        /// carries no DispId or marshaling attributes.
        /// </summary>
        public virtual extern Axis Item(object Index);
    }
    
    /// <summary>
    /// AxisIDConstants
    /// </summary>
    public enum AxisIDConstants
    {
        /// <summary>
        /// Numbers the three axes from 0: X is 0, Y is 1 and Z is 2.
        /// </summary>
        oc3dAxisX = 0,
        oc3dAxisY = 1,
        oc3dAxisZ = 2,
    }
    
    /// <summary>
    /// BarFormatConstants
    /// </summary>
    public enum BarFormatConstants
    {
        /// <summary>
        /// Bar formats: fixed is 0 and histogram is 1.
        /// </summary>
        oc3dBarFixed = 0,
        oc3dBarHistogram = 1,
    }
    
    /// <summary>
    /// BorderTypeConstants
    /// </summary>
    public enum BorderTypeConstants
    {
        /// <summary>
        /// Border styles run from 0 to 9, with 0 meaning no border.
        /// </summary>
        oc3dBorderNone = 0,
        oc3dBorder3DOut = 1,
        oc3dBorder3DIn = 2,
        oc3dBorderShadow = 3,
        oc3dBorderPlain = 4,
        oc3dBorderEtchedIn = 5,
        oc3dBorderEtchedOut = 6,
        oc3dBorderFrameIn = 7,
        oc3dBorderFrameOut = 8,
        oc3dBorderBevel = 9,
    }
    
    /// <summary>
    /// The control's coclass, whose Guid equals the class id on AxChart3D. FLicensed marks creation
    /// as needing a license, and FControl marks it as an ActiveX control. ComSourceInterfaces names
    /// _DChart3DEvents as the outgoing interface, in the null-separated, double-null-terminated
    /// list form the attribute takes. That is the interface CreateSink in AxChart3D connects to.
    /// </summary>
    [ComImport()]
    [Guid("CA888F03-45F5-11CF-80B2-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces("OlectraChart3D._DChart3DEvents\0\0")]
    public class Chart3DClass : _DChart3D, Chart3D, _DChart3DEvents_Event
    {
        /// <summary>
        /// DispId -550 is the standard Refresh id. PreserveSig keeps the declared signature as
        /// written instead of one rewritten around an HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(-550)]
        public virtual extern void Refresh();
        
        /// <summary>
        /// Load and Save, at 15 and 16, take a file name marshaled as a BSTR and return the
        /// control's bool success flag.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern bool Load([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern bool Save([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Runs one ActionConstants action at the given x and y coordinates and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern void CallAction(ActionConstants Action, int XCoord, int YCoord);
        
        /// <summary>
        /// Hdc is a 32-bit int handle. Format takes a FormatConstants value from 1, bitmap, to 4,
        /// standard metafile, and Scale takes a ScaleConstants value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(18)]
        public virtual extern bool DrawToDC(int Hdc, FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
        
        /// <summary>
        /// Takes the same format, scale and rectangle as DrawToDC but no device context.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(19)]
        public virtual extern bool PrintChart(FormatConstants Format, ScaleConstants Scale, int Left, int Top, int Width, int Height);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(20)]
        public virtual extern bool CopyToClipboard(FormatConstants Format);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(21)]
        public virtual extern bool DrawToFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, FormatConstants Format);
        
        /// <summary>
        /// Element is a short, so ChartEditorElementConstants values need a cast. Every value in
        /// that enum, the largest being 422, fits in a short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(22)]
        public virtual extern bool ShowChartEditorElement(short Element, bool Show);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(23)]
        public virtual extern bool IsChartEditorElementVisible(short Element);
        
        /// <summary>
        /// DispIds jump from 23 to 26 here; the AxChart3D wrapper gives 24 to ChartDispatch and 25
        /// to DataPath.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(26)]
        public virtual extern bool LoadURL([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string URLName);
        
        /// <summary>
        /// Quality, the grayscale flag and the two encoder options are passed to the control
        /// unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(27)]
        public virtual extern bool SaveImageAsJpeg([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(28)]
        public virtual extern bool SaveImageAsPng([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, bool Interlace);

        /// <summary>
        /// DispId -552 is the standard AboutBox id; AxChart3D registers its forwarding AboutBox as
        /// the about-box delegate.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// These properties, from IsBatched to DataPath, implement the _DChart3D members that
        /// AxChart3D forwards to. Unlike the methods above, they carry no DispId or marshaling
        /// attributes.
        /// </summary>
        public virtual extern bool IsBatched { get; set; }
        public virtual extern bool IsDoubleBuffered { get; set; }
        /// <summary>
        /// Header and Footer both return a Title, each exposing a settable Text.
        /// </summary>
        public virtual extern Title Header { get; }
        public virtual extern Title Footer { get; }
        public virtual extern Legend Legend { get; }
        public virtual extern Border Border { get; }
        public virtual extern Interior Interior { get; }
        public virtual extern ChartArea ChartArea { get; }
        public virtual extern ChartGroupCollection ChartGroups { get; }
        public virtual extern int ErrorOffset { get; set; }
        public virtual extern ChartLabelCollection ChartLabels { get; }
        /// <summary>
        /// Returns the plain ActionMapCollection, whose Add and RemoveAll are what the wrapper's
        /// ActionMaps property offers.
        /// </summary>
        public virtual extern ActionMapCollection ActionMaps { get; }
        public virtual extern PreviewMethodConstants PreviewMethod { get; set; }
        /// <summary>
        /// Both readable and settable here, which the wrapper's hWnd setter relies on.
        /// </summary>
        public virtual extern int hWnd { get; set; }
        public virtual extern bool AllowUserChanges { get; set; }
        public virtual extern object ChartDispatch { get; }
        public virtual extern string DataPath { get; set; }
    }
    
    /// <summary>
    /// Class for a surface's data grid, implementing both IChart3DData and Chart3DData.
    /// ChartGroup.ElevationData returns a Chart3DData, and Copy, CreateShaded and CreateSubset each
    /// return one too.
    /// </summary>
    [ComImport()]
    [Guid("F05F4885-5272-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class Chart3DDataClass : IChart3DData, Chart3DData
    {
        /// <summary>
        /// get_ColumnDelta and set_ColumnDelta share DispId 18; they are the property-get and
        /// property-put halves of one property indexed by column.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(18)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern double get_ColumnDelta(int Column);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(18)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_ColumnDelta(int Column, double p1);
        
        /// <summary>
        /// Value at DispId 19 is addressed by row, then column. get__Value and set__Value below
        /// take the same row and column arguments through DispId 0, the hidden default member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(19)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern double get_Value(int Row, int Column);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(19)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_Value(int Row, int Column, double p2);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(0)]
        [System.Runtime.CompilerServices.SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern double get__Value(int Row, int Column);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(0)]
        [System.Runtime.CompilerServices.SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void set__Value(int Row, int Column, double p2);
        
        /// <summary>
        /// Smooth takes a single Weight and returns nothing. Unlike Copy, CreateShaded and
        /// CreateSubset, it yields no data object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void Smooth(double Weight);
        
        /// <summary>
        /// The returned interface pointer is wrapped as a managed Chart3DData, so callers use it
        /// like ElevationData.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(12)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Chart3DData Copy();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(13)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Chart3DData CreateShaded(double Sweep, double Rise, double Scale, double Ambient, double Intensity);
        
        /// <summary>
        /// Takes a rectangle from XStart, YStart to XEnd, YEnd, a grid size of NumX by NumY, and an
        /// InterpolationConstants method, and returns a Chart3DData.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(14)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Chart3DData CreateSubset(double XStart, double YStart, double XEnd, double YEnd, int NumX, int NumY, InterpolationConstants Method);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern bool Load([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern bool Save([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// vArray is marshaled as a VARIANT, so a managed array travels as a SAFEARRAY inside it;
        /// the bool result is the control's success flag.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(20)]
        public virtual extern bool CopyZArrayIn([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(21)]
        public virtual extern bool CopyZArrayOut([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
        
        /// <summary>
        /// Takes an old and a new value and returns an int from the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(22)]
        public virtual extern int UpdateDataValue(double OldValue, double NewValue);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(23)]
        public virtual extern bool LoadURL([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string URLName);
        /// <summary>
        /// RowCount and ColumnCount implement the Chart3DData properties of the same names and,
        /// like Chart3DClass's properties, carry no DispId.
        /// </summary>
        public virtual extern int RowCount { get; set; }
        public virtual extern int ColumnCount { get; set; }
    }
    
    /// <summary>
    /// ChartEditorElementConstants
    /// </summary>
    public enum ChartEditorElementConstants
    {
        /// <summary>
        /// Editor page ids come in three levels. Top-level pages are 1 to 13. The sub-pages of page
        /// n are numbered from 20n + 21, so Axes (2) has 61 to 66 and Levels (13) has 281 to 283.
        /// Action ids run from 301 to 422 under a few sub-pages. All are passed, cast to short, to
        /// ShowChartEditorElement and IsChartEditorElementVisible.
        /// </summary>
        oc3dceeControl = 1,
        oc3dceeAxes = 2,
        oc3dceeChartGroup = 3,
        oc3dceeStyles = 4,
        oc3dceeTitles = 5,
        oc3dceeLegend = 6,
        oc3dceeChartArea = 7,
        oc3dceePlotCube = 8,
        oc3dceeChartLabels = 9,
        oc3dceeBar = 10,
        oc3dceeSurface = 11,
        oc3dceeView3D = 12,
        oc3dceeLevels = 13,
        oc3dceeControlGeneral = 41,
        oc3dceeControlBorder = 42,
        oc3dceeControlInterior = 43,
        oc3dceeControlAbout = 44,
        oc3dceeControlImage = 45,
        oc3dceeAxesGeneral = 61,
        oc3dceeAxesScale = 62,
        oc3dceeAxesTitle = 63,
        oc3dceeAxesGridLines = 64,
        oc3dceeAxesValueLabels = 65,
        oc3dceeAxesStrokeFont = 66,
        oc3dceeChartGroupGeneral = 81,
        oc3dceeChartGroupData = 82,
        oc3dceeChartGroupLabels = 83,
        oc3dceeChartGroupElevation = 84,
        oc3dceeChartGroupInternet = 85,
        oc3dceeStylesGeneral = 101,
        oc3dceeStylesFillStyle = 102,
        oc3dceeStylesLineStyle = 103,
        oc3dceeStylesAdd = 104,
        oc3dceeStylesRemove = 105,
        oc3dceeTitlesGeneral = 121,
        oc3dceeTitlesLabel = 122,
        oc3dceeTitlesLocation = 123,
        oc3dceeTitlesBorder = 124,
        oc3dceeTitlesInterior = 125,
        oc3dceeTitlesFont = 126,
        oc3dceeTitlesImage = 127,
        oc3dceeLegendGeneral = 141,
        oc3dceeLegendLabels = 142,
        oc3dceeLegendLocation = 143,
        oc3dceeLegendBorder = 144,
        oc3dceeLegendInterior = 145,
        oc3dceeLegendFont = 146,
        oc3dceeLegendImage = 147,
        /// <summary>
        /// ChartArea has no General entry, so its block begins at 162 rather than at 20 × 7 + 21 =
        /// 161.
        /// </summary>
        oc3dceeChartAreaLocation = 162,
        oc3dceeChartAreaBorder = 163,
        oc3dceeChartAreaInterior = 164,
        oc3dceeChartAreaImage = 165,
        oc3dceePlotCubeGeneral = 181,
        oc3dceePlotCubeCeiling = 182,
        oc3dceePlotCubeFloor = 183,
        oc3dceePlotCubeViewport = 184,
        oc3dceePlotCubeInterior = 185,
        oc3dceeChartLabelsGeneral = 201,
        oc3dceeChartLabelsAttach = 202,
        oc3dceeChartLabelsLabel = 203,
        oc3dceeChartLabelsBorder = 204,
        oc3dceeChartLabelsInterior = 205,
        oc3dceeChartLabelsFont = 206,
        oc3dceeChartLabelsStrokeFont = 207,
        oc3dceeChartLabelsImage = 208,
        oc3dceeBarGeneral = 221,
        oc3dceeBarColors = 222,
        oc3dceeSurfaceGeneral = 241,
        oc3dceeView3DGeneral = 261,
        oc3dceeLevelsGeneral = 281,
        oc3dceeLevelsAdd = 282,
        oc3dceeLevelsRemove = 283,
        /// <summary>
        /// Action ids: Load and Save under the control's General page are 301 and 302. The chart
        /// group's Data page has six actions, 341 to 346. Styles Load, Save and Reset are 381 to
        /// 383, and Levels Load and Save are 421 and 422.
        /// </summary>
        oc3dceeControlGeneralLoad = 301,
        oc3dceeControlGeneralSave = 302,
        oc3dceeChartGroupDataLoad = 341,
        oc3dceeChartGroupDataSave = 342,
        oc3dceeChartGroupDataSmooth = 343,
        oc3dceeChartGroupDataEdit = 344,
        oc3dceeChartGroupDataRowLayout = 345,
        oc3dceeChartGroupDataColLayout = 346,
        oc3dceeStylesGeneralLoad = 381,
        oc3dceeStylesGeneralSave = 382,
        oc3dceeStylesGeneralReset = 383,
        oc3dceeLevelsGeneralLoad = 421,
        oc3dceeLevelsGeneralSave = 422,
    }
    
    /// <summary>
    /// Class for one chart group. DefaultMember names _ChartType as the default member for
    /// reflection-based access, such as Type.InvokeMember with an empty name.
    /// </summary>
    [ComImport()]
    [Guid("0BDF1A11-54D2-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [DefaultMember("_ChartType")]
    public class ChartGroupClass : IChartGroup, ChartGroup
    {
        /// <summary>
        /// Converts a pixel position to data coordinates. x, y and Z are written through ref, so C#
        /// callers must pass assigned variables, and a RegionConstants value is returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y, ref double Z);
        
        /// <summary>
        /// Runs the other way: data x, y and Z go in, and a pixel position comes back through the
        /// two ref ints.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern void DataCoordToCoord(double x, double y, double Z, ref int XPixel, ref int YPixel);
        
        /// <summary>
        /// Finds grid indexes for a pixel: Row, Column and Distance come back through ref, and a
        /// RegionConstants value is returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern RegionConstants CoordToDataIndex(int XPixel, int YPixel, ref int Row, ref int Column, ref int Distance);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern void DataIndexToCoord(int Row, int Column, ref int XPixel, ref int YPixel);
        
        /// <summary>
        /// Takes a grid cell and a pixel position and returns a double.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern double DragZValue(int Row, int Column, int XPixel, int YPixel);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(14)]
        public virtual extern double SurfaceValue(double x, double y);
        
        /// <summary>
        /// This and the next three methods take only the inputs of their ref-based counterparts.
        /// They return a result object instead of writing to ref arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Chart3DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(16)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Chart3DCoordResult DataCoordToCoordObject(double x, double y, double Z);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Chart3DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(18)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Chart3DCoordResult DataIndexToCoordObject(int Row, int Column);
        /// <summary>
        /// Implements ChartGroup.ElevationData, the grid object callers size and fill through
        /// RowCount, ColumnCount and get_Value/set_Value.
        /// </summary>
        public virtual extern Chart3DData ElevationData { get; }
    }
    
    /// <summary>
    /// Class for the group collection; it declares just the hidden indexer and Item.
    /// </summary>
    [ComImport()]
    [Guid("0BDF1A13-54D2-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ChartGroupCollectionClass : IChartGroupCollection, ChartGroupCollection
    {
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(0)]
        [System.Runtime.CompilerServices.SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ChartGroup get__Item([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        /// <summary>
        /// Implements ChartGroupCollection.Item with the same Index argument as get__Item, but
        /// without the DispId or the VARIANT marshaling attribute.
        /// </summary>
        public virtual extern ChartGroup Item(object Index);
    }
    
    /// <summary>
    /// ChartLabelCollection itself declares no members, so Add, Remove and RemoveAll are reached
    /// through this class or IChartLabelCollection.
    /// </summary>
    [ComImport()]
    [Guid("7205ECE1-5B24-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ChartLabelCollectionClass : IChartLabelCollection, ChartLabelCollection
    {
        /// <summary>
        /// Add takes no arguments and returns a ChartLabel; Remove below takes an index marshaled
        /// as a VARIANT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ChartLabel Add();

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void Remove([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(0)]
        [System.Runtime.CompilerServices.SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ChartLabel get__Item([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void RemoveAll();
    }
    
    /// <summary>
    /// ChartTypeConstants
    /// </summary>
    public enum ChartTypeConstants
    {
        /// <summary>
        /// Chart types: surface is 0 and bar is 1.
        /// </summary>
        oc3dTypeSurface = 0,
        oc3dTypeBar = 1,
    }
    
    /// <summary>
    /// Class for contour levels held as doubles. The default member reads or writes a level by
    /// index, while Add and Remove take the level value itself.
    /// </summary>
    [ComImport()]
    [Guid("7951F675-5749-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ContourLevelsClass : IContourLevels, ContourLevels
    {
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(0)]
        [System.Runtime.CompilerServices.SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern double get__Value([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(0)]
        [System.Runtime.CompilerServices.SpecialName()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void set__Value([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index, double p1);

        /// <summary>
        /// Remove takes a value, not a position; CalcIndex returns an int for a given value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void Add(double Value);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void Remove(double Value);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern int CalcIndex(double Value);
        
        /// <summary>
        /// Load and Save use DispIds 7 and 8 here, not the 15 and 16 of the chart and data objects,
        /// because each dispatch interface numbers its own members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern bool Load([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern bool Save([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }
    
    
    // OlectraChart3D.ContourStyleCollection
    [Guid("7951F673-5749-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ContourStyleCollectionClass : IContourStyleCollection, ContourStyleCollection
    {
        /// <summary>
        /// Before is marked Optional, so a COM caller may leave it out; Add returns a ContourStyle.
        /// </summary>
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ContourStyle Add([Optional, MarshalAs(UnmanagedType.Struct)] object Before);

        /// <summary>
        /// Remove returns a bool here, while ChartLabelCollection's Remove returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        public virtual extern bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int CalcIndex([MarshalAs(UnmanagedType.Struct)] object LevelIndex);

        /// <summary>
        /// Reset at DispId 6 takes no arguments and is a separate member from RemoveAll at DispId
        /// 10.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        public virtual extern void Reset();

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ContourStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
    
    
    // OlectraChart3D.DataColorCollection
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("022ED8BB-50F0-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class DataColorCollectionClass : IDataColorCollection, DataColorCollection
    {
        /// <summary>
        /// Colors are keyed by a row and column pair, each passed as a VARIANT. Color is an
        /// OLE_COLOR, a 32-bit unsigned value, as ComAliasName records. Add is DispId 4 and Remove
        /// is 3, the reverse of the chart label, contour style and action map collections.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern DataColor Add([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column, [ComAliasName("StdType.OLE_COLOR")] uint Color);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);

        /// <summary>
        /// The hidden default member takes both Row and Column, so lookups need the same pair that
        /// Add was given.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern DataColor get__Item([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
    
    
    // OlectraChart3D.DataLayoutConstants
    public enum DataLayoutConstants
    {
        /// <summary>
        /// Data layouts start at 1: a regular grid is 1 and an irregular grid is 2, while 0 names
        /// no layout.
        /// </summary>
        oc3dDataGrid = 1,
        oc3dDataIrregularGrid = 2,
    }
    
    
    // OlectraChart3D.ErrorConstants
    public enum ErrorConstants
    {
        /// <summary>
        /// Error codes numbered from 0 to 15 without gaps.
        /// </summary>
        ocErrorInvalidIndex = 0,
        ocErrorReadOnly = 1,
        ocErrorOutOfRange = 2,
        ocErrorInvalidEnum = 3,
        ocErrorInvalidValue = 4,
        ocErrorNoSuchProperty = 5,
        ocErrorDuplicateValue = 6,
        ocErrorNoSuchItem = 7,
        ocErrorCannotCreateObject = 8,
        ocErrorTypeMismatch = 9,
        ocErrorReadOnlyWhenBound = 10,
        ocErrorBadArrayDimensions = 11,
        ocErrorNotConnected = 12,
        ocErrorInvalidFormat = 13,
        ocErrorDllNotCompatible = 14,
        ocErrorSeriesArrayNotOne = 15,
    }
    
    
    // OlectraChart3D.FormatConstants
    public enum FormatConstants
    {
        /// <summary>
        /// Output formats start at 1, so default(FormatConstants), which is 0, names no format.
        /// These values feed DrawToDC, PrintChart, CopyToClipboard and DrawToFile.
        /// </summary>
        oc3dFormatBitmap = 1,
        oc3dFormatMetafile = 2,
        oc3dFormatEnhMetafile = 3,
        oc3dFormatStandardMetafile = 4,
    }
    
    
    // OlectraChart3D.IActionMapCollection
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("7DAA7405-93E3-11CF-B9E1-00A024169263")]
    [ComImport]
    public interface IActionMapCollection
    {
        /// <summary>
        /// Action maps are keyed by the triple Message, Modifier and KeyCode. Add takes that triple
        /// plus an Action, while Remove and the hidden default member take the triple alone. The
        /// plain ActionMapCollection interface exposes only Add and RemoveAll.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ActionMap Add(short Message, short Modifier, short KeyCode, short Action);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        void Remove(short Message, short Modifier, short KeyCode);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        ActionMap get__Item(short Message, short Modifier, short KeyCode);

        /// <summary>
        /// RemoveAll at 6 and Reset at 7 are separate calls with no arguments.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveAll();

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reset();
    }
    
    
    // OlectraChart3D.IAxisCollection
    [Guid("10E35F21-4F81-11CF-80BC-0020AF19EE14")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]
    public interface IAxisCollection
    {
        /// <summary>
        /// Declares only the hidden DispId 0 indexer; AxisCollectionClass adds Item alongside it.
        /// </summary>
        [SpecialName]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        Axis get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    
    
    // OlectraChart3D.IChart3DData
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("F05F4884-5272-11CF-80BC-0020AF19EE14")]
    [ComImport]
    public interface IChart3DData
    {
        /// <summary>
        /// Matches Chart3DDataClass member for member, with the same DispIds. Because the class
        /// implements this interface, a signature change to one must be made in the other.
        /// </summary>
        [DispId(18)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double get_ColumnDelta(int Column);

        [DispId(18)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnDelta(int Column, double p1);

        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(19)]
        double get_Value(int Row, int Column);

        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        void set_Value(int Row, int Column, double p2);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        [DispId(0)]
        double get__Value(int Row, int Column);

        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        void set__Value(int Row, int Column, double p2);

        /// <summary>
        /// Takes one double and returns nothing, as in the class.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(11)]
        void Smooth(double Weight);

        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DData Copy();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DData CreateShaded(double Sweep, double Rise, double Scale, double Ambient, double Intensity);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(14)]
        Chart3DData CreateSubset(double XStart, double YStart, double XEnd, double YEnd, int NumX, int NumY, InterpolationConstants Method);

        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CopyZArrayIn([MarshalAs(UnmanagedType.Struct)] object vArray);

        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CopyZArrayOut([MarshalAs(UnmanagedType.Struct)] object vArray);

        /// <summary>
        /// Returns an int given an old and a new value.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int UpdateDataValue(double OldValue, double NewValue);

        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
    }
    
    
    // OlectraChart3D.IChartGroup
    [Guid("0BDF1A10-54D2-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [DefaultMember("_ChartType")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IChartGroup
    {
        /// <summary>
        /// Has the same members and DispIds, 9 to 18, as ChartGroupClass. The ref arguments are
        /// passed by reference, so the control's writes reach the caller's variables.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y, ref double Z);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(10)]
        void DataCoordToCoord(double x, double y, double Z, ref int XPixel, ref int YPixel);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(11)]
        RegionConstants CoordToDataIndex(int XPixel, int YPixel, ref int Row, ref int Column, ref int Distance);

        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DataIndexToCoord(int Row, int Column, ref int XPixel, ref int YPixel);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(13)]
        double DragZValue(int Row, int Column, int XPixel, int YPixel);

        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double SurfaceValue(double x, double y);

        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Chart3DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DCoordResult DataCoordToCoordObject(double x, double y, double Z);

        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(18)]
        Chart3DCoordResult DataIndexToCoordObject(int Row, int Column);
    }
    
    
    // OlectraChart3D.IChartGroupCollection
    [Guid("0BDF1A12-54D2-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IChartGroupCollection
    {
        /// <summary>
        /// As with IAxisCollection, only the DispId 0 indexer is declared;
        /// ChartGroupCollectionClass adds Item.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        ChartGroup get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    
    
    // OlectraChart3D.IChartLabelCollection
    [Guid("7205ECE0-5B24-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IChartLabelCollection
    {
        /// <summary>
        /// Add, Remove, the hidden indexer and RemoveAll sit at DispIds 3, 4, 0 and 6, the same ids
        /// ChartLabelCollectionClass uses.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ChartLabel Add();

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName]
        ChartLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        void RemoveAll();
    }
    
    
    // OlectraChart3D.IContourLevels
    [Guid("7951F674-5749-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IContourLevels
    {
        /// <summary>
        /// The default member is both readable and writable with a VARIANT index, so one level can
        /// be replaced by position, while Add and Remove change the list by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        double get__Value([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void set__Value([MarshalAs(UnmanagedType.Struct)] object Index, double p1);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add(double Value);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove(double Value);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        int CalcIndex(double Value);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(8)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
    }
    
    
    // OlectraChart3D.IContourStyleCollection
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("7951F672-5749-11CF-80BC-0020AF19EE14")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IContourStyleCollection
    {
        /// <summary>
        /// Same members and DispIds as ContourStyleCollectionClass; both declare Before as
        /// Optional.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ContourStyle Add([Optional, MarshalAs(UnmanagedType.Struct)] object Before);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CalcIndex([MarshalAs(UnmanagedType.Struct)] object LevelIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        void Reset();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(7)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// The hidden indexer is declared after Save here. Declaration order does not matter for
        /// these calls, which IDispatch routes by DispId.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        ContourStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// RemoveAll is DispId 10, while Reset is 6.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(10)]
        void RemoveAll();
    }
}
