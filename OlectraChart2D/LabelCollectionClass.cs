/*
 * Creatable COM class for the label collection. Because it is ComImport with this Guid, new
 * LabelCollectionClass() asks COM to create the object with that class id. Each extern member
 * forwards to that object under the same DispId as in ILabelCollection. ClassInterfaceType.None
 * means no class interface is generated, so callers work through the implemented interfaces.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [Guid("D86FB46B-2743-11CF-A641-E996DF2C9318")]
    [TypeLibType(2)]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    public class LabelCollectionClass : ILabelCollection, LabelCollection
    {
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(64)]
        [DispId(0)]
        public virtual extern Label get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// Before is optional. If it is omitted in C#, it is sent as Type.Missing, so the control
        /// receives no position.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Label Add([MarshalAs(UnmanagedType.BStr)] string Text, [Optional][MarshalAs(UnmanagedType.Struct)] object Before);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
}
