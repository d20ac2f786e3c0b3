/*
 * COM class for the string collection. Constructing it asks COM to create the object with this
 * Guid, and each extern member is supplied by the runtime and dispatched under the DispId it
 * shares with IStringCollection. Indexes here are plain int, unlike the VARIANT indexes of the
 * other collections.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [Guid("86E43511-1D29-11D0-B3FB-0020AFD59EF6")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [TypeLibType(2)]
    public class StringCollectionClass : IStringCollection, StringCollection
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(3)]
        public virtual extern void Remove(int Index);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void Add([MarshalAs(UnmanagedType.BStr)] string String, [Optional][MarshalAs(UnmanagedType.Struct)] object BeforeIndex);

        [TypeLibFunc(64)]
        [DispId(0)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get__Item(int Index);

        /// <summary>
        /// Setter half of the default item. p1 is the new string for Index, and this pairs with
        /// get__Item under DispId 0.
        /// </summary>
        [DispId(0)]
        [TypeLibFunc(64)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set__Item(int Index, [MarshalAs(UnmanagedType.BStr)] string p1);
    }
}
