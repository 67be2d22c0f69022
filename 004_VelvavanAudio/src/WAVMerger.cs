using System;
using System.IO;

namespace Velvavan.Audio
{
    /// <summary>
    /// Insert, overlay and delete using a temp file for the tail instead of shifting data within
    /// the target.
    /// </summary>
    public static class WAVMerger
    {
        private const int SAFEBYTESIZE = 32768;

        /// <summary>
        /// Merges the insertion file into the target  wav file at the specified offset (in bytes).
        /// </summary>
        /// <param name="targetFileName"></param>
        /// <param name="insertionFileName"></param>
        /// <param name="insertOffset"></param>
        /// <param name="deleteInsertFile"></param>
        /// <returns></returns>
        public static long MergeAudioFiles(string targetFileName, string insertionFileName, long insertOffset, bool deleteInsertFile)
        {
            //
            // Validate all the sizes, throw good errors, don't blindly do file moves
            //

            //
            // 1.  Open and read wav file headers from both files.
            //     Bomb out with exception if sample-rate, compression, and bits per sample do not exactly match.
            //

            WAVReader wavInsert, wavTarget;
            long audioLengthInserted = 0;
            var tempFileName = "";

            if (!File.Exists(targetFileName))
            {
                throw new ArgumentException("Target file does not exist");
            }
            if (!File.Exists(insertionFileName))
            {
                throw new ArgumentException("Insertion file does not exist");
            }
            if (insertOffset < 0)
            {
                throw new ArgumentException("Insertion offset must be greater than zero");
            }

            wavInsert = new WAVReader(insertionFileName);
            wavInsert.Read();
            wavTarget = new WAVReader(targetFileName);
            wavTarget.Read();

            // Channel count is not compared, only codec, bit depth and sample rate.
            if (wavInsert.CompressionCode != wavTarget.CompressionCode)
            {
                throw new ApplicationException("Compression codes must match to perform merge");
            }
            if (wavInsert.BitsPerSample != wavTarget.BitsPerSample)
            {
                throw new ApplicationException("Bits-per-sample must match to perform merge");
            }
            if (wavInsert.SampleRate != wavTarget.SampleRate)
            {
                throw new ApplicationException("Sample-rate must match to perform merge");
            }
            if (insertOffset > wavTarget.DataLength)
            {
                insertOffset = wavTarget.DataLength;
            }

            using (var stream = File.Open(targetFileName, FileMode.Open, FileAccess.ReadWrite))
            {
                stream.Seek(wavTarget.DataOffset + insertOffset, SeekOrigin.Begin);	// beginning of insert offset

                // When the insert point is inside the audio, everything from it to the end of the
                // data is saved to a temp file. The target is then truncated there in any case.
                if (wavTarget.DataLength - insertOffset > 0)
                {
                    tempFileName = Path.GetTempFileName();
                    var safeBytes = new byte[SAFEBYTESIZE];

                    // 2.  Copy the endcap data (wavTarget.DataLength - insertOffset) from wavTarget to a temp file.
                    //
                    using (var tempStream = File.Open(tempFileName, FileMode.Open, FileAccess.Write))
                    {
                        // Only the data chunk is saved; any chunks after the data are dropped by
                        // the truncation.
                        for (int i = 0; i < wavTarget.DataLength - insertOffset; i += SAFEBYTESIZE)
                        {
                            if ((wavTarget.DataLength - insertOffset - i) < SAFEBYTESIZE)       // uneven equals (data length less insert pos) less total_bytes_read
                            {
                                stream.Read(safeBytes, 0, (int)(wavTarget.DataLength - insertOffset - i));
                                tempStream.Write(safeBytes, 0, (int)(wavTarget.DataLength - insertOffset - i));
                            }
                            else
                            {
                                stream.Read(safeBytes, 0, SAFEBYTESIZE);
                                tempStream.Write(safeBytes, 0, SAFEBYTESIZE);
                            }
                        }
                    }
                }
                //
                // 3.  Truncate the file at wavTarget.DataOffset + insertOffset
                //
                stream.SetLength(wavTarget.DataOffset + insertOffset);

                //
                // 4.  Write insert audio into file for wavInsert.DataLength bytes.
                //
                stream.Seek(0, SeekOrigin.End);
                using (var insertionStream = File.Open(insertionFileName, FileMode.Open, FileAccess.Read))
                {
                    insertionStream.Seek(wavInsert.DataOffset, SeekOrigin.Begin);
                    var safeBytes = new byte[SAFEBYTESIZE];
                    for (int i = 0; i < wavInsert.DataLength; i += SAFEBYTESIZE)
                    {
                        if ((wavInsert.DataLength - i) < SAFEBYTESIZE)
                        {
                            insertionStream.Read(safeBytes, 0, (int)(wavInsert.DataLength - i));
                            stream.Write(safeBytes, 0, (int)(wavInsert.DataLength - i));
                        }
                        else
                        {
                            insertionStream.Read(safeBytes, 0, SAFEBYTESIZE);
                            stream.Write(safeBytes, 0, SAFEBYTESIZE);
                        }
                    }
                }
                //
                // 5.  Write data from tempfile to end of wavTarget.
                //
                if (File.Exists(tempFileName))
                {
                    using (var tempStream = File.Open(tempFileName, FileMode.Open, FileAccess.Read))
                    {
                        var safeBytes = new byte[SAFEBYTESIZE];
                        for (int i = 0; i < wavTarget.DataLength - insertOffset; i += SAFEBYTESIZE)
                        {
                            if ((wavTarget.DataLength - insertOffset - i) < SAFEBYTESIZE)       // uneven equals (data length less insert pos) less total_bytes_read
                            {
                                tempStream.Read(safeBytes, 0, (int)(wavTarget.DataLength - insertOffset - i));
                                stream.Write(safeBytes, 0, (int)(wavTarget.DataLength - insertOffset - i));
                            }
                            else
                            {
                                tempStream.Read(safeBytes, 0, SAFEBYTESIZE);
                                stream.Write(safeBytes, 0, SAFEBYTESIZE);
                            }
                        }
                    }
                    File.Delete(tempFileName);
                }
                stream.Seek(4, SeekOrigin.Begin);
                // The file now ends with the data, so RIFF size is the file length less 8.
                stream.Write(BitConverter.GetBytes((int)(stream.Length - 8)), 0, 4);		// fix RIFF chunk size
                stream.Seek(wavTarget.DataOffset - 4, SeekOrigin.Begin);  // back up 4 bytes from the beginning of data
                // New data size is the sum of both data lengths, e.g. 1000 + 500 gives 1500.
                stream.Write(BitConverter.GetBytes((wavTarget.DataLength + wavInsert.DataLength)), 0, 4);   // fix data chunk size
                stream.Flush();
            }

            audioLengthInserted = wavInsert.DataLength;
            if (deleteInsertFile == true && File.Exists(insertionFileName))
            {
                File.Delete(insertionFileName);
            }

            return audioLengthInserted;
        }

