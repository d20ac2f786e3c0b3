/*
 * COM class for the value-label collection. Constructing it asks COM for the object with this
 * Guid, and every extern member forwards under the same DispId as in IValueLabelCollection.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("D86FB46F-2743-11CF-A641-E996DF2C9318")]
    [ComImport]
    [TypeLibType(2)]
    public class ValueLabelCollectionClass : IValueLabelCollection, ValueLabelCollection
    {
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(64)]
        [DispId(0)]
        public virtual extern ValueLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// Returns the ValueLabel that was created, so the caller has it without a further
        /// get__Item lookup.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ValueLabel Add([In] double Value, [MarshalAs(UnmanagedType.BStr)][In] string Text);

        /// <summary>
        /// Index is a VARIANT, the same form that get__Item accepts.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// Empties the whole collection in one dispatch call rather than through repeated Remove
        /// calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(6)]
        public virtual extern void RemoveAll();
    }
}
