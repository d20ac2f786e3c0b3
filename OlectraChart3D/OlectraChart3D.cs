/*
 * Declares the managed view of a COM charting control's type library. It holds dispatch-only
 * interfaces for three collections and for the control itself, creatable classes for two of those
 * collections, an event interface with one delegate per event, and the integer enums passed to and
 * from those members. No method or property here has a managed body, so each call goes into the
 * COM object, matched by the DispId on the member rather than by its position in the declaration.
 * The collections follow one pattern: Add, Remove, a hidden default accessor under DispId 0, and
 * RemoveAll. Row, column, index and "before" arguments travel as VARIANTs, so the control decides
 * which types and ranges it accepts.
 */
namespace OlectraChart3D {
    /// <summary>
    /// InterfaceType 2 makes this a dispatch-only interface, so calls go through IDispatch by
    /// DispId and not through a vtable. The Guid is the interface identity COM matches against, so
    /// changing it breaks the binding to the control's object. Entries are addressed by a row and
    /// column pair.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [global::System.Runtime.InteropServices.GuidAttribute("022ED8BA-50F0-11CF-80BC-0020AF19EE14")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(2)]
    public interface IDataColorCollection {
        
        /// <summary>
        /// Here Remove is DispId 3 and Add is DispId 4, which is the reverse of the label
        /// collections. Check DispIds per interface and do not copy them across. Both coordinates
        /// are marshaled as VARIANTs (UnmanagedType.Struct on object), so an int, double or string
        /// passes through unchanged and nothing here checks that the pair exists.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Remove([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Row, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Column);
        
        /// <summary>
        /// Color is declared uint to carry the 32-bit OLE_COLOR unchanged. For example, 0x80000005
        /// stays 2147483653 and does not become the negative int -2147483643. The returned
        /// DataColor is the entry the control created for that row and column.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        DataColor Add([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Row, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Column, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_COLOR")] uint Color);
        
        /// <summary>
        /// DispId 0 is the dispatch default member, so a late-bound caller that indexes the
        /// collection with (row, column) reaches this method. TypeLibFunc 64 hides it from browsing
        /// tools. SpecialName and the get_ prefix mark it as the getter of a property named _Item.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(0)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        DataColor get__Item([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Row, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Column);
        
        /// <summary>
        /// Takes no arguments, unlike Remove, which needs a coordinate pair for each entry.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveAll();
    }
    
    /// <summary>
    /// Has the same four operations as the color collection but is keyed by one VARIANT index. Here
    /// Add is DispId 3 and Remove is DispId 4.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [global::System.Runtime.InteropServices.GuidAttribute("2DC4A1F6-5CB3-11CF-80BC-0020AF19EE14")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(2)]
    public interface ILabelCollection {
        
        /// <summary>
        /// Text is sent as a BSTR. Before carries OptionalAttribute, so a C# caller may pass only
        /// the text, and the argument then goes out as a missing value. When supplied, it is a
        /// VARIANT whose meaning is read by the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        Label Add([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Text, [global::System.Runtime.InteropServices.OptionalAttribute(), global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Before);
        
        /// <summary>
        /// Index is a VARIANT, so either a number or a string compiles. Which forms are valid is
        /// decided by the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Remove([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// This is the default member (DispId 0) and is hidden (TypeLibFunc 64), so late-bound
        /// indexing of a label collection lands here with the single Index VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        Label get__Item([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Uses DispId 6, the same as RemoveAll in the other two collection interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveAll();
    }
    
    /// <summary>
    /// Dispatch-only interface for labels that pair a numeric value with text, with the same DispId
    /// layout as ILabelCollection.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [global::System.Runtime.InteropServices.GuidAttribute("2DC4A1FA-5CB3-11CF-80BC-0020AF19EE14")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(2)]
    public interface IValueLabelCollection {
        
        /// <summary>
        /// Value is a plain double, not a VARIANT, so it must be numeric at the call site, for
        /// example Add(2.5, "Mid"). Text is marshaled as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        ValueLabel Add(double Value, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// Index is a VARIANT and not the double given to Add, so the control decides what it
        /// refers to.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Remove([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Default member under DispId 0, hidden from browsers. Late-bound indexing of this
        /// collection calls it with one VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [global::System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        ValueLabel get__Item([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Takes no arguments. DispId 6 matches the other collections' RemoveAll.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveAll();
    }
    
