/*
 * Declares a dispatch-only COM interface that converts between pixel positions and chart data. It
 * converts pixels to data coordinates and back, and pixels to a series and point index and back.
 * Each conversion comes in two forms. The first four members return their answers through ref
 * parameters. DispIds 17 to 20 take only the inputs and return a result object instead.
 */
namespace OlectraChart2D
{

  [System.Runtime.InteropServices.ComImport()]
  [System.Runtime.InteropServices.InterfaceType(2)]
  [System.Runtime.InteropServices.TypeLibType(16)]
  [System.Runtime.InteropServices.Guid("D86FB462-2743-11CF-A641-E996DF2C9318")]
  [System.Reflection.DefaultMember("_ChartType")]
  public interface IChartGroup
  {
    /// <summary>
    /// Writes x and y through ref and also returns a RegionConstants value, so a single call yields
    /// both the data position and a region classification.
    /// </summary>
    [System.Runtime.InteropServices.DispId(9)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y);
    /// <summary>
    /// Reverse of CoordToDataCoord. It returns nothing; both pixel values come back through ref.
    /// </summary>
    [System.Runtime.InteropServices.DispId(10)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void DataCoordToCoord(double x, double y, ref int XPixel, ref int YPixel);
    /// <summary>
    /// Focus is typed FocusConstants here. Series, Point and Distance are all written back through
    /// ref, so each needs a variable.
    /// </summary>
    [System.Runtime.InteropServices.DispId(11)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.RegionConstants CoordToDataIndex(int XPixel, int YPixel, OlectraChart2D.FocusConstants Focus, ref int Series, ref int Point, ref int Distance);
    /// <summary>
    /// Reverse of CoordToDataIndex. It returns the pixel position of a series and point through the
    /// two ref arguments.
    /// </summary>
    [System.Runtime.InteropServices.DispId(12)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void DataIndexToCoord(int Series, int Point, ref int XPixel, ref int YPixel);
    /// <summary>
    /// Ref-free form of CoordToDataCoord, taking only the two pixel inputs.
    /// </summary>
    [System.Runtime.InteropServices.DispId(17)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.Chart2DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);
    /// <summary>
    /// Returns the same Chart2DCoordResult type as DataIndexToCoordObject, because both conversions
    /// yield a pixel pair.
    /// </summary>
    [System.Runtime.InteropServices.DispId(18)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.Chart2DCoordResult DataCoordToCoordObject(double x, double y);
    /// <summary>
    /// Focus is a raw short here. Passing FocusConstants.oc2dFocusXY needs a cast, giving 3.
    /// </summary>
    [System.Runtime.InteropServices.DispId(19)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.Chart2DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel, short Focus);
    /// <summary>
    /// Ref-free form of DataIndexToCoord.
    /// </summary>
    [System.Runtime.InteropServices.DispId(20)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.Chart2DCoordResult DataIndexToCoordObject(int Series, int Point);
  }
}
