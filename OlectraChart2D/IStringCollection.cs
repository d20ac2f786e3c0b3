/*
 * Dispatch interface for a collection of strings addressed by int index, with Add, Remove and a
 * read-write default item. get__Item and set__Item share DispId 0 because they are the getter and
 * setter of the same default property.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [ComImport]
    [Guid("86E43510-1D29-11D0-B3FB-0020AFD59EF6")]
    [TypeLibType(16)]
    [InterfaceType(2)]
    public interface IStringCollection
    {
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void Remove(int Index);

        /// <summary>
        /// If BeforeIndex is omitted in C#, the compiler passes Type.Missing, which reaches the
        /// control as a not-supplied VARIANT.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void Add([MarshalAs(UnmanagedType.BStr)] string String, [MarshalAs(UnmanagedType.Struct), Optional] object BeforeIndex);

        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [TypeLibFunc(64)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get__Item(int Index);

        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [TypeLibFunc(64)]
        [SpecialName]
        void set__Item(int Index, [MarshalAs(UnmanagedType.BStr)] string p1);
    }
}
