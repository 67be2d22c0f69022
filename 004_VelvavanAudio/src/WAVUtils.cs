using System;
using System.IO;

namespace Velvavan.Audio
{
	public static class WAVUtils
	{
		/// <summary>
		/// Copy buffer of 512 KiB, used for both shifting the tail and copying the inserted audio.
		/// </summary>
		private const long BUFFERSIZE = 524288;

		/// <summary>
		/// Merges the insertion file into the target wav file at the specified offset (in bytes).
		/// If the overlay flag is set to 'true', the audio is overlaid at the offset.  If the flag is set
		/// to 'false', the target file is enlarged and the audio is inserted.
		/// </summary>
		/// <param name="targetFilename">The target filename between which the insert/overlay is performed</param>
		/// <param name="insertionFilename">The insertion filename, from which the audio is read </param>
		/// <param name="insertOffset">The offset at which to insert/overlay the audio</param>
		/// <param name="deleteInsertionFile"></param>
		/// <param name="overlay"></param>
		/// <returns></returns>
		public static long MergeAudioFiles	(string targetFilename, string insertionFilename, long insertOffset, bool deleteInsertionFile, bool overlay)
		{
			///////////////////////////////////////////
			// Assume that ALL arguments are correct on entry
			//
			var result = 0L;
			// Both headers are parsed before any writing, so an invalid WAV throws while the
			// target is still untouched.
			var wavReader = new WAVReader(targetFilename);
			var wavInsertReader = new WAVReader(insertionFilename);
			var fileInfo = new FileInfo(targetFilename);
			var fileInfoInsert = new FileInfo(insertionFilename);
			var buffer = new byte[BUFFERSIZE];

			// Captured before the file is enlarged; the backward shift loop needs the original
			// length as its starting point.
			var targetFileLength = fileInfo.Length;

			wavReader.Read();
			wavInsertReader.Read();

			// Offsets past the end of the audio are clamped so the insert or overlay lands at the
			// end of the data chunk.
			insertOffset = Math.Min(insertOffset, wavReader.DataLength);

			using (var stream = fileInfo.Open(FileMode.Open, FileAccess.ReadWrite))
			{
				result = wavReader.DataLength;
				// An overlay that ends past the current data grows the file only by the overhang,
				// and any bytes after the data chunk move to the new end of the file.
				if ((overlay == true) && ((insertOffset + wavInsertReader.DataLength) > wavReader.DataLength))
				{
					var lengthIncrease = (insertOffset + wavInsertReader.DataLength) - wavReader.DataLength;
					var trailingBytes = Math.Max(
						stream.Length - (wavReader.DataOffset + wavReader.DataLength),
						0);
					var restOfFileData = new byte[trailingBytes];
					// The new data length is the insert end, e.g. data 1000, offset 800, insert
					// 500 gives 1300.
					result = wavReader.DataLength + lengthIncrease;
					stream.SetLength(stream.Length + lengthIncrease);
					if (trailingBytes > 0)
					{
						stream.Seek(wavReader.DataOffset + wavReader.DataLength, SeekOrigin.Begin);
						stream.Read(restOfFileData, 0, (int)trailingBytes);
						stream.Seek((stream.Length) - trailingBytes, SeekOrigin.Begin);
						stream.Write(restOfFileData, 0, (int)trailingBytes);
					}
				}
				else if (overlay == false)
				{
					result = wavReader.DataLength + wavInsertReader.DataLength;
					// The file is enlarged first so the shifted tail has room to be written past
					// the old end.
					stream.SetLength(stream.Length + wavInsertReader.DataLength);
					var bytesRead = BUFFERSIZE;
					// The tail is shifted back to front, so each chunk is read before a later
					// write can cover it; copying forward would overwrite unread data.
					var insertPosition = wavReader.DataOffset + insertOffset;
					for (var position = targetFileLength - BUFFERSIZE;
							(position + BUFFERSIZE) > insertPosition;
							position -= BUFFERSIZE)
					{
						// The final partial chunk is trimmed so bytes before the insert position are
						// never moved.
						if (position < insertPosition)
						{
							bytesRead = (position + BUFFERSIZE) - insertPosition;
							bytesRead = Math.Min(bytesRead, targetFileLength - insertPosition);
							position = insertPosition;
						}
						if (bytesRead == 0)
						{
							break;
						}
						stream.Seek(position, SeekOrigin.Begin);
						stream.Read(buffer, 0, (int)bytesRead);
						stream.Seek((position + wavInsertReader.DataLength), SeekOrigin.Begin);
						stream.Write(buffer, 0, (int)bytesRead);
					}
				}

				using (var insertStream = fileInfoInsert.Open(FileMode.Open, FileAccess.Read))
				{
					for (var copied = 0L;
							copied < wavInsertReader.DataLength;
							copied += BUFFERSIZE)
					{
						// The inserted audio is copied chunk by chunk from its data chunk into the
						// gap (insert) or over existing audio (overlay).
						var offsetTo = wavReader.DataOffset + insertOffset + copied;
						var offsetFrom = wavInsertReader.DataOffset + copied;
						var bytesToRead = (copied + BUFFERSIZE) > wavInsertReader.DataLength	? wavInsertReader.DataLength - copied
																										: BUFFERSIZE;
						insertStream.Seek(offsetFrom, SeekOrigin.Begin);
						insertStream.Read(buffer, 0, (int)bytesToRead);
						stream.Seek(offsetTo, SeekOrigin.Begin);
						stream.Write(buffer, 0, (int)bytesToRead);
					}
					insertStream.Close();
				}
				stream.Seek(4, SeekOrigin.Begin);
				// RIFF size counts everything after the 8-byte RIFF id and size field.
				stream.Write(BitConverter.GetBytes(stream.Length - 8), 0, 4);   // fix RIFF chunk size in bytes 4 thru 7
				stream.Seek(wavReader.DataOffset - 4, SeekOrigin.Begin);
				// The data chunk size field sits in the 4 bytes just before the data.
				stream.Write(BitConverter.GetBytes(result), 0, 4);     // fix data chunk size
				stream.Flush();
				stream.Close();
			}

			if ((deleteInsertionFile == true) && File.Exists(insertionFilename) == true)
			{
				File.Delete(insertionFilename);
			}

			// Returns the length of the inserted audio in bytes, not the new total length.
			return wavInsertReader.DataLength;
		}

