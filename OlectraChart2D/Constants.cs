/*
 * Integer-backed enumerations of the chart control's option values. Each member has an explicit
 * number, and that number, not the name, is what crosses the COM boundary to the control.
 * ScaleConstants is the type of the Scale argument of _DChart2D.DrawToDC and PrintChart. Most of
 * these enums start at 1, so default(T) and an unset field of those types hold 0, which names no
 * member. NumMethodConstants and OriginPlacementConstants start at 0, so their default is a real
 * member.
 */
namespace OlectraChart2D {

    public enum ImageLayoutConstants : int {
        oc2dImageCentered = 1,
        oc2dImageTiled = 2,
        oc2dImageFitted = 3,
        oc2dImageStretched = 4,
        oc2dImageStretchedToWidth = 5,
        oc2dImageStretchedToHeight = 6,
        oc2dImageCropFitted = 7,
    }
    public enum LinePatternConstants : int {
        oc2dLineNone = 1,
        oc2dLineSolid = 2,
        oc2dLineLongDash = 3,
        oc2dLineDotted = 4,
        oc2dLineShortDash = 5,
        oc2dLineLongShortLongDash = 6,
        oc2dLineDashDot = 7,
    }
    /// <summary>
    /// Members are listed out of numeric order: oc2dMarkerDataIndex is 1 and oc2dMarkerDataCoord is
    /// 2, so code must go by the names, not the declaration order.
    /// </summary>
    public enum MarkerMethodConstants : int {
        oc2dMarkerDataCoord = 2,
        oc2dMarkerDataIndex = 1,
    }
    public enum NumMethodConstants : int {
        oc2dNumPrecision = 0,
        oc2dNumRound = 1,
    }
    /// <summary>
    /// The six members cover every ordering of value, sign and currency, numbered 1 to 6.
    /// OrderPercentSignValueConstants below follows the same pattern with percent in place of
    /// currency.
    /// </summary>
    public enum OrderCurrencySignValueConstants : int {
        oc2docsvValueSignCurrency = 1,
        oc2docsvSignValueCurrency = 2,
        oc2docsvValueCurrencySign = 3,
        oc2docsvSignCurrencyValue = 4,
        oc2docsvCurrencyValueSign = 5,
        oc2docsvCurrencySignValue = 6,
    }
    public enum OrderPercentSignValueConstants : int {
        oc2dopsvValueSignPercent = 1,
        oc2dopsvSignValuePercent = 2,
        oc2dopsvValuePercentSign = 3,
        oc2dopsvSignPercentValue = 4,
        oc2dopsvPercentValueSign = 5,
        oc2dopsvPercentSignValue = 6,
    }
    public enum OrderSignValueConstants : int {
        oc2dosvValueSign = 1,
        oc2dosvSignValue = 2,
    }
    public enum OrientationConstants : int {
        oc2dOrientVertical = 1,
        oc2dOrientHorizontal = 2,
    }
    public enum OriginPlacementConstants : int {
        oc2dOriginAuto = 0,
        oc2dOriginZero = 1,
        oc2dOriginMinimum = 2,
        oc2dOriginMaximum = 3,
    }
    /// <summary>
    /// All members are negative and consecutive, from -100 to -96. Zero is not a member, so a
    /// default RegionConstants value matches none of them.
    /// </summary>
    public enum RegionConstants : int {
        oc2dRegionInChartArea = -100,
        oc2dRegionInLegend = -99,
        oc2dRegionInHeader = -98,
        oc2dRegionInFooter = -97,
        oc2dRegionNone = -96,
    }
    public enum RotationConstants : int {
        oc2dRotateNone = 1,
        oc2dRotate90Degrees = 2,
        oc2dRotate270Degrees = 3,
    }
    public enum ScaleConstants : int {
        oc2dScaleNone = 1,
        oc2dScaleToWidth = 2,
        oc2dScaleToHeight = 3,
        oc2dScaleToFit = 4,
        oc2dScaleToMax = 5,
    }
    public enum ShadingConstants : int {
        oc2dShadingColor = 1,
        oc2dShadingDithered = 2,
        oc2dShadingNone = 3,
    }
    public enum ShapeConstants : int {
        oc2dShapeNone = 1,
        oc2dShapeDot = 2,
        oc2dShapeBox = 3,
        oc2dShapeTriangle = 4,
        oc2dShapeDiamond = 5,
        oc2dShapeStar = 6,
        oc2dShapeVerticalLine = 7,
        oc2dShapeHorizontalLine = 8,
        oc2dShapeCross = 9,
        oc2dShapeCircle = 10,
        oc2dShapeSquare = 11,
    }
    public enum SortOrderConstants : int {
        oc2dSortOrderAscending = 1,
        oc2dSortOrderDescending = 2,
        oc2dSortOrderNone = 3,
    }
    public enum ThresholdConstants : int {
        oc2dThresholdSliceCutoff = 1,
        oc2dThresholdPercentile = 2,
    }
    public enum TimeUnitConstants : int {
        oc2dTimeSeconds = 1,
        oc2dTimeMinutes = 2,
        oc2dTimeHours = 3,
        oc2dTimeDays = 4,
        oc2dTimeWeeks = 5,
        oc2dTimeMonths = 6,
        oc2dTimeYears = 7,
    }
}
