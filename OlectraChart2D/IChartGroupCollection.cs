namespace OlectraChart2D
{

  [System.Runtime.InteropServices.ComImport()]
  [System.Runtime.InteropServices.InterfaceType(((System.Int16)(2)))]
  [System.Runtime.InteropServices.TypeLibType(((System.Int16)(16)))]
  [System.Runtime.InteropServices.Guid("D86FB464-2743-11CF-A641-E996DF2C9318")]
  public interface IChartGroupCollection
  {
    [System.Runtime.InteropServices.DispId(((System.Int32)(0)))]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.InteropServices.TypeLibFunc(((System.Int16)(64)))]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.ChartGroup get__Item([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
  }
}
