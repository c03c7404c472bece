/*
 * Declares one set of bit options per image-effect dialog, and every member is a distinct power of
 * two, so a caller can OR several members of one enum into a single int. Apart from
 * StitchDlgConstants, each enum has AUTOPROCESS = 1 and SHOW_CONTEXTHELP = 2. The other bits keep
 * the same value wherever their names appear: PREVIEW 4, ZOOMLEVEL 8, ONSCREEN 0x10, SHOWEFFECT
 * 0x20, RESET 0x40 and APPLY 0x80. There are no methods and no shared state, only constants whose
 * underlying type is the default int.
 */
namespace LTRASTERDLGIMGEFXLib_D
{
    /// <summary>
    /// Seven bits from 1 to 0x40 with no apply bit, so setting every member gives 0x7F (127).
    /// Members are listed by name rather than by value, which puts ZOOMLEVEL (8) last even though
    /// its value lies between PREVIEW (4) and ONSCREEN (0x10).
    /// </summary>
    public enum LaplacianFilterDlgConstants
    {
        LAPLACIANFILTER_AUTOPROCESS = 1,
        LAPLACIANFILTER_SHOW_CONTEXTHELP = 2,
        LAPLACIANFILTER_SHOW_PREVIEW = 4,
        LAPLACIANFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        LAPLACIANFILTER_SHOW_TOOL_RESET = 0x40,
        LAPLACIANFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        LAPLACIANFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// No [Flags] attribute is applied, so ToString on a combined value such as AUTOPROCESS |
    /// SHOW_PREVIEW (5) prints the number 5, not member names.
    /// </summary>
    public enum LineSegmentFilterDlgConstants
    {
        LINESEGMENTFILTER_AUTOPROCESS = 1,
        LINESEGMENTFILTER_SHOW_CONTEXTHELP = 2,
        LINESEGMENTFILTER_SHOW_PREVIEW = 4,
        LINESEGMENTFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        LINESEGMENTFILTER_SHOW_TOOL_RESET = 0x40,
        LINESEGMENTFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        LINESEGMENTFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// This enum adds SHOW_APPLY at 0x80, the highest bit used in the file, so setting every member
    /// gives 0xFF (255). For example, PREVIEW plus ZOOMLEVEL plus APPLY is 4 | 8 | 0x80 = 140.
    /// </summary>
    public enum MaxFilterDlgConstants
    {
        MAXFILTER_AUTOPROCESS = 1,
        MAXFILTER_SHOW_APPLY = 0x80,
        MAXFILTER_SHOW_CONTEXTHELP = 2,
        MAXFILTER_SHOW_PREVIEW = 4,
        MAXFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        MAXFILTER_SHOW_TOOL_RESET = 0x40,
        MAXFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        MAXFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// These are the same eight values as MaxFilterDlgConstants, but the two types are distinct, so
    /// moving a combined value between them needs an explicit cast through int.
    /// </summary>
    public enum MedianDlgConstants
    {
        MEDIAN_AUTOPROCESS = 1,
        MEDIAN_SHOW_APPLY = 0x80,
        MEDIAN_SHOW_CONTEXTHELP = 2,
        MEDIAN_SHOW_PREVIEW = 4,
        MEDIAN_SHOW_TOOL_ONSCREEN = 0x10,
        MEDIAN_SHOW_TOOL_RESET = 0x40,
        MEDIAN_SHOW_TOOL_SHOWEFFECT = 0x20,
        MEDIAN_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Its bits match MaxFilter and Median one for one, including SHOW_APPLY.
    /// </summary>
    public enum MinFilterDlgConstants
    {
        MINFILTER_AUTOPROCESS = 1,
        MINFILTER_SHOW_APPLY = 0x80,
        MINFILTER_SHOW_CONTEXTHELP = 2,
        MINFILTER_SHOW_PREVIEW = 4,
        MINFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        MINFILTER_SHOW_TOOL_RESET = 0x40,
        MINFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        MINFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// There is no SHOW_APPLY member here, so Enum.IsDefined returns false for 0x80 in this type.
    /// </summary>
    public enum MosaicDlgConstants
    {
        MOSAIC_AUTOPROCESS = 1,
        MOSAIC_SHOW_CONTEXTHELP = 2,
        MOSAIC_SHOW_PREVIEW = 4,
        MOSAIC_SHOW_TOOL_ONSCREEN = 0x10,
        MOSAIC_SHOW_TOOL_RESET = 0x40,
        MOSAIC_SHOW_TOOL_SHOWEFFECT = 0x20,
        MOSAIC_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// This is the full eight-bit set; AUTOPROCESS | SHOW_CONTEXTHELP alone is 3.
    /// </summary>
    public enum MotionBlurDlgConstants
    {
        MOTIONBLUR_AUTOPROCESS = 1,
        MOTIONBLUR_SHOW_APPLY = 0x80,
        MOTIONBLUR_SHOW_CONTEXTHELP = 2,
        MOTIONBLUR_SHOW_PREVIEW = 4,
        MOTIONBLUR_SHOW_TOOL_ONSCREEN = 0x10,
        MOTIONBLUR_SHOW_TOOL_RESET = 0x40,
        MOTIONBLUR_SHOW_TOOL_SHOWEFFECT = 0x20,
        MOTIONBLUR_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Like Mosaic, this enum stops at RESET (0x40).
    /// </summary>
    public enum MultiplyDlgConstants
    {
        MULTIPLY_AUTOPROCESS = 1,
        MULTIPLY_SHOW_CONTEXTHELP = 2,
        MULTIPLY_SHOW_PREVIEW = 4,
        MULTIPLY_SHOW_TOOL_ONSCREEN = 0x10,
        MULTIPLY_SHOW_TOOL_RESET = 0x40,
        MULTIPLY_SHOW_TOOL_SHOWEFFECT = 0x20,
        MULTIPLY_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Its full mask is 0xFF, the same as the other enums that have an APPLY member.
    /// </summary>
    public enum OilifyDlgConstants
    {
        OILIFY_AUTOPROCESS = 1,
        OILIFY_SHOW_APPLY = 0x80,
        OILIFY_SHOW_CONTEXTHELP = 2,
        OILIFY_SHOW_PREVIEW = 4,
        OILIFY_SHOW_TOOL_ONSCREEN = 0x10,
        OILIFY_SHOW_TOOL_RESET = 0x40,
        OILIFY_SHOW_TOOL_SHOWEFFECT = 0x20,
        OILIFY_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Only the two lowest bits have names, so named combinations run from 0 to 3. A value such as
    /// 4 is still legal for the type but matches no member here.
    /// </summary>
    public enum PicturizeDlgConstants
    {
        PICTURIZE_AUTOPROCESS = 1,
        PICTURIZE_SHOW_CONTEXTHELP = 2
    }