        /// <summary>
        /// Overlays the overlay file at the specified offset (in bytes against the 
        /// targetFileName).  If the overall length of the 
        /// target file is increased if there is not enough space from the
        /// offset until the end of the file to accomodate the overlay.
        /// </summary>
        /// <param name="targetFileName"></param>
        /// <param name="overlayFileName"></param>
        /// <param name="overlayOffset"></param>
        /// <param name="deleteOverlayFile"></param>
        /// <returns></returns>
        public static long OverlayAudioFiles(string targetFileName, string overlayFileName, long overlayOffset, bool deleteOverlayFile)
        {
            //
            // Validate all the sizes, throw good errors, don't blindly do file moves
            //
            WAVReader wavOverlay, wavTarget;
            long overlayLength;
            var safeBytes = new byte[SAFEBYTESIZE];

            if (!File.Exists(targetFileName))
            {
                throw new ArgumentException("Target file does not exist");
            }
            if (!File.Exists(overlayFileName))
            {
                throw new ArgumentException("Insertion file does not exist");
            }
            if (overlayOffset < 0)
            {
                throw new ArgumentException("Insertion offset must be greater than zero");
            }

            wavOverlay = new WAVReader(overlayFileName);
            wavOverlay.Read();
            wavTarget = new WAVReader(targetFileName);
            wavTarget.Read();

            if (wavOverlay.CompressionCode != wavTarget.CompressionCode)
            {
                throw new ApplicationException("Compression codes must match to perform merge");
            }
            if (wavOverlay.BitsPerSample != wavTarget.BitsPerSample)
            {
                throw new ApplicationException("Bits-per-sample must match to perform merge");
            }
            if (wavOverlay.SampleRate != wavTarget.SampleRate)
            {
                throw new ApplicationException("Sample-rate must match to perform merge");
            }
            if (overlayOffset > wavTarget.DataLength)
            {
                overlayOffset = wavTarget.DataLength;
            }

            using (var targetStream = File.Open(targetFileName, FileMode.Open, FileAccess.ReadWrite))
            {
                // The overlay writes over the target starting at the offset and may extend past
                // its end.
                targetStream.Seek(wavTarget.DataOffset + overlayOffset, SeekOrigin.Begin); // beginning of insert offset
                using (var overlayStream = File.Open(overlayFileName, FileMode.Open, FileAccess.Read))
                {
                    overlayStream.Seek(wavOverlay.DataOffset, SeekOrigin.Begin);		// seek past the wav header
                    for (int i = 0; i < wavOverlay.DataLength; i += SAFEBYTESIZE)
                    {
                        if ((wavOverlay.DataLength - i) < SAFEBYTESIZE)
                        {
                            overlayStream.Read(safeBytes, 0, (int)(wavOverlay.DataLength - i));
                            targetStream.Write(safeBytes, 0, (int)(wavOverlay.DataLength - i));
                        }
                        else
                        {
                            overlayStream.Read(safeBytes, 0, SAFEBYTESIZE);
                            targetStream.Write(safeBytes, 0, SAFEBYTESIZE);
                        }
                    }
                }
                // Headers are rewritten only when the overlay ran past the old data end; otherwise
                // the sizes are unchanged.
                if (wavTarget.DataLength < wavOverlay.DataLength + overlayOffset)
                {
                    // Any chunks after the data, partly overwritten now, are dropped as in
                    // MergeAudioFiles, so the file ends with the data.
                    targetStream.SetLength(targetStream.Position);
                    targetStream.Seek(4, SeekOrigin.Begin);
                    targetStream.Write(BitConverter.GetBytes((int)(targetStream.Length - 8)), 0, 4);		// fix RIFF chunk size

                    targetStream.Seek(wavTarget.DataOffset - 4, SeekOrigin.Begin);  // back up 4 bytes from the beginning of data
                    // New data size is the overlay end, e.g. offset 800 plus 500 bytes gives 1300.
                    targetStream.Write(BitConverter.GetBytes((overlayOffset + wavOverlay.DataLength)), 0, 4);   // fix data chunk size
                }
                targetStream.Flush();
            }

            overlayLength = wavOverlay.DataLength;
            if (deleteOverlayFile && File.Exists(overlayFileName))
            {
                File.Delete(overlayFileName);
            }

            return overlayLength;
        }