		/// <summary>
		/// Deletes a block of audio from the wav file.
		/// </summary>
		/// <param name="targetFileName">The target filename from which to delete the block</param>
		/// <param name="start">The beginning offset (in bytes) of the block</param>
		/// <param name="end">The ending offset (in bytes) of the block</param>
		public static void DeleteBlock(string targetFileName, long start, long end)
		{
			///////////////////////////////////////////
			// Assume that ALL arguments are correct on entry
			//

			var wavReader = new WAVReader(targetFileName);
			var fileInfo = new FileInfo(targetFileName);
			wavReader.Read();
			start = Math.Min(start, wavReader.DataLength);
			using (var stream = fileInfo.Open(FileMode.Open, FileAccess.ReadWrite))
			{
				var restOfData = stream.Length - (wavReader.DataOffset + end);

				if (restOfData > 0)
				{
					var buffer = new byte[restOfData];
					stream.Seek(wavReader.DataOffset + end, SeekOrigin.Begin);
					stream.Read(buffer, 0, (int)restOfData);
					stream.Seek(wavReader.DataOffset + start, SeekOrigin.Begin);
					stream.Write(buffer, 0, (int)restOfData);
				}

				stream.SetLength(stream.Length - (end - start));
				stream.Seek(4, SeekOrigin.Begin);
				stream.Write(BitConverter.GetBytes(stream.Length - 8), 0, 4);   // fix RIFF chunk size in bytes 4 thru 7
				stream.Seek(wavReader.DataOffset - 4, SeekOrigin.Begin);    // back up 4 bytes from the beginning of data
				stream.Write(BitConverter.GetBytes(wavReader.DataLength - (end - start)), 0, 4);     // fix data chunk size
				stream.Flush();
				stream.Close();
			}
		}

		/// <summary>
		/// Creates and writes a header to an empty .wav file of duration 0 and 
		/// the specified encoding
		/// </summary>
		/// <param name="fileName">The empty file where the header is written</param>
		/// <param name="formatTag">This is an enumerated form of the AudioFormatTags</param>
		/// <param name="channels">The number of channels, 1 for mono and 2 for stereo</param>
		/// <param name="samplesPerSec">The number of samples per second for the audio, 16000, 16kHz, 44800, etc</param>
		/// <param name="avgBytesPerSec">The average bytes per second</param>
		/// <param name="blockAlign"></param>
		/// <param name="bitsPerSample">The number of bits per sample, 16bits, 8bits, 12bits, etc</param>
		public static bool CreateWave(string fileName, ushort formatTag, ushort channels, UInt32 samplesPerSec, UInt32 avgBytesPerSec, ushort blockAlign, UInt32 bitsPerSample)
		{
			try
			{
				// OpenOrCreate does not truncate, so an existing longer file keeps its old bytes
				// after the new header.
				using (var output = new FileStream(fileName, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None))
				{
					using (var writer = new BinaryWriter(output))
					{
						// You may have to refer to the RIFF and WAV spec's for more information to make sense of this
						//
						output.Seek(0, SeekOrigin.Begin);
						writer.Write('R');		//RIFF
						writer.Write('I');
						writer.Write('F');
						writer.Write('F');
						writer.Write(Convert.ToUInt32(0));		//ChunkSize
						writer.Write('W');		//WAVE
						writer.Write('A');
						writer.Write('V');
						writer.Write('E');
						writer.Write('f');		//FMT
						writer.Write('m');
						writer.Write('t');
						writer.Write(' ');
						// The fmt chunk is declared as 20 bytes: the 16 standard bytes plus the
						// extra-size field and the 2 bytes after it.
						writer.Write(Convert.ToUInt32(20));	//SubChunk1Size 20 bytes left after this point
						writer.Write(formatTag);		//Common Compression submitted w/ GSM is 0x0031 and ADPCM is 0x0011
						writer.Write(channels);
						writer.Write(samplesPerSec);
						writer.Write(avgBytesPerSec);	//ByteRate
						writer.Write(blockAlign);
						// Written as a 4-byte value, so this field and the two single bytes that
						// follow fill the remaining 8 of the 20 declared bytes.
						writer.Write(bitsPerSample);
						writer.Write(Convert.ToByte(2));
						writer.Write(Convert.ToByte(0));
						writer.Write('f');		//Fact sub chunk
						writer.Write('a');
						writer.Write('c');
						writer.Write('t');
						// A fact chunk of 4 bytes holds the sample count, which is zero for an
						// empty file.
						writer.Write(Convert.ToUInt32(4));
						double samples = 0;
						writer.Write(Convert.ToUInt32(samples));
						writer.Write('d');		//Start of DATA Sub chunk
						writer.Write('a');
						writer.Write('t');
						writer.Write('a');
						writer.Write(Convert.ToUInt32(0));		//SubChunk2Size
						output.Seek(4, SeekOrigin.Begin);
						// The RIFF size is patched to the whole file length after the header is
						// written.
						writer.Write(Convert.ToUInt32(output.Length));
						writer.Flush();
						output.Close();
					}
				}
				return true;
			}
			catch { }
			return false;
		}
	}
}
