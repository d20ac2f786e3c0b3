/*
 * Declares a dispatch-only COM interface that only retrieves axes. Its single member is the hidden
 * default member at DispId 0.
 */
namespace OlectraChart2D
{

  [System.Runtime.InteropServices.ComImport()]
  [System.Runtime.InteropServices.InterfaceType(2)]
  [System.Runtime.InteropServices.TypeLibType(16)]
  [System.Runtime.InteropServices.Guid("FC2C9F2A-26A2-11CF-A641-E996DF2C9318")]
  public interface IAxisCollection
  {
    /// <summary>
    /// Index is marshaled as a VARIANT, so the caller boxes whatever index type the COM object
    /// accepts.
    /// </summary>
    [System.Runtime.InteropServices.DispId(0)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.InteropServices.TypeLibFunc(64)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.Axis get__Item([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
  }
}
