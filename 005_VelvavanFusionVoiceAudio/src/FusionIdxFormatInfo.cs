/*
 * Maps a format index from 0 to 6 to a codec, a sample rate and a bits-per-sample value by reading
 * three parallel tables at that same index.
 */
using System;

using Velvavan.Audio;

namespace Velvavan.FusionVoice.Audio
{
    public static class FusionIdxFormatInfo
    {
        public static void GetAudioFormatInfoFromFusionIndex(int index, out AudioCodec codec, out int samplesPerSecond, out int bitsPerSample)
        {
            // This check runs before any table is indexed, so an index outside 0 to 6 raises an
            // out-of-range exception and no output is assigned.
            if (index < 0 || index > 6)
            {
                throw new ArgumentOutOfRangeException("Audio format index was out of range");
            }
            AudioCodec[] fusCodecs = new AudioCodec[] { AudioCodec.GSM, AudioCodec.GSM, AudioCodec.G711, AudioCodec.G711, 
                                                        AudioCodec.PCM, AudioCodec.PCM, AudioCodec.PCM };
            // For example, index 5 gives PCM, 11025 Hz, 8 bits, and index 0 gives GSM, 6000 Hz,
            // 4 bits.
            int[] fusRates = new int[] { 6000, 8000, 6000, 8000, 8000, 11025, 8000 };
            int[] fusBits = new int[] { 4, 4, 8, 8, 8, 8, 8 };

            codec = fusCodecs[index];
            samplesPerSecond = fusRates[index];
            bitsPerSample = fusBits[index];
        }
    }
}
