/*
 * COM class for the marker collection. Because it is ComImport with this Guid, constructing it
 * asks COM for that class id. Its only member, get__Item, forwards through DispId 0 to the
 * control, as in IMarkerCollection.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [Guid("05478A99-26E2-11CF-A641-E996DF2C9318")]
    [ComImport]
    [TypeLibType(2)]
    [ClassInterface(ClassInterfaceType.None)]
    public class MarkerCollectionClass : IMarkerCollection, MarkerCollection
    {
        [TypeLibFunc(64)]
        [DispId(0)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Marker get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
}
