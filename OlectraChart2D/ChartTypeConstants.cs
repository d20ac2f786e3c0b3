/*
 * Lists eleven chart kinds numbered 1 to 11 with no gaps, so the default value 0 names none of
 * them.
 */
namespace OlectraChart2D
{

  public enum ChartTypeConstants
  {
    oc2dTypePlot = 1,
    oc2dTypeBar = 2,
    oc2dTypePie = 3,
    oc2dTypeStackingBar = 4,
    oc2dTypeArea = 5,
    oc2dTypeHiLo = 6,
    oc2dTypeHiLoOpenClose = 7,
    oc2dTypeCandle = 8,
    oc2dTypePolar = 9,
    oc2dTypeRadar = 10,
    oc2dTypeFilledRadar = 11,
  }
}
