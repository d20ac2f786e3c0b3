/*
 * Declares a dispatch-only COM interface for a collection of action maps. Add, Remove and the
 * default member get__Item all address an entry by the same message, modifier and key-code triple
 * of shorts. Add also takes the ActionConstants action to bind to that triple. RemoveAll and Reset
 * take no arguments and act on the collection as a whole.
 */
namespace OlectraChart2D
{

  /// <summary>
  /// InterfaceType(2) marks an IDispatch interface. Every call goes late-bound through
  /// IDispatch::Invoke using the member's DispId, so the DispIds, not the declaration order, must
  /// match the COM object.
  /// </summary>
  [System.Runtime.InteropServices.ComImport()]
  [System.Runtime.InteropServices.TypeLibType(16)]
  [System.Runtime.InteropServices.Guid("F4CC7DE2-9AE0-11CF-B9E2-00A024169263")]
  [System.Runtime.InteropServices.InterfaceType(2)]
  public interface IActionMapCollection
  {
    /// <summary>
    /// Returns the new map wrapped as an interface. To look the map up again, pass the same three
    /// shorts to get__Item or Remove.
    /// </summary>
    [System.Runtime.InteropServices.DispId(3)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.ActionMap Add(short Message, short Modifier, short KeyCode, OlectraChart2D.ActionConstants Action);
    /// <summary>
    /// Takes no action argument; the triple alone identifies the map to delete.
    /// </summary>
    [System.Runtime.InteropServices.DispId(4)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void Remove(short Message, short Modifier, short KeyCode);
    /// <summary>
    /// DispId 0 is the default member, and TypeLibFunc(64) hides it in type-library browsers.
    /// </summary>
    [System.Runtime.InteropServices.DispId(0)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
    [System.Runtime.InteropServices.TypeLibFunc(64)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    OlectraChart2D.ActionMap get__Item(short Message, short Modifier, short KeyCode);
    [System.Runtime.InteropServices.DispId(6)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void RemoveAll();
    /// <summary>
    /// Reset is a member separate from RemoveAll, with its own DispId 7.
    /// </summary>
    [System.Runtime.InteropServices.DispId(7)]
    [System.Runtime.CompilerServices.MethodImpl((System.Runtime.CompilerServices.MethodImplOptions.InternalCall | System.Runtime.CompilerServices.MethodImplOptions.PreserveSig))]
    void Reset();
  }
}
