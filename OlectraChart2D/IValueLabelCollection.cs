/*
 * Dispatch interface for a collection of value labels. Add creates one from a double Value and a
 * Text, get__Item (the DispId 0 default member) reads one by a VARIANT index, and Remove or
 * RemoveAll delete them.
 */
using OlectraChart2D;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [ComImport]
    [TypeLibType(16)]
    [Guid("D86FB46E-2743-11CF-A641-E996DF2C9318")]
    [InterfaceType(2)]
    public interface IValueLabelCollection
    {
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [SpecialName]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ValueLabel get__Item([MarshalAs(UnmanagedType.Struct)][In] object Index);

        /// <summary>
        /// Value comes first and both arguments are required. There is no insertion position here,
        /// unlike ILabelCollection.Add, which takes an optional Before.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ValueLabel Add([In] double Value, [MarshalAs(UnmanagedType.BStr)][In] string Text);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(6)]
        void RemoveAll();
    }
}
