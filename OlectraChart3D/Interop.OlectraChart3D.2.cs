namespace OlectraChart3D
{
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    // OlectraChart3D.ContourStyleCollection
    [Guid("7951F673-5749-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ContourStyleCollectionClass : IContourStyleCollection, ContourStyleCollection
    {
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ContourStyle Add([Optional, MarshalAs(UnmanagedType.Struct)] object Before);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        public virtual extern bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int CalcIndex([MarshalAs(UnmanagedType.Struct)] object LevelIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        public virtual extern void Reset();

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ContourStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
    
    
    // OlectraChart3D.DataColorCollection
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("022ED8BB-50F0-11CF-80BC-0020AF19EE14")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class DataColorCollectionClass : IDataColorCollection, DataColorCollection
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern DataColor Add([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column, [ComAliasName("StdType.OLE_COLOR")] uint Color);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        public virtual extern void Remove([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern DataColor get__Item([MarshalAs(UnmanagedType.Struct)] object Row, [MarshalAs(UnmanagedType.Struct)] object Column);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveAll();
    }
    
    
    // OlectraChart3D.DataLayoutConstants
    public enum DataLayoutConstants
    {
        oc3dDataGrid = 1,
        oc3dDataIrregularGrid = 2,
    }
    
    
    // OlectraChart3D.ErrorConstants
    public enum ErrorConstants
    {
        ocErrorInvalidIndex = 0,
        ocErrorReadOnly = 1,
        ocErrorOutOfRange = 2,
        ocErrorInvalidEnum = 3,
        ocErrorInvalidValue = 4,
        ocErrorNoSuchProperty = 5,
        ocErrorDuplicateValue = 6,
        ocErrorNoSuchItem = 7,
        ocErrorCannotCreateObject = 8,
        ocErrorTypeMismatch = 9,
        ocErrorReadOnlyWhenBound = 10,
        ocErrorBadArrayDimensions = 11,
        ocErrorNotConnected = 12,
        ocErrorInvalidFormat = 13,
        ocErrorDllNotCompatible = 14,
        ocErrorSeriesArrayNotOne = 15,
    }
    
    
    // OlectraChart3D.FormatConstants
    public enum FormatConstants
    {
        oc3dFormatBitmap = 1,
        oc3dFormatMetafile = 2,
        oc3dFormatEnhMetafile = 3,
        oc3dFormatStandardMetafile = 4,
        olBMP = oc3dFormatBitmap,
        olEMF = oc3dFormatEnhMetafile,
    }
    
    
    // OlectraChart3D.IActionMapCollection
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("7DAA7405-93E3-11CF-B9E1-00A024169263")]
    [ComImport]
    public interface IActionMapCollection
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ActionMap Add(short Message, short Modifier, short KeyCode, short Action);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        void Remove(short Message, short Modifier, short KeyCode);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        ActionMap get__Item(short Message, short Modifier, short KeyCode);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveAll();

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reset();
    }
    
    
    // OlectraChart3D.IAxisCollection
    [Guid("10E35F21-4F81-11CF-80BC-0020AF19EE14")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]
    public interface IAxisCollection
    {
        [SpecialName]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        Axis get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    
    
    // OlectraChart3D.IChart3DData
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("F05F4884-5272-11CF-80BC-0020AF19EE14")]
    [ComImport]
    public interface IChart3DData
    {
        [DispId(18)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double get_ColumnDelta(int Column);

        [DispId(18)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_ColumnDelta(int Column, double p1);

        [SpecialName]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(19)]
        double get_Value(int Row, int Column);

        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        void set_Value(int Row, int Column, double p2);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        [DispId(0)]
        double get__Value(int Row, int Column);

        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        void set__Value(int Row, int Column, double p2);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(11)]
        void Smooth(double Weight);

        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DData Copy();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DData CreateShaded(double Sweep, double Rise, double Scale, double Ambient, double Intensity);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(14)]
        Chart3DData CreateSubset(double XStart, double YStart, double XEnd, double YEnd, int NumX, int NumY, InterpolationConstants Method);

        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CopyZArrayIn([MarshalAs(UnmanagedType.Struct)] object vArray);

        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CopyZArrayOut([MarshalAs(UnmanagedType.Struct)] object vArray);

        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int UpdateDataValue(double OldValue, double NewValue);

        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadURL([MarshalAs(UnmanagedType.BStr)] string URLName);
    }
    
    
    // OlectraChart3D.IChartGroup
    [Guid("0BDF1A10-54D2-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [DefaultMember("_ChartType")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IChartGroup
    {
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        RegionConstants CoordToDataCoord(int XPixel, int YPixel, ref double x, ref double y, ref double Z);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(10)]
        void DataCoordToCoord(double x, double y, double Z, ref int XPixel, ref int YPixel);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(11)]
        RegionConstants CoordToDataIndex(int XPixel, int YPixel, ref int Row, ref int Column, ref int Distance);

        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DataIndexToCoord(int Row, int Column, ref int XPixel, ref int YPixel);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(13)]
        double DragZValue(int Row, int Column, int XPixel, int YPixel);

        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double SurfaceValue(double x, double y);

        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Chart3DDataCoordResult CoordToDataCoordObject(int XPixel, int YPixel);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DCoordResult DataCoordToCoordObject(double x, double y, double Z);

        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Chart3DDataIndexResult CoordToDataIndexObject(int XPixel, int YPixel);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(18)]
        Chart3DCoordResult DataIndexToCoordObject(int Row, int Column);
    }
    
    
    // OlectraChart3D.IChartGroupCollection
    [Guid("0BDF1A12-54D2-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IChartGroupCollection
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        ChartGroup get__Item([MarshalAs(UnmanagedType.Struct)] object Index);
    }
    
    
    // OlectraChart3D.IChartLabelCollection
    [Guid("7205ECE0-5B24-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IChartLabelCollection
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ChartLabel Add();

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName]
        ChartLabel get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        void RemoveAll();
    }
    
    
    // OlectraChart3D.IContourLevels
    [Guid("7951F674-5749-11CF-80BC-0020AF19EE14")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IContourLevels
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        double get__Value([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [SpecialName]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void set__Value([MarshalAs(UnmanagedType.Struct)] object Index, double p1);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add(double Value);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove(double Value);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        int CalcIndex(double Value);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(8)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);
    }
    
    
    // OlectraChart3D.IContourStyleCollection
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("7951F672-5749-11CF-80BC-0020AF19EE14")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface IContourStyleCollection
    {
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ContourStyle Add([Optional, MarshalAs(UnmanagedType.Struct)] object Before);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(4)]
        bool Remove([MarshalAs(UnmanagedType.Struct)] object Index);

        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CalcIndex([MarshalAs(UnmanagedType.Struct)] object LevelIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        void Reset();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(7)]
        bool Load([MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Save([MarshalAs(UnmanagedType.BStr)] string FileName);

        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [SpecialName]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        ContourStyle get__Item([MarshalAs(UnmanagedType.Struct)] object Index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(10)]
        void RemoveAll();
    }
}
