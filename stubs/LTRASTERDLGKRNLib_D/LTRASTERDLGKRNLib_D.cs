// Stand-in for the LEADTOOLS raster dialog kernel COM library (its interop assembly
// Interop.LTRASTERDLGKRNLib_D), which is not in the repository. A plain managed class with only
// the members the program calls, and the enums that are the types of the dialog properties
// Channel, AntiAliasFilter and EdgeDetectionFilterType. Only the values the program passes are
// listed; the member names are this stand-in's own.
namespace LTRASTERDLGKRNLib_D
{
    /// <summary>
    /// The kernel object the program creates once at start-up and frees on exit.
    /// </summary>
    public interface LEADRasterDlgKrn_D
    {
        short InitDlg(int iFlags);

        short FreeDlg();
    }

    /// <summary>
    /// Nothing to set up or free: the stand-in dialogs (see stubs/ole32) need no kernel.
    /// Both calls report success (0).
    /// </summary>
    public class LEADRasterDlgKrn_DClass : LEADRasterDlgKrn_D
    {
        public virtual short InitDlg(int iFlags)
        {
            return 0;
        }

        public virtual short FreeDlg()
        {
            return 0;
        }
    }

    /// <summary>
    /// Colour channel a dialog works on; 0 is all channels together.
    /// </summary>
    public enum ChannelConstants
    {
        CHANNEL_MASTER = 0,
    }

    /// <summary>
    /// Anti-alias filter type; the program passes 3.
    /// </summary>
    public enum AntiAliasConstants
    {
        ANTIALIAS_TYPE3 = 3,
    }

    /// <summary>
    /// Edge detector filter type; the program passes 257 (0x101).
    /// </summary>
    public enum EdgeDetectorConstants
    {
        EDGEDETECT_FILTER_0101 = 0x101,
    }
}
