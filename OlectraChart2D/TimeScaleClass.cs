/*
 * COM class for the time scale. Constructing it asks COM for the object with this Guid, and
 * ValueToDate, DateToValue and FormatDate forward to it under DispIds 5, 6 and 7, as in
 * ITimeScale.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [Guid("FC2C9F1D-26A2-11CF-A641-E996DF2C9318")]
    [ComImport]
    [TypeLibType(2)]
    [ClassInterface(ClassInterfaceType.None)]
    public class TimeScaleClass : ITimeScale, TimeScale
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(5)]
        public virtual extern DateTime ValueToDate([In] double Value);

        /// <summary>
        /// This parameter has no [In] attribute, unlike in ITimeScale. A DateTime passed by value
        /// is input-only either way.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern double DateToValue(DateTime Date);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(7)]
        public virtual extern string FormatDate(DateTime Date, [MarshalAs(UnmanagedType.BStr)][In] string Format);
    }
}
