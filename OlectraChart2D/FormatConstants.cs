/*
 * Four image formats numbered 1 to 4. The default value 0 has no name.
 */
namespace OlectraChart2D
{

  public enum FormatConstants
  {
    oc2dFormatBitmap = 1,
    oc2dFormatMetafile = 2,
    oc2dFormatEnhMetafile = 3,
    oc2dFormatStandardMetafile = 4,
  }
}