    /// <summary>
    /// Members are numbered 1 to 7, so default(ImageLayoutConstants), which is 0, names no member.
    /// A field of this type left unset holds that unnamed 0 and is passed on as 0.
    /// </summary>
    public enum ImageLayoutConstants {
        
        oc3dImageCentered = 1,
        
        oc3dImageTiled = 2,
        
        oc3dImageFitted = 3,
        
        oc3dImageStretched = 4,
        
        oc3dImageStretchedToWidth = 5,
        
        oc3dImageStretchedToHeight = 6,
        
        oc3dImageCropFitted = 7,
    }
    
    /// <summary>
    /// Has only the values 1 and 2. A zero from an unset field matches neither spline kind.
    /// </summary>
    public enum InterpolationConstants {
        
        oc3dInterpolateLinearSpline = 1,
        
        oc3dInterpolateCubicSpline = 2,
    }
    
    /// <summary>
    /// TypeLibType 2 marks the class as creatable. Writing new LabelCollectionClass() asks COM to
    /// create the object whose CLSID is this Guid, which differs from the ILabelCollection
    /// interface Guid. ClassInterfaceType.None means no extra class interface is generated, so only
    /// the listed interfaces are exposed.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("2DC4A1F7-5CB3-11CF-80BC-0020AF19EE14")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(2)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class LabelCollectionClass : ILabelCollection, LabelCollection {
        
        /// <summary>
        /// The method is extern with InternalCall and has no managed body, so the runtime forwards
        /// the call to the COM object. It repeats ILabelCollection.Add with the same DispId and
        /// marshaling, so calls through the class and through the interface reach the same dispatch
        /// entry.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Label Add([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text, [global::System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Before);
        
