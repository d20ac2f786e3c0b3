/*
 * Three display states numbered 1 to 3. A zeroed value matches none of them.
 */
namespace OlectraChart2D
{

  public enum DisplayConstants
  {
    oc2dDisplayShow = 1,
    oc2dDisplayHide = 2,
    oc2dDisplayExclude = 3,
  }
}
