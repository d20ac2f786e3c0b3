/*
 * Seventeen fill patterns numbered 1 to 17 with no gaps, starting with oc2dFillNone. A cast from
 * 0, or from 18 upward, gives an unnamed value.
 */
namespace OlectraChart2D
{

  public enum FillPatternConstants
  {
    oc2dFillNone = 1,
    oc2dFillSolid = 2,
    oc2dFill25Percent = 3,
    oc2dFill50Percent = 4,
    oc2dFill75Percent = 5,
    oc2dFillHorizontalStripe = 6,
    oc2dFillVerticalStripe = 7,
    oc2dFill45DegreeStripe = 8,
    oc2dFill135DegreeStripe = 9,
    oc2dFillDiagHatched = 10,
    oc2dFillCrossHatched = 11,
    oc2dFillBackwardDiagonal = 12,
    oc2dFillCross = 13,
    oc2dFillDiagonalCross = 14,
    oc2dFillForwardDiagonal = 15,
    oc2dFillHorizontal = 16,
    oc2dFillVertical = 17,
  }
}
