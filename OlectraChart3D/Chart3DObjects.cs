namespace OlectraChart3D
{
    // The control's coclass interface and the objects it hands out, each with the members that
    // the AxChart3D wrapper and the program use. Parameterized properties are get_/set_ methods,
    // as in the other interfaces here.

    public enum ActionConstants
    {
    }

    public interface _DChart3DEvents_Event
    {
    }

    public interface Chart3D : _DChart3D, _DChart3DEvents_Event
    {
    }

    public interface Title
    {
        string Text { get; set; }
    }

    public interface Legend
    {
    }

    public interface Border
    {
    }

    public interface Interior
    {
    }

    public interface ChartArea
    {
        AxisCollection Axes { get; }
    }

    public interface AxisCollection
    {
        Axis Item(object Index);
    }

    public interface Axis
    {
        Title Title { get; }
        AxisBound Max { get; }
        AxisBound Min { get; }
    }

    // An axis end: its own Value, or the default taken from the data while IsDefault is set.
    public interface AxisBound
    {
        bool IsDefault { get; set; }
        double Value { get; set; }
    }

    public interface ChartGroupCollection
    {
        ChartGroup Item(object Index);
    }

    public interface ChartGroup
    {
        Chart3DData ElevationData { get; }
    }

    public interface Chart3DData
    {
        int RowCount { get; set; }
        int ColumnCount { get; set; }
        double get_Value(int Row, int Column);
        void set_Value(int Row, int Column, double p2);
    }

    public interface ActionMapCollection
    {
        ActionMap Add(short Message, short Modifier, short KeyCode, short Action);
        void RemoveAll();
    }

    public interface ActionMap
    {
    }

    public interface ChartLabelCollection
    {
    }

    public interface ChartLabel
    {
    }

    public interface LabelCollection
    {
    }

    public interface Label
    {
    }

    public interface ValueLabelCollection
    {
    }

    public interface ValueLabel
    {
    }

    public interface DataColorCollection
    {
    }

    public interface DataColor
    {
    }

    public interface ContourStyleCollection
    {
    }

    public interface ContourStyle
    {
    }

    public interface ContourLevels
    {
    }

    public interface Chart3DCoordResult
    {
    }

    public interface Chart3DDataCoordResult
    {
    }

    public interface Chart3DDataIndexResult
    {
    }
}
