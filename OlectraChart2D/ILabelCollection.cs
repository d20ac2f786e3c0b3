/*
 * Late-bound dispatch interface of a label collection. Calls go through IDispatch by the DispId on
 * each member, so those numbers must match the control; the C# member order does not matter. Items
 * are read with get__Item, created with Add and dropped with Remove or RemoveAll.
 */
using OlectraChart2D;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [ComImport]
    [TypeLibType(16)]
    [Guid("D86FB46A-2743-11CF-A641-E996DF2C9318")]
    [InterfaceType(2)]
    public interface ILabelCollection
    {
        /// <summary>
        /// DispId 0 makes this the default member. The index travels as a VARIANT, so any value the
        /// marshaller can wrap is passed through for the control to interpret.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [TypeLibFunc(64)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        Label get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Label Add([MarshalAs(UnmanagedType.BStr)] string Text, [MarshalAs(UnmanagedType.Struct), Optional] object Before);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void RemoveAll();
    }
}
