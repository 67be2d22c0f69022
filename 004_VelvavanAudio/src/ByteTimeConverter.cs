namespace Velvavan.Audio
{
    /// <summary>
    /// Conversions assume a constant byte rate of samplesPerSecond * bitsPerSample / 8; the codec
    /// argument is not used in either direction.
    /// </summary>
    public static class ByteTimeConverter
    {
        /// <summary>
        /// Converts a time (in seconds) of audio to total number of bytes
        /// needed to contain the audio data, given the specified codec
        /// and settings.
        /// </summary>
        /// <param name="time"></param>
        /// <param name="codec"></param>
        /// <param name="samplesPerSecond"></param>
        /// <param name="bitsPerSample"></param>
        /// <returns></returns>
        public static long ConvertTimeToBytes(double time, AudioCodec codec, int samplesPerSecond, int bitsPerSample)
        {
            // The result is truncated toward zero, so 1.5 s at 8000 Hz and 16 bits gives 1.5 *
            // 16000 = 24000 bytes, and any fraction of a byte is dropped.
            return (long)(time * ((samplesPerSecond) * 1.0 * bitsPerSample / 8));
        }

        /// <summary>
        /// Converts a number of bytes to their equivalent number of seconds 
        /// of audio using the specified codec and settings.
        /// </summary>
        /// <param name="bytes"></param>
        /// <param name="codec"></param>
        /// <param name="samplesPerSecond"></param>
        /// <param name="bitsPerSample"></param>
        /// <returns></returns>
        public static double ConvertBytesToTime(long bytes, AudioCodec codec, int samplesPerSecond, int bitsPerSample)
        {
            // A zero sample rate or bit depth makes the divisor zero, so the result is infinity or
            // NaN rather than an exception.
            return bytes / (samplesPerSecond * 1.0 * bitsPerSample / 8);
        }
    }
}
