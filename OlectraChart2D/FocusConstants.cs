/*
 * Three focus choices numbered 1 to 3. CoordToDataIndex takes this type, while
 * CoordToDataIndexObject takes the same choice as a short.
 */
namespace OlectraChart2D
{

  public enum FocusConstants
  {
    oc2dFocusX = 1,
    oc2dFocusY = 2,
    oc2dFocusXY = 3,
  }
}
