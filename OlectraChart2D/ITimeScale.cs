/*
 * Dispatch interface that converts between the control's double values and DateTime. ValueToDate
 * and DateToValue work in opposite directions, and FormatDate turns a DateTime into text using a
 * format string passed as a BSTR.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [ComImport]
    [TypeLibType(16)]
    [Guid("FC2C9F1C-26A2-11CF-A641-E996DF2C9318")]
    [InterfaceType(2)]
    public interface ITimeScale
    {
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        DateTime ValueToDate([In] double Value);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(6)]
        double DateToValue([In] DateTime Date);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FormatDate(DateTime Date, [In][MarshalAs(UnmanagedType.BStr)] string Format);
    }
}