        /// <summary>
        /// Same DispId 4 and VARIANT Index as the interface declaration. Any change here must be
        /// mirrored there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Remove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// The class copy of the hidden default member under DispId 0. Its signature must keep
        /// matching ILabelCollection.get__Item.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern Label get__Item([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Same DispId 6 as ILabelCollection.RemoveAll.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAll();
    }
    
    /// <summary>
    /// Has two values, 1 and 2. Zero is unnamed.
    /// </summary>
    public enum LegendTypeConstants {
        
        oc3dLegendTypeStepped = 1,
        
        oc3dLegendTypeContinuous = 2,
    }
    
    /// <summary>
    /// Runs sequentially from 1 to 7.
    /// </summary>
    public enum LinePatternConstants {
        
        /// <summary>
        /// The "none" pattern is 1, not 0, so a zero-initialised field does not mean no line.
        /// </summary>
        oc3dLineNone = 1,
        
        oc3dLineSolid = 2,
        
        oc3dLineLongDash = 3,
        
        oc3dLineDotted = 4,
        
        oc3dLineShortDash = 5,
        
        oc3dLineLongShortLongDash = 6,
        
        oc3dLineDashDot = 7,
    }
    
    /// <summary>
    /// Has the values 1 and 2. A zero value is neither orientation.
    /// </summary>
    public enum OrientationConstants {
        
        oc3dOrientVertical = 1,
        
        oc3dOrientHorizontal = 2,
    }
    
    /// <summary>
    /// The values are 1, 2 and 4, powers of two rather than a sequence. Because there is no Flags
    /// attribute, (PlaneConstants)3 (XY | XZ) compiles but prints as "3". Whether such combinations
    /// are accepted is up to the control.
    /// </summary>
    public enum PlaneConstants {
        
        oc3dXYPlane = 1,
        
        oc3dXZPlane = 2,
        
        /// <summary>
        /// Skips 3 and jumps to 4, which keeps each plane on its own bit.
        /// </summary>
        oc3dYZPlane = 4,
    }
    
    /// <summary>
    /// Only 0 and 100 are named, so an unset PreviewMethod value reads as oc3dPreviewCube. Values
    /// in between have no member name.
    /// </summary>
    public enum PreviewMethodConstants {
        
        oc3dPreviewCube = 0,
        
        oc3dPreviewFull = 100,
    }
    
    /// <summary>
    /// All values are negative and consecutive, from -100 to -96. Zero is not among them.
    /// </summary>
    public enum RegionConstants {
        
        oc3dRegionInChartArea = -100,
        
        oc3dRegionInLegend = -99,
        
        oc3dRegionInHeader = -98,
        
        oc3dRegionInFooter = -97,
        
        oc3dRegionNone = -96,
    }
    
    /// <summary>
    /// Used as the Scale argument of DrawToDC and PrintChart. Values run from 1 to 5, and 0 is
    /// unnamed.
    /// </summary>
    public enum ScaleConstants {
        
        oc3dScaleNone = 1,
        
        oc3dScaleToWidth = 2,
        
        oc3dScaleToHeight = 3,
        
        oc3dScaleToFit = 4,
        
        oc3dScaleToMax = 5,
    }
    
    /// <summary>
    /// Seventeen values run from 0 to 16, so default(StrokeFontConstants) is oc3dCyrillicComplex
    /// and not an unnamed value.
    /// </summary>
    public enum StrokeFontConstants {
        
        oc3dCyrillicComplex = 0,
        
        oc3dGothicEnglish = 1,
        
        oc3dGothicGerman = 2,
        
        oc3dGothicItalian = 3,
        
        oc3dGreekComplex = 4,
        
        oc3dGreekComplexSmall = 5,
        
        oc3dGreekSimplex = 6,
        
        oc3dItalicComplex = 7,
        
        oc3dItalicComplexSmall = 8,
        
        oc3dItalicTriplex = 9,
        
        oc3dRomanComplex = 10,
        
        oc3dRomanComplexSmall = 11,
        
        oc3dRomanDuplex = 12,
        
        oc3dRomanSimplex = 13,
        
        oc3dRomanTriplex = 14,
        
        oc3dScriptComplex = 15,
        
        oc3dScriptSimplex = 16,
    }
    
    /// <summary>
    /// A creatable COM class like LabelCollectionClass. new ValueLabelCollectionClass() creates the
    /// object whose CLSID is this Guid, and its members repeat IValueLabelCollection with identical
    /// DispIds.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("2DC4A1FB-5CB3-11CF-80BC-0020AF19EE14")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(2)]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ValueLabelCollectionClass : IValueLabelCollection, ValueLabelCollection {
        
        /// <summary>
        /// The double Value and BSTR Text are marshaled the same way as IValueLabelCollection.Add.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ValueLabel Add(double Value, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// Index is a VARIANT here as well, not the double used by Add.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Remove([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Class copy of the hidden default member, DispId 0.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(64)]
        [System.Runtime.CompilerServices.SpecialName]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ValueLabel get__Item([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// Takes no arguments, DispId 6.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAll();
    }
    
    /// <summary>
    /// Zero is oc3dZoneContours, so an unset value selects contours, and 1 selects cells.
    /// </summary>
    public enum ZoneMethodConstants {
        
        oc3dZoneContours = 0,
        
        oc3dZoneCells = 1,
    }
    
    /// <summary>
    /// The control's own dispatch-only interface. It holds methods for refreshing, loading and
    /// saving, drawing, printing, clipboard and image export, plus properties that return the
    /// chart's sub-objects. Most of the output methods return bool, so callers should check the
    /// result and not assume success.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [global::System.Runtime.InteropServices.GuidAttribute("3D931501-4601-11CF-80B2-0020AF19EE14")]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(2)]
    public interface _DChart3D {
        
        /// <summary>
        /// DispId -550 is the standard OLE DISPID_REFRESH, so containers that call the stock
        /// refresh reach this method.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-550)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Refresh();
        
        /// <summary>
        /// FileName is sent as a BSTR. The bool result is the control's report of whether the load
        /// worked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool Load([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Mirrors Load with the same BSTR file name and bool result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool Save([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Action takes an ActionConstants value, and XCoord and YCoord are plain ints giving the
        /// point the action applies to.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CallAction(global::OlectraChart3D.ActionConstants Action, int XCoord, int YCoord);
        
        /// <summary>
        /// Hdc is a device-context handle carried in an int. Format and Scale pick the output kind
        /// and fitting mode, and Left, Top, Width and Height give the target rectangle in that
        /// context.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool DrawToDC(int Hdc, global::OlectraChart3D.FormatConstants Format, global::OlectraChart3D.ScaleConstants Scale, int Left, int Top, int Width, int Height);
        
        /// <summary>
        /// Takes the same Format, Scale and rectangle arguments as DrawToDC but no Hdc.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool PrintChart(global::OlectraChart3D.FormatConstants Format, global::OlectraChart3D.ScaleConstants Scale, int Left, int Top, int Width, int Height);
        
        /// <summary>
        /// Format selects the clipboard representation. The bool result reports the outcome.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CopyToClipboard(global::OlectraChart3D.FormatConstants Format);
        
        /// <summary>
        /// Writes to a named file in the given Format. Compare the dedicated JPEG and PNG methods
        /// below.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool DrawToFile([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, global::OlectraChart3D.FormatConstants Format);
        
        /// <summary>
        /// Element is a short. Pair this method with IsChartEditorElementVisible to read back the
        /// state it sets.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool ShowChartEditorElement(short Element, bool Show);
        
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsChartEditorElementVisible(short Element);
        
        /// <summary>
        /// Like Load, but the source is a URL string. The bool result reports success.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool LoadURL([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string URLName);
        
        /// <summary>
        /// Quality is an int, and no range is enforced on this side. GrayScale, OptimizeCompression
        /// and ProgressiveJpeg are separate switches.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveImageAsJpeg([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, int Quality, bool GrayScale, bool OptimizeCompression, bool ProgressiveJpeg);
        
        /// <summary>
        /// Interlace is the only encoding option for PNG output.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool SaveImageAsPng([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, bool Interlace);

        /// <summary>
        /// DispId -552 is the standard OLE DISPID_ABOUTBOX used by containers for the About
        /// command.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();

        /// <summary>
        /// A read-write flag exposed by the control. What batching defers is decided inside the
        /// control.
        /// </summary>
        bool IsBatched { get; set; }

        bool IsDoubleBuffered { get; set; }

        /// <summary>
        /// Header and Footer both return a Title, so they share one set of title members.
        /// </summary>
        global::OlectraChart3D.Title Header { get; }

        global::OlectraChart3D.Title Footer { get; }

        global::OlectraChart3D.Legend Legend { get; }

        global::OlectraChart3D.Border Border { get; }

        global::OlectraChart3D.Interior Interior { get; }

        global::OlectraChart3D.ChartArea ChartArea { get; }

        /// <summary>
        /// The property is get-only, so callers change the groups through the returned collection
        /// and not by replacing it.
        /// </summary>
        global::OlectraChart3D.ChartGroupCollection ChartGroups { get; }

        int ErrorOffset { get; set; }

        global::OlectraChart3D.ChartLabelCollection ChartLabels { get; }

        global::OlectraChart3D.ActionMapCollection ActionMaps { get; }

        /// <summary>
        /// Uses PreviewMethodConstants, whose only named values are 0 (cube) and 100 (full).
        /// </summary>
        global::OlectraChart3D.PreviewMethodConstants PreviewMethod { get; set; }

        /// <summary>
        /// A window handle carried in an int, readable and writable.
        /// </summary>
        int hWnd { get; set; }

        bool AllowUserChanges { get; set; }

        /// <summary>
        /// Returned as a plain object, so members on it can only be reached late-bound.
        /// </summary>
        object ChartDispatch { get; }

        /// <summary>
        /// A read-write string path.
        /// </summary>
        string DataPath { get; set; }
    }
    
    /// <summary>
    /// The event source interface, which the control calls into. Click through Error use the
    /// standard stock-event DispIds -600 to -608. ModifyEnd through Repaint use 1 to 6. Several
    /// events pass ref parameters, so a value a handler assigns is carried back to the control.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.InterfaceTypeAttribute(2)]
    [global::System.Runtime.InteropServices.GuidAttribute("3D931502-4601-11CF-80B2-0020AF19EE14")]
    public interface _DChart3DEvents {
        
        /// <summary>
        /// DispId -600 is the standard DISPID_CLICK.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-600)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Click();
        
        /// <summary>
        /// DispId -601 is the standard DISPID_DBLCLICK.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-601)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DblClick();
        
        /// <summary>
        /// DispId -608 is the standard error event. Description and CancelDisplay are ref, so a
        /// handler can rewrite the text or set CancelDisplay and both travel back. Scode is
        /// marshaled as an HRESULT in an int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-608)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Error(short Number, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string Description, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Error)] int Scode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);
        
        /// <summary>
        /// KeyCode is ref, so a handler can replace the key code before the control continues.
        /// Shift is passed by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-602)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyDown(ref short KeyCode, short Shift);
        
        /// <summary>
        /// KeyAscii is ref for the same reason, so a handler can change the character.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-603)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyPress(ref short KeyAscii);
        
        [System.Runtime.InteropServices.DispIdAttribute(-604)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void KeyUp(ref short KeyCode, short Shift);
        
        /// <summary>
        /// x and y are pixel coordinates (OLE_XPOS_PIXELS and OLE_YPOS_PIXELS) in ints. Button and
        /// Shift are shorts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-605)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);
        
        [System.Runtime.InteropServices.DispIdAttribute(-606)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);
        
        [System.Runtime.InteropServices.DispIdAttribute(-607)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);
        
        /// <summary>
        /// ModifyEnd has DispId 1 and ModifyStart has DispId 2, so do not infer the firing order
        /// from DispIds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ModifyEnd();
        
        /// <summary>
        /// IsOK is ref, so a handler's assignment goes back to the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ModifyStart(ref bool IsOK);
        
        /// <summary>
        /// All three rotations and IsOK are ref, so a handler can adjust the angles it receives,
        /// for example setting XRotation from 45.0 to 30.0, or set IsOK.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void View3DModify(ref double XRotation, ref double YRotation, ref double ZRotation, ref bool IsOK);
        
        /// <summary>
        /// ScaleFactor, both shifts and IsOK are ref, so a handler can overwrite them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ViewportModify(ref double ScaleFactor, ref double HorizontalShift, ref double VerticalShift, ref bool IsOK);
        
        /// <summary>
        /// Width and Height are passed by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Resize(int Width, int Height);
        
        /// <summary>
        /// Hdc is an OLE_HANDLE held in an int, together with the rectangle being repainted.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Repaint([global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of COM exports. Each one matches the
    /// _DChart3DEvents method named by its suffix parameter for parameter, including ref and
    /// marshaling attributes.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ClickEventHandler();

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_DblClickEventHandler();

    /// <summary>
    /// Keeps the BSTR, Error and ref markings of the Error event, so Description and CancelDisplay
    /// stay writable by a handler.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ErrorEventHandler(short Number, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] ref string Description, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Error)] int Scode, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string HelpFile, int HelpContext, ref bool CancelDisplay);

    /// <summary>
    /// KeyCode stays ref, matching the KeyDown event.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_KeyPressEventHandler(ref short KeyAscii);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ModifyEndEventHandler();

    /// <summary>
    /// IsOK stays ref, matching the ModifyStart event.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ModifyStartEventHandler(ref bool IsOK);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_MouseDownEventHandler(short Button, short Shift, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_MouseMoveEventHandler(short Button, short Shift, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_MouseUpEventHandler(short Button, short Shift, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_XPOS_PIXELS")] int x, [global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_YPOS_PIXELS")] int y);

    /// <summary>
    /// Keeps the OLE_HANDLE alias on Hdc, as in the Repaint event.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_RepaintEventHandler([global::System.Runtime.InteropServices.ComAliasNameAttribute("StdType.OLE_HANDLE")] int Hdc, int Left, int Top, int Width, int Height);

    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ResizeEventHandler(int Width, int Height);

    /// <summary>
    /// All four parameters stay ref, matching View3DModify.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_View3DModifyEventHandler(ref double XRotation, ref double YRotation, ref double ZRotation, ref bool IsOK);

    /// <summary>
    /// All four parameters stay ref, matching ViewportModify.
    /// </summary>
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DChart3DEvents_ViewportModifyEventHandler(ref double ScaleFactor, ref double HorizontalShift, ref double VerticalShift, ref bool IsOK);
}
