/*
 * Dispatch interface for a read-only marker collection: get__Item, the DispId 0 default member,
 * returns a Marker for an index passed as a VARIANT, and no Add or Remove is declared.
 */
using OlectraChart2D;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [ComImport]
    [Guid("05478A98-26E2-11CF-A641-E996DF2C9318")]
    [InterfaceType(2)]
    [TypeLibType(16)]
    public interface IMarkerCollection
    {
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [TypeLibFunc(64)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        Marker get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
