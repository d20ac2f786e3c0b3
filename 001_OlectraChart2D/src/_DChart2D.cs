using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace OlectraChart2D
{
    [InterfaceType(2)]
    [ComImport]
    [Guid("92D71E91-25A8-11CF-A640-9986B64D9618")]
    [TypeLibType(16)]
    public interface _DChart2D
    {
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(-550)]
        void Refresh();

        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(15)]
        bool Save([In][MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void CallAction([In] ActionConstants Action, [In] int XCoord, [In] int YCoord);

        [DispId(17)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        bool DrawToDC([In] int Hdc, [In] FormatConstants Format, [In] ScaleConstants Scale, [In] int Left, [In] int Top, [In] int Width, [In] int Height);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(18)]
        bool PrintChart(FormatConstants Format, ScaleConstants Scale, [In] int Left, [In] int Top, [In] int Width, [In] int Height);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(19)]
        bool CopyToClipboard([In] FormatConstants Format);

        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        bool DrawToFile([In][MarshalAs(UnmanagedType.BStr)] string FileName, [In] FormatConstants Format);

        [DispId(22)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        bool ShowChartEditorElement([In] short Element, [In] bool Show);

        [DispId(23)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        bool IsChartEditorElementVisible([In] short Element);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(26)]
        bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);

        [DispId(27)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        bool SaveImageAsJpeg([MarshalAs(UnmanagedType.BStr)][In] string FileName, [In] int Quality, [In] bool GrayScale, [In] bool OptimizeCompression, [In] bool ProgressiveJpeg);

        [DispId(28)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        bool SaveImageAsPng([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool Interlace);

        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void AboutBox();
    }
}
