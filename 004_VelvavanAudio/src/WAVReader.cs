/*
 * Walks the RIFF chunks of a WAV file to fill in format fields and the offset and length of its
 * audio data. Create it with a path, then call Read; until then every property is zero. The file
 * is opened through a helper that retries up to ten times, pausing 100 ms between tries. If
 * several fmt or data chunks exist, the last one read wins.
 */
using System;
using System.IO;
using System.Text;
using System.Threading;

namespace Velvavan.Audio
{
	public class WAVReader
	{
		private bool _read;
		public string FileName { get; private set; }
		public ushort CompressionCode { get; private set; }
		public ushort ChannelCount { get; private set; }
		public uint SampleRate { get; private set; }
		public uint AvgBytesPerSecond { get; private set; }
		public ushort BlockAlign { get; private set; }
		public ushort BitsPerSample { get; private set; }
		public uint DataOffset { get; private set; }
		public uint DataLength { get; private set; }

		public WAVReader	(string filename)
		{
			this.FileName = filename;
		}

		public void Read	()
		{
			var reader = this.AquireBinaryReader();
			reader.BaseStream.Seek(8, SeekOrigin.Begin);
			var riffType = new UTF8Encoding(false).GetString(reader.ReadBytes(4));
			if (riffType != "WAVE")
			{
				throw new ArgumentException(String.Format("Invalid WAV file (RIFF type is not WAVE):{0}", riffType));
			}
			// The bound leaves at least 8 bytes for a chunk header before a chunk is read.
			for (var pos = 12u; pos < reader.BaseStream.Length - 7;)
			{
				reader.BaseStream.Seek(pos, SeekOrigin.Begin);
				var chunkId = new UTF8Encoding(false).GetString(reader.ReadBytes(4));
				var size = reader.ReadUInt32();
				switch (chunkId.ToUpper().Trim())
				{
					// "fmt " becomes "FMT" once uppercased and trimmed.
					case "FMT":
						this.CompressionCode = reader.ReadUInt16();
						this.ChannelCount = reader.ReadUInt16();
						this.SampleRate = reader.ReadUInt32();
						this.AvgBytesPerSecond = reader.ReadUInt32();
						this.BlockAlign = reader.ReadUInt16();
						this.BitsPerSample = reader.ReadUInt16();
						break;
					case "DATA":
						// The length is clamped to the bytes actually present. For a 1000-byte
						// file with data at 36 declaring 2000, it becomes 956.
						this.DataLength = (uint)Math.Min(size, reader.BaseStream.Length - (pos + 8L));
						this.DataOffset = pos + 8;
						break;
				}
				var next = (long)pos + 8 + size + (size & 1);
				// An odd-sized chunk is followed by a pad byte. Chunk walking stops rather than
				// wrapping when the next position no longer fits in a uint.
				if (next > uint.MaxValue)
				{
					break;
				}
				pos = (uint)next;
			}
			// Closing the reader also closes the file stream it wraps.
			reader.Close();
			this._read = true;

		}

		private BinaryReader	AquireBinaryReader	()
		{
			if(!File.Exists(this.FileName))
				throw new ArgumentException("FusionWAV can not read a file that doesn't exist");

			BinaryReader ret = null;
			for (var i = 0; i < 10; i++)
			{
				if (i > 0)
				{
					Thread.Sleep(100);
				}
				try
				{
					var fileStream = File.OpenRead(this.FileName);
					ret = new BinaryReader(fileStream);
				}
				catch
				{
					continue;
				}
				break;
			}
			// After ten failed attempts this returns null.
			return ret;
		}
		private BinaryWriter	AquireBinaryWriter	()
		{
			if(!File.Exists(this.FileName))
				throw new ArgumentException("FusionWAV can not read a file that doesn't exist");

			BinaryWriter ret = null;
			for (var i = 0; i < 10; i++)
			{
				if (i > 0)
				{
					Thread.Sleep(100);
				}
				try
				{
					var fileStream = File.OpenWrite(this.FileName);
					ret = new BinaryWriter(fileStream);
				}
				catch
				{
					continue;
				}
				break;
			}
			return ret;
		}
	}
}
