/*
 * Declares the typed shapes the 2D chart wrapper and the program work through. Chart2D joins
 * _DChart2D with the events interface, and most object interfaces are empty markers. The populated
 * ones form two paths: ChartArea.Axes.Item(index).Title.Text for axis titles, and
 * ChartGroupCollection.Item(index).Data for series points.
 */
namespace OlectraChart2D
{
	// The control's coclass interface and the objects it hands out, each with the members that
	// the AxChart2D wrapper and the program use. Parameterized properties are get_/set_ methods,
	// as in the other interfaces here.

	public enum ActionConstants : int
	{
	}

	public interface _DChart2DEvents_Event
	{
	}

	public interface Chart2D : _DChart2D, _DChart2DEvents_Event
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

	public interface IDataCursor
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
	}

	public interface ChartGroupCollection
	{
		ChartGroup Item(object Index);
	}

	public interface ChartGroup
	{
		Chart2DData Data { get; }
	}

	/// <summary>
	/// Points are addressed by series, then point index. set_NumPoints sizes a series, and
	/// get_x/set_x and get_y/set_y read and write one coordinate of one point, for example get_y(0,
	/// 3) for the fourth point of the first series.
	/// </summary>
	public interface Chart2DData
	{
		int get_NumPoints(int Series);
		void set_NumPoints(int Series, int p1);
		double get_x(int Series, int Point);
		void set_x(int Series, int Point, double p2);
		double get_y(int Series, int Point);
		void set_y(int Series, int Point, double p2);
	}

	public interface ActionMapCollection
	{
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

	public interface ChartStyleCollection
	{
	}

	public interface ChartStyle
	{
	}

	public interface LabelCollection
	{
	}

	public interface Label
	{
	}

	public interface MarkerCollection
	{
	}

	public interface Marker
	{
	}

	public interface StringCollection
	{
	}

	public interface TimeScale
	{
	}

	public interface ValueLabelCollection
	{
	}

	public interface ValueLabel
	{
	}

	public interface Chart2DCoordResult
	{
	}

	public interface Chart2DDataCoordResult
	{
	}

	public interface Chart2DDataIndexResult
	{
	}

	public interface Chart2DCheckNewPointsResult
	{
	}
}
