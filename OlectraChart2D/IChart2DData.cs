/*
 * Declares a dispatch-only COM interface for reading and writing chart data addressed by series
 * and point index. It covers per-point x and y values, a per-series FirstPoint, LastPoint and
 * SeriesDisplay, and bulk copies of x vectors, y vectors and the whole y array in both directions.
 * It also covers file and URL load and save, sorting, point shifting, and checking and drawing a
 * count of new points. Each get_/set_ pair shares one DispId, which makes the pair the read and
 * write halves of one COM property with parameters. Most operations report their outcome as a
 * bool.
 */
namespace OlectraChart2D
{

  [System.Runtime.InteropServices.ComImport()]
  [System.Runtime.InteropServices.InterfaceType(2)]
  [System.Runtime.InteropServices.TypeLibType(16)]
  [System.Runtime.InteropServices.Guid("D86FB460-2743-11CF-A641-E996DF2C9318")]
  public interface IChart2DData
  {
    /// <summary>
    /// get_FirstPoint and set_FirstPoint share DispId 17, so together they form one indexed
    /// property. In the setter, p1 is the value being assigned for Series.
    /// </summary>
    [System.Runtime.InteropServices.DispId(17)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    int get_FirstPoint(int Series);
    [System.Runtime.InteropServices.DispId(17)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void set_FirstPoint(int Series, int p1);
    /// <summary>
    /// LastPoint follows the same pattern on DispId 18, which gives each series its own pair of
    /// point indices.
    /// </summary>
    [System.Runtime.InteropServices.DispId(18)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    int get_LastPoint(int Series);
    [System.Runtime.InteropServices.DispId(18)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void set_LastPoint(int Series, int p1);
    /// <summary>
    /// x and y (DispIds 19 and 20) move one value per IDispatch round trip. Filling 1000 points
    /// this way costs 2000 calls, whereas CopyXVectorIn and CopyYVectorIn move a whole series in
    /// one call each.
    /// </summary>
    [System.Runtime.InteropServices.DispId(19)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    double get_x(int Series, int Point);
    /// <summary>
    /// p2 is the value to store, and Series and Point select the cell.
    /// </summary>
    [System.Runtime.InteropServices.DispId(19)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void set_x(int Series, int Point, double p2);
    [System.Runtime.InteropServices.DispId(20)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    double get_y(int Series, int Point);
    [System.Runtime.InteropServices.DispId(20)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void set_y(int Series, int Point, double p2);
    /// <summary>
    /// FileName is marshaled as a BSTR. The returned bool is the only status, so callers should
    /// test it.
    /// </summary>
    [System.Runtime.InteropServices.DispId(10)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool Load([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    /// <summary>
    /// Dest comes before Src in the argument list. Swapping them by mistake still compiles, because
    /// both are int.
    /// </summary>
    [System.Runtime.InteropServices.DispId(11)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool ShiftPoints(int Series, int NumPoints, int Dest, int Src);
    /// <summary>
    /// Takes no series argument, unlike the per-series members around it.
    /// </summary>
    [System.Runtime.InteropServices.DispId(12)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool Sort();
    /// <summary>
    /// Takes a BSTR path like Load and returns its status as a bool.
    /// </summary>
    [System.Runtime.InteropServices.DispId(13)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool Save([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    /// <summary>
    /// get__Y and set__Y hold DispId 0, the default value member, and are hidden in browsers. A
    /// late-bound client that indexes the object with (Series, Point) therefore reaches these, not
    /// the visible y property on DispId 20.
    /// </summary>
    [System.Runtime.InteropServices.DispId(0)]
    [System.Runtime.InteropServices.TypeLibFunc(64)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    double get__Y(int Series, int Point);
    /// <summary>
    /// p2 is the value assigned to the cell at Series and Point.
    /// </summary>
    [System.Runtime.InteropServices.DispId(0)]
    [System.Runtime.InteropServices.TypeLibFunc(64)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void set__Y(int Series, int Point, double p2);
    /// <summary>
    /// The four IsOutside flags come back through ref, so each argument must be a writable
    /// variable. CheckNewPointsObject takes the same Series and NewPoints and returns a result
    /// object instead.
    /// </summary>
    [System.Runtime.InteropServices.DispId(14)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool CheckNewPoints(int Series, int NewPoints, ref bool IsOutsideXMin, ref bool IsOutsideXMax, ref bool IsOutsideYMin, ref bool IsOutsideYMax);
    /// <summary>
    /// Takes the same Series and NewPoints pair as CheckNewPoints.
    /// </summary>
    [System.Runtime.InteropServices.DispId(15)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool DrawNewPoints(int Series, int NewPoints);
    /// <summary>
    /// The value is typed short, not an enum, so a named value must be cast. DispId 21 joins this
    /// getter and the setter below into one indexed property.
    /// </summary>
    [System.Runtime.InteropServices.DispId(21)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    short get_SeriesDisplay(int Series);
    [System.Runtime.InteropServices.DispId(21)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void set_SeriesDisplay(int Series, short p1);
    /// <summary>
    /// vArray crosses as a VARIANT, so the array is boxed in an object. The X and Y vector copies
    /// each take one series.
    /// </summary>
    [System.Runtime.InteropServices.DispId(22)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool CopyXVectorIn(int Series, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
    [System.Runtime.InteropServices.DispId(23)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool CopyYVectorIn(int Series, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
    /// <summary>
    /// Takes no series argument, unlike the vector copies, so it works on the y array as a whole.
    /// </summary>
    [System.Runtime.InteropServices.DispId(24)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool CopyYArrayIn([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
    /// <summary>
    /// Has the same Series and vArray shape as CopyXVectorIn; vArray is passed by value, not ref.
    /// </summary>
    [System.Runtime.InteropServices.DispId(25)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool CopyXVectorOut(int Series, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
    [System.Runtime.InteropServices.DispId(26)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool CopyYVectorOut(int Series, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
    /// <summary>
    /// Has the same single-VARIANT shape as CopyYArrayIn, with no series argument.
    /// </summary>
    [System.Runtime.InteropServices.DispId(27)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool CopyYArrayOut([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object vArray);
    /// <summary>
    /// Takes only an old and a new value, with no series or point index, and returns an int rather
    /// than a bool.
    /// </summary>
    [System.Runtime.InteropServices.DispId(28)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    int UpdateDataValue(double OldValue, double NewValue);
    /// <summary>
    /// Object form of CheckNewPoints. It needs no ref variables, and its result comes back wrapped
    /// as an interface.
    /// </summary>
    [System.Runtime.InteropServices.DispId(29)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.Chart2DCheckNewPointsResult CheckNewPointsObject(int Series, int NewPoints);
    /// <summary>
    /// URLName is marshaled as a BSTR, just as Load's FileName is. The bool is the only status
    /// returned.
    /// </summary>
    [System.Runtime.InteropServices.DispId(30)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    bool LoadURL([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string URLName);
  }
}
