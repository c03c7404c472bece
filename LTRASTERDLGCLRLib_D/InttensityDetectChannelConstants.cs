/*
 * Channel selectors: red, green and blue are separate bits, and master is zero.
 */
namespace LTRASTERDLGCLRLib_D
{
  public enum InttensityDetectChannelConstants
  {IDB_CHANNEL_MASTER=0,IDB_CHANNEL_RED=1,IDB_CHANNEL_GREEN=16,IDB_CHANNEL_BLUE=256}
}
