/*
 * Error codes numbered 0 to 15 with no gaps. Unlike every other enum here, the default value 0 is
 * a named member, ocErrorInvalidIndex.
 */
namespace OlectraChart2D
{

  public enum ErrorConstants
  {
    ocErrorInvalidIndex = 0,
    ocErrorReadOnly = 1,
    ocErrorOutOfRange = 2,
    ocErrorInvalidEnum = 3,
    ocErrorInvalidValue = 4,
    ocErrorNoSuchProperty = 5,
    ocErrorDuplicateValue = 6,
    ocErrorNoSuchItem = 7,
    ocErrorCannotCreateObject = 8,
    ocErrorTypeMismatch = 9,
    ocErrorReadOnlyWhenBound = 10,
    ocErrorBadArrayDimensions = 11,
    ocErrorNotConnected = 12,
    ocErrorInvalidFormat = 13,
    ocErrorDllNotCompatible = 14,
    ocErrorSeriesArrayNotOne = 15,
  }
}
