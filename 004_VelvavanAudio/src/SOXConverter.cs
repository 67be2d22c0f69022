/*
 * Makes a temporary copy of a WAV file, cuts the copy off right after its data chunk and patches
 * the RIFF size field, then runs the external converter at the given path to write a mono, 8000
 * Hz, 8-bit file under a new name with a GUID suffix. Errors while trimming or launching the
 * process are swallowed. Success is judged afterwards only by whether the temporary copy is gone
 * and the target file exists. The caller gets the target path and owns that file.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Text;

namespace Velvavan.Audio
{
    public static class SOXConverter
    {
        /// <summary>
        /// Converts an 8kHz, 32bit PCM .wav file into a WAVEpcm 8kHz file.  This routine strips any data in the header 
        /// beyond the datachunk, if it exists in the original.
        /// </summary>
        /// <param name="filename"></param>
        /// <returns></returns>
        public static string ConvertPCM8x8(string filename, string soxpath)
        {
            // The suffixes are appended to the full name, so "a.wav" becomes "a.wav_temp.wav".
            // File.Copy sits outside the try, so an existing leftover copy makes it throw.
            var sourceFilename = string.Format("{0}_temp.wav", filename);
            var targetFilename = string.Format("{0}_{1}.wav", filename, Guid.NewGuid().ToString());

            File.Copy(filename, sourceFilename);
            try
            {
                using (var fileStream = File.Open(sourceFilename, FileMode.Open, FileAccess.ReadWrite))
                {
                    var binaryReader = new BinaryReader(fileStream);
                    uint dataEnd = 0;
                    // Chunk walking starts at 12, just past the 4-byte RIFF id, the 4-byte size
                    // and the 4-byte form type.
                    for (uint pos = 12; pos < binaryReader.BaseStream.Length;)
                    {
                        binaryReader.BaseStream.Seek(pos, SeekOrigin.Begin);
                        var chunkId = new UTF8Encoding(false).GetString(binaryReader.ReadBytes(4));
                        var size = binaryReader.ReadUInt32();

                        switch (chunkId.ToUpper().Trim())
                        {
                            case "DATA":
                                // Data starting at 36 with size 1000 gives dataEnd 1044. The sum
                                // is computed as a long and clamped so it cannot wrap.
                                dataEnd = (uint)Math.Min((long)pos + 8 + size, uint.MaxValue);
                                break;
                        }
                        if (dataEnd != 0)
                        {
                            break;
                        }

                        // The next chunk position is computed as a long so that a huge size ends
                        // the walk instead of wrapping to a smaller position.
                        var next = (long)pos + 8 + size;
                        if (next > uint.MaxValue)
                        {
                            break;
                        }
                        pos = (uint)next;
                    }
                    var binaryWriter = new BinaryWriter(fileStream);

                    // The file is truncated only when bytes follow the data chunk. Zero means no
                    // data chunk was found.
                    if (dataEnd > 0 && dataEnd < fileStream.Length)
                    {
                        fileStream.SetLength(dataEnd);
                        binaryWriter.Seek(4, SeekOrigin.Begin);
                        // The RIFF size excludes its own 8-byte header, so a 1044-byte file gets
                        // 1036.
                        binaryWriter.Write(dataEnd - 8);
                    }
                }
            }
            catch
            {   }
            try
            {
                var startInfo = new ProcessStartInfo(soxpath, "\"" + sourceFilename + "\" -c 1 -r 8000 -b 8 \"" + targetFilename + "\"");
                startInfo.WindowStyle = ProcessWindowStyle.Hidden;
                var convert = Process.Start(startInfo);
                // Blocking here ensures the target file check below sees the finished output.
                convert.WaitForExit();      // we don't want to return before we get the results.
            }
            catch
            {   }
            File.Delete(sourceFilename);
            if (File.Exists(sourceFilename))
            {
                throw new ApplicationException("Error deleting temporary file during conversion");
            }
            if (!File.Exists(targetFilename))
            {
                throw new ApplicationException("Error converting file.");
            }

            return targetFilename;
        }
    }
}