    /// <summary>
    /// All eight bits are present, so ZOOMLEVEL | ONSCREEN is 8 | 0x10 = 24.
    /// </summary>
    public enum PixelateDlgConstants
    {
        PIXELATE_AUTOPROCESS = 1,
        PIXELATE_SHOW_APPLY = 0x80,
        PIXELATE_SHOW_CONTEXTHELP = 2,
        PIXELATE_SHOW_PREVIEW = 4,
        PIXELATE_SHOW_TOOL_ONSCREEN = 0x10,
        PIXELATE_SHOW_TOOL_RESET = 0x40,
        PIXELATE_SHOW_TOOL_SHOWEFFECT = 0x20,
        PIXELATE_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum PolarDlgConstants
    {
        POLAR_AUTOPROCESS = 1,
        POLAR_SHOW_APPLY = 0x80,
        POLAR_SHOW_CONTEXTHELP = 2,
        POLAR_SHOW_PREVIEW = 4,
        POLAR_SHOW_TOOL_ONSCREEN = 0x10,
        POLAR_SHOW_TOOL_RESET = 0x40,
        POLAR_SHOW_TOOL_SHOWEFFECT = 0x20,
        POLAR_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Prewitt, Laplacian, LineSegment, Sharpen and ShiftDifference all end at 0x40 with no APPLY
    /// member.
    /// </summary>
    public enum PrewittFilterDlgConstants
    {
        PREWITTFILTER_AUTOPROCESS = 1,
        PREWITTFILTER_SHOW_CONTEXTHELP = 2,
        PREWITTFILTER_SHOW_PREVIEW = 4,
        PREWITTFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        PREWITTFILTER_SHOW_TOOL_RESET = 0x40,
        PREWITTFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        PREWITTFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum PunchDlgConstants
    {
        PUNCH_AUTOPROCESS = 1,
        PUNCH_SHOW_APPLY = 0x80,
        PUNCH_SHOW_CONTEXTHELP = 2,
        PUNCH_SHOW_PREVIEW = 4,
        PUNCH_SHOW_TOOL_ONSCREEN = 0x10,
        PUNCH_SHOW_TOOL_RESET = 0x40,
        PUNCH_SHOW_TOOL_SHOWEFFECT = 0x20,
        PUNCH_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// RadialBlur and RadialWave share the full eight-bit layout.
    /// </summary>
    public enum RadialBlurDlgConstants
    {
        RADIALBLUR_AUTOPROCESS = 1,
        RADIALBLUR_SHOW_APPLY = 0x80,
        RADIALBLUR_SHOW_CONTEXTHELP = 2,
        RADIALBLUR_SHOW_PREVIEW = 4,
        RADIALBLUR_SHOW_TOOL_ONSCREEN = 0x10,
        RADIALBLUR_SHOW_TOOL_RESET = 0x40,
        RADIALBLUR_SHOW_TOOL_SHOWEFFECT = 0x20,
        RADIALBLUR_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum RadialWaveDlgConstants
    {
        RADIALWAVE_AUTOPROCESS = 1,
        RADIALWAVE_SHOW_APPLY = 0x80,
        RADIALWAVE_SHOW_CONTEXTHELP = 2,
        RADIALWAVE_SHOW_PREVIEW = 4,
        RADIALWAVE_SHOW_TOOL_ONSCREEN = 0x10,
        RADIALWAVE_SHOW_TOOL_RESET = 0x40,
        RADIALWAVE_SHOW_TOOL_SHOWEFFECT = 0x20,
        RADIALWAVE_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum RippleDlgConstants
    {
        RIPPLE_AUTOPROCESS = 1,
        RIPPLE_SHOW_APPLY = 0x80,
        RIPPLE_SHOW_CONTEXTHELP = 2,
        RIPPLE_SHOW_PREVIEW = 4,
        RIPPLE_SHOW_TOOL_ONSCREEN = 0x10,
        RIPPLE_SHOW_TOOL_RESET = 0x40,
        RIPPLE_SHOW_TOOL_SHOWEFFECT = 0x20,
        RIPPLE_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Seven bits with a maximum of 127; 0x80 has no name in this type.
    /// </summary>
    public enum SharpenFilterDlgConstants
    {
        SHARPENFILTER_AUTOPROCESS = 1,
        SHARPENFILTER_SHOW_CONTEXTHELP = 2,
        SHARPENFILTER_SHOW_PREVIEW = 4,
        SHARPENFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        SHARPENFILTER_SHOW_TOOL_RESET = 0x40,
        SHARPENFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        SHARPENFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum ShiftDifferenceFilterDlgConstants
    {
        SHIFTDIFFERENCEFILTER_AUTOPROCESS = 1,
        SHIFTDIFFERENCEFILTER_SHOW_CONTEXTHELP = 2,
        SHIFTDIFFERENCEFILTER_SHOW_PREVIEW = 4,
        SHIFTDIFFERENCEFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        SHIFTDIFFERENCEFILTER_SHOW_TOOL_RESET = 0x40,
        SHIFTDIFFERENCEFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        SHIFTDIFFERENCEFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Only four bits are named, 1 through 8, and the members use the prefix SOBELFILTER rather
    /// than the enum's own name. The tool bits 0x10 to 0x40 are absent, so the largest named
    /// combination is 15.
    /// </summary>
    public enum SobelDlgConstants
    {
        SOBELFILTER_AUTOPROCESS = 1,
        SOBELFILTER_SHOW_CONTEXTHELP = 2,
        SOBELFILTER_SHOW_PREVIEW = 4,
        /// <summary>
        /// This is the highest named bit in this enum.
        /// </summary>
        SOBELFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum SpherizeDlgConstants
    {
        SPHERIZE_AUTOPROCESS = 1,
        SPHERIZE_SHOW_APPLY = 0x80,
        SPHERIZE_SHOW_CONTEXTHELP = 2,
        SPHERIZE_SHOW_PREVIEW = 4,
        SPHERIZE_SHOW_TOOL_ONSCREEN = 0x10,
        SPHERIZE_SHOW_TOOL_RESET = 0x40,
        SPHERIZE_SHOW_TOOL_SHOWEFFECT = 0x20,
        SPHERIZE_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// This enum has a single member. Its value 1 is the bit that every other enum here names
    /// AUTOPROCESS, so a value cast over from another dialog's enum would set this option instead.
    /// </summary>
    public enum StitchDlgConstants
    {
        STITCH_NOPAGESETUPONSTART = 1
    }

    /// <summary>
    /// This enum has the full set of eight bits.
    /// </summary>
    public enum SwirlDlgConstants
    {
        SWIRL_AUTOPROCESS = 1,
        SWIRL_SHOW_APPLY = 0x80,
        SWIRL_SHOW_CONTEXTHELP = 2,
        SWIRL_SHOW_PREVIEW = 4,
        SWIRL_SHOW_TOOL_ONSCREEN = 0x10,
        SWIRL_SHOW_TOOL_RESET = 0x40,
        SWIRL_SHOW_TOOL_SHOWEFFECT = 0x20,
        SWIRL_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Like Multiply and Mosaic, it has seven bits and no APPLY member.
    /// </summary>
    public enum UnderlayDlgConstants
    {
        UNDERLAY_AUTOPROCESS = 1,
        UNDERLAY_SHOW_CONTEXTHELP = 2,
        UNDERLAY_SHOW_PREVIEW = 4,
        UNDERLAY_SHOW_TOOL_ONSCREEN = 0x10,
        UNDERLAY_SHOW_TOOL_RESET = 0x40,
        UNDERLAY_SHOW_TOOL_SHOWEFFECT = 0x20,
        UNDERLAY_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// This is the full eight-bit layout; PREVIEW | APPLY is 4 | 0x80 = 132.
    /// </summary>
    public enum UnsharpmaskFilterDlgConstants
    {
        UNSHARPMASKFILTER_AUTOPROCESS = 1,
        UNSHARPMASKFILTER_SHOW_APPLY = 0x80,
        UNSHARPMASKFILTER_SHOW_CONTEXTHELP = 2,
        UNSHARPMASKFILTER_SHOW_PREVIEW = 4,
        UNSHARPMASKFILTER_SHOW_TOOL_ONSCREEN = 0x10,
        UNSHARPMASKFILTER_SHOW_TOOL_RESET = 0x40,
        UNSHARPMASKFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
        UNSHARPMASKFILTER_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum WaveDlgConstants
    {
        WAVE_AUTOPROCESS = 1,
        WAVE_SHOW_APPLY = 0x80,
        WAVE_SHOW_CONTEXTHELP = 2,
        WAVE_SHOW_PREVIEW = 4,
        WAVE_SHOW_TOOL_ONSCREEN = 0x10,
        WAVE_SHOW_TOOL_RESET = 0x40,
        WAVE_SHOW_TOOL_SHOWEFFECT = 0x20,
        WAVE_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Unlike WaveDlgConstants just above, WaveShear has no SHOW_APPLY, so its full mask is 127
    /// while Wave's is 255.
    /// </summary>
    public enum WaveShearDlgConstants
    {
        WAVESHEAR_AUTOPROCESS = 1,
        WAVESHEAR_SHOW_CONTEXTHELP = 2,
        WAVESHEAR_SHOW_PREVIEW = 4,
        WAVESHEAR_SHOW_TOOL_ONSCREEN = 0x10,
        WAVESHEAR_SHOW_TOOL_RESET = 0x40,
        WAVESHEAR_SHOW_TOOL_SHOWEFFECT = 0x20,
        WAVESHEAR_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// Wind follows the eight-bit layout, with APPLY at 0x80.
    /// </summary>
    public enum WindDlgConstants
    {
        WIND_AUTOPROCESS = 1,
        WIND_SHOW_APPLY = 0x80,
        WIND_SHOW_CONTEXTHELP = 2,
        WIND_SHOW_PREVIEW = 4,
        WIND_SHOW_TOOL_ONSCREEN = 0x10,
        WIND_SHOW_TOOL_RESET = 0x40,
        WIND_SHOW_TOOL_SHOWEFFECT = 0x20,
        WIND_SHOW_TOOL_ZOOMLEVEL = 8
    }

    /// <summary>
    /// ZoomBlur and ZoomWave share the same eight bits, ending at APPLY 0x80.
    /// </summary>
    public enum ZoomBlurDlgConstants
    {
        ZOOMBLUR_AUTOPROCESS = 1,
        ZOOMBLUR_SHOW_APPLY = 0x80,
        ZOOMBLUR_SHOW_CONTEXTHELP = 2,
        ZOOMBLUR_SHOW_PREVIEW = 4,
        ZOOMBLUR_SHOW_TOOL_ONSCREEN = 0x10,
        ZOOMBLUR_SHOW_TOOL_RESET = 0x40,
        ZOOMBLUR_SHOW_TOOL_SHOWEFFECT = 0x20,
        ZOOMBLUR_SHOW_TOOL_ZOOMLEVEL = 8
    }

    public enum ZoomWaveDlgConstants
    {
        ZOOMWAVE_AUTOPROCESS = 1,
        ZOOMWAVE_SHOW_APPLY = 0x80,
        ZOOMWAVE_SHOW_CONTEXTHELP = 2,
        ZOOMWAVE_SHOW_PREVIEW = 4,
        ZOOMWAVE_SHOW_TOOL_ONSCREEN = 0x10,
        ZOOMWAVE_SHOW_TOOL_RESET = 0x40,
        ZOOMWAVE_SHOW_TOOL_SHOWEFFECT = 0x20,
        ZOOMWAVE_SHOW_TOOL_ZOOMLEVEL = 8
    }
}
