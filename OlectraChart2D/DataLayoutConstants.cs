/*
 * Names two data layouts numbered 1 and 2. The default value 0 matches neither.
 */
namespace OlectraChart2D
{

  public enum DataLayoutConstants
  {
    oc2dDataArray = 1,
    oc2dDataGeneral = 2,
  }
}