        /// <summary>
        /// Deletes a block of audio from the .wav target file.
        /// </summary>
        /// <param name="targetFileName"></param>
        /// <param name="start"></param>
        /// <param name="end"></param>
        public static void DeleteBlock(string targetFileName, long start, long end)
        {
            var tempFileName = "";
            WAVReader wavTarget;
            var safeBytes = new byte[SAFEBYTESIZE];

            if (!File.Exists(targetFileName))
            {
                throw new ArgumentException("Target file must exist to delete block");
            }
            if (start < 0)
            {
                throw new ArgumentException("Starting byte must be greater than or equal to zero");
            }
            if (start >= end)
            {
                throw new ArgumentException("Starting byte must be less than ending byte");
            }

            wavTarget = new WAVReader(targetFileName);
            wavTarget.Read();
            if (end > wavTarget.DataLength)
            {
                end = wavTarget.DataLength;
            }
            // An odd block length is made even by moving the start forward one byte, keeping
            // 16-bit sample boundaries intact when the start is even.
            if ((end - start) % 2 == 1)
            {
                start++;
            }

            using (var stream = File.Open(targetFileName, FileMode.Open, FileAccess.ReadWrite))
            {
                stream.Seek(wavTarget.DataOffset + end, SeekOrigin.Begin);
                // The audio after the block is saved to a temp file before the target is truncated
                // at the block start.
                if (wavTarget.DataLength - end > 0)
                {
                    tempFileName = Path.GetTempFileName();
                    using (var tempStream = File.Open(tempFileName, FileMode.Open, FileAccess.Write))
                    {
                        for (int i = 0; i < wavTarget.DataLength - end; i += SAFEBYTESIZE)
                        {
                            if ((wavTarget.DataLength - end - i) < SAFEBYTESIZE)
                            {
                                stream.Read(safeBytes, 0, (int)(wavTarget.DataLength - end - i));
                                tempStream.Write(safeBytes, 0, (int)(wavTarget.DataLength - end - i));
                            }
                            else
                            {
                                stream.Read(safeBytes, 0, SAFEBYTESIZE);
                                tempStream.Write(safeBytes, 0, SAFEBYTESIZE);
                            }
                        }
                    }
                }
                // Truncation also drops any chunks after the data chunk.
                stream.SetLength(wavTarget.DataOffset + start);

                stream.Seek(0, SeekOrigin.End);
                if (File.Exists(tempFileName))
                {
                    using (var tempStream = File.Open(tempFileName, FileMode.Open, FileAccess.Read))
                    {
                        for (int i = 0; i < wavTarget.DataLength - end; i += SAFEBYTESIZE)
                        {
                            if ((wavTarget.DataLength - end - i) < SAFEBYTESIZE)
                            {
                                tempStream.Read(safeBytes, 0, (int)(wavTarget.DataLength - end - i));
                                stream.Write(safeBytes, 0, (int)(wavTarget.DataLength - end - i));
                            }
                            else
                            {
                                tempStream.Read(safeBytes, 0, SAFEBYTESIZE);
                                stream.Write(safeBytes, 0, SAFEBYTESIZE);
                            }
                        }
                    }
                    File.Delete(tempFileName);
                }

                stream.Seek(4, SeekOrigin.Begin);
                stream.Write(BitConverter.GetBytes((int)(stream.Length - 8)), 0, 4);        // fix RIFF chunk size

                stream.Seek(wavTarget.DataOffset - 4, SeekOrigin.Begin);    // back up 4 bytes from the beginning of data
                // New data size is the old length less the removed block, e.g. 1000 less bytes 200
                // to 400 gives 800.
                stream.Write(BitConverter.GetBytes((wavTarget.DataLength - (end - start))), 0, 4);     // fix data chunk size

                stream.Flush();
            }
        }
    }
}
