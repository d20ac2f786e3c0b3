/*
 * Dispatch interface of the chart control itself: its methods and properties are reached by DispId
 * through IDispatch. Get-only properties hand out sub-objects such as Header, Footer, Legend,
 * ChartArea and ChartGroups. The output methods DrawToDC, PrintChart, CopyToClipboard, DrawToFile,
 * SaveImageAsJpeg and SaveImageAsPng each return bool. DrawToDC and PrintChart take a
 * ScaleConstants value from the enums in Constants. Refresh, AboutBox and hWnd use the standard
 * negative DispIds for those stock members.
 */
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
        /// <summary>
        /// DispId -550 is the standard DISPID_REFRESH, so containers treat this as the stock
        /// Refresh method.
        /// </summary>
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

        /// <summary>
        /// Hdc is a device-context handle carried as a 32-bit int. Scale takes a ScaleConstants
        /// member such as oc2dScaleToFit.
        /// </summary>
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

        /// <summary>
        /// DispId -552 is the standard DISPID_ABOUTBOX.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig, MethodCodeType = MethodCodeType.Runtime)]
        void AboutBox();

        /// <summary>
        /// Only a getter is declared, so the Title object cannot be replaced through this
        /// interface.
        /// </summary>
        [DispId(1)]
        Title Header { get; }

        [DispId(2)]
        Title Footer { get; }

        [DispId(3)]
        Legend Legend { get; }

        [DispId(4)]
        Border Border { get; }

        [DispId(5)]
        Interior Interior { get; }

        [DispId(6)]
        bool IsBatched { get; set; }

        [DispId(7)]
        bool IsDoubleBuffered { get; set; }

        [DispId(8)]
        ChartArea ChartArea { get; }

        [DispId(9)]
        ChartGroupCollection ChartGroups { get; }

        [DispId(10)]
        ChartLabelCollection ChartLabels { get; }

        [DispId(11)]
        int ErrorOffset { get; set; }

        [DispId(12)]
        ActionMapCollection ActionMaps { get; }

        /// <summary>
        /// DispId -515 is the standard DISPID_HWND. The handle is an int, and a setter is declared
        /// as well as a getter.
        /// </summary>
        [DispId(-515)]
        int hWnd { get; set; }

        [DispId(13)]
        bool AllowUserChanges { get; set; }

        /// <summary>
        /// Typed as IDataCursor and settable, unlike the other object-valued properties here, which
        /// have only getters.
        /// </summary>
        [DispId(21)]
        IDataCursor DataSource { get; set; }

        /// <summary>
        /// Returned as object, so it is used late-bound rather than through a typed interface.
        /// </summary>
        [DispId(24)]
        object ChartDispatch { get; }

        [DispId(25)]
        string DataPath { get; set; }
    }
}
