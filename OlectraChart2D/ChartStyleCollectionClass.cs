/*
 * Exposes a COM chart style collection to .NET as a ComImport class, created from the class GUID.
 * Each member forwards through the runtime to the COM object. Styles are added with an optional
 * insertion point, fetched through the default Item member, and removed singly with a success flag
 * or all at once.
 */
namespace OlectraChart2D
{

  [System.Runtime.InteropServices.TypeLibType(2)]
  [System.Runtime.InteropServices.Guid("D86FB469-2743-11CF-A641-E996DF2C9318")]
  [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
  [System.Runtime.InteropServices.ComImport()]
  public class ChartStyleCollectionClass : OlectraChart2D.IChartStyleCollection, OlectraChart2D.ChartStyleCollection
  {
    /// <summary>
    /// DispId 0 is the default member. Index crosses as a VARIANT, so the caller may box whatever
    /// type the COM object accepts.
    /// </summary>
    [System.Runtime.InteropServices.DispId(0)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.InteropServices.TypeLibFunc(64)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    public virtual extern OlectraChart2D.ChartStyle get__Item([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
    /// <summary>
    /// Before is optional. A C# caller that leaves it out sends the standard missing-argument
    /// VARIANT, and the COM object then chooses where the new style goes.
    /// </summary>
    [System.Runtime.InteropServices.DispId(3)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    public virtual extern OlectraChart2D.ChartStyle Add([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.Optional] object Before);
    /// <summary>
    /// Returns a bool, unlike the label collection's Remove, so callers can check whether a style
    /// was removed.
    /// </summary>
    [System.Runtime.InteropServices.DispId(4)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    public virtual extern bool Remove([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
    [System.Runtime.InteropServices.DispId(6)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    public virtual extern void RemoveAll();
  }
}
