/*
 * Exercises the Velvavan.Audio WAV tools against small PCM files built on disk. Audio makes
 * recognisable byte patterns, Wav wraps them in a RIFF/WAVE file with optional LIST chunks before
 * or after the data, and Data cuts the audio back out at the offsets WAVReader reports. Each test
 * edits a file with WAVMerger, WAVUtils or SOXConverter. It then compares the extracted audio, the
 * file length and the bytes at computed offsets with what the edit should leave. xUnit makes a new
 * instance for each test, so each test gets its own directory, which Dispose deletes with its
 * contents.
 */
using System;
using System.IO;
using System.Linq;
using System.Text;
using Velvavan.Audio;
using Xunit;

namespace Velvavan.Audio.Tests
{
    public class VelvavanAudioTests : IDisposable
    {
        /// <summary>
        /// The "N" format gives 32 hex digits without hyphens, so each instance gets a separate
        /// directory name.
        /// </summary>
        private readonly string _dir = Path.Combine(Path.GetTempPath(), "audiotests_" + Guid.NewGuid().ToString("N"));

        public VelvavanAudioTests() { Directory.CreateDirectory(_dir); }

        public void Dispose() { Directory.Delete(_dir, true); }

        private static byte[] Audio(int length, int seed)
        {
            // Byte i is i*7+seed truncated to 8 bits, so seed 1 gives 1, 8, 15, … and wraps past
            // 255. Different seeds keep target, inserted and trailing bytes apart in comparisons.
            return Enumerable.Range(0, length).Select(i => (byte)(i * 7 + seed)).ToArray();
        }

        /// <summary>
        /// Writes four ASCII id bytes, a 32-bit length that counts only the data, the data, and a
        /// zero pad byte when the length is odd, so the next chunk starts on an even offset; 15
        /// bytes take 8+15+1 = 24 on disk.
        /// </summary>
        private static void Chunk(BinaryWriter w, string id, byte[] data)
        {
            w.Write(Encoding.ASCII.GetBytes(id));
            w.Write(data.Length);
            w.Write(data);
            if (data.Length % 2 == 1) w.Write((byte)0);
        }

        // A PCM mono WAV: fmt, an optional chunk before data, data, an optional chunk after it.
        private string Wav(string name, byte[] audio, int rate = 8000, byte[] before = null, byte[] after = null)
        {
            var path = Path.Combine(_dir, name);
            using (var w = new BinaryWriter(File.Create(path)))
            {
                w.Write(Encoding.ASCII.GetBytes("RIFF"));
                // The RIFF size is written as zero first and patched below, once every chunk is
                // written and the total length is known.
                w.Write(0);
                w.Write(Encoding.ASCII.GetBytes("WAVE"));
                var fmt = new MemoryStream();
                var f = new BinaryWriter(fmt);
                // The fmt body is format 1, one channel, rate, byte rate rate*2, block align 2 and
                // 16 bits: 16 bytes. With it, fmt takes 24 bytes and data starts at 12+24+8 = 44
                // when no chunk comes before it.
                f.Write((short)1); f.Write((short)1); f.Write(rate); f.Write(rate * 2); f.Write((short)2); f.Write((short)16);
                Chunk(w, "fmt ", fmt.ToArray());
                if (before != null) Chunk(w, "LIST", before);
                Chunk(w, "data", audio);
                if (after != null) Chunk(w, "LIST", after);
                w.Seek(4, SeekOrigin.Begin);
                // The RIFF size excludes the 8 bytes of the "RIFF" id and the size field itself.
                w.Write((int)w.BaseStream.Length - 8);
            }
            return path;
        }

        private static byte[] Data(string path)
        {
            var reader = new WAVReader(path);
            reader.Read();
            // Slices the raw file at the offset and length the reader reports, so a result only
            // matches if both the header fields and the bytes on disk are right.
            return File.ReadAllBytes(path).Skip((int)reader.DataOffset).Take((int)reader.DataLength).ToArray();
        }

        [Fact]
        public void ByteTimeConverter_ConvertsBothWays()
        {
            // 1.5 s × 8000 samples/s × 16/8 bytes per sample = 24000 bytes, and back again.
            Assert.Equal(24000, ByteTimeConverter.ConvertTimeToBytes(1.5, AudioCodec.PCM, 8000, 16));
            Assert.Equal(1.5, ByteTimeConverter.ConvertBytesToTime(24000, AudioCodec.PCM, 8000, 16));
        }

        [Fact]
        public void WAVReader_ReadsFormatAndDataLocation()
        {
            var reader = new WAVReader(Wav("a.wav", Audio(600, 1), 11025));
            reader.Read();
            Assert.Equal((ushort)AudioCodec.PCM, reader.CompressionCode);
            Assert.Equal((ushort)1, reader.ChannelCount);
            Assert.Equal(11025u, reader.SampleRate);
            Assert.Equal((ushort)16, reader.BitsPerSample);
            Assert.Equal(44u, reader.DataOffset);
            Assert.Equal(600u, reader.DataLength);
            // A path with no file is expected to make Read throw ArgumentException.
            Assert.Throws<ArgumentException>(() => new WAVReader(Path.Combine(_dir, "none.wav")).Read());
        }

        [Fact]
        public void WAVReader_SkipsPadByteOfOddChunk_SoDeleteBlockKeepsTheFile()
        {
            var audio = Audio(600, 1);
            var path = Wav("a.wav", audio, before: Audio(15, 3));
            var reader = new WAVReader(path);
            reader.Read();
            // The 15-byte LIST before data takes 8+15+1 = 24 bytes, so data starts at 68; the
            // reader has to skip the pad byte to land there.
            Assert.Equal(44u + 24u, reader.DataOffset);
            Assert.Equal(600u, reader.DataLength);

            WAVMerger.DeleteBlock(path, 100, 300);
            // Deleting from 100 to 300 removes bytes 100..299. That leaves 600-200 = 400 audio
            // bytes after the 68 bytes in front of them.
            Assert.Equal(44 + 24 + 400, new FileInfo(path).Length);
            Assert.Equal(audio.Take(100).Concat(audio.Skip(300)), Data(path));
        }

        [Fact]
        public void WAVMerger_InsertsAudioAtOffsetAndAtTheEnd()
        {
            var target = Audio(600, 1);
            var insert = Audio(200, 50);
            var path = Wav("t.wav", target);
            var insertPath = Wav("i.wav", insert);
            // Offset 200 puts the insert after the target's first 200 bytes; true is expected to
            // delete the inserted file, as the next assert checks.
            Assert.Equal(200, WAVMerger.MergeAudioFiles(path, insertPath, 200, true));
            Assert.Equal(target.Take(200).Concat(insert).Concat(target.Skip(200)), Data(path));
            Assert.False(File.Exists(insertPath));
            // A 16000 Hz insert into an 8000 Hz target is expected to throw ApplicationException.
            Assert.Throws<ApplicationException>(() => WAVMerger.MergeAudioFiles(path, Wav("r.wav", insert, 16000), 0, false));
            // The 601-byte data is odd, so it is padded and followed by a LIST. Offset 9999 lies
            // past the end and is expected to append, with neither the pad byte nor the LIST
            // ending up inside the audio.
            var odd = Wav("o.wav", Audio(601, 1), after: Audio(10, 9));
            WAVMerger.MergeAudioFiles(odd, Wav("e.wav", insert), 9999, false);
            Assert.Equal(Audio(601, 1).Concat(insert), Data(odd));
        }

        [Fact]
        public void WAVMerger_OverlaysAudioPastTheEnd()
        {
            var target = Audio(600, 1);
            var overlay = Audio(200, 50);
            var path = Wav("t.wav", target);
            // 200 bytes overlaid at 500 overwrite bytes 500..599 and extend the data by 100, to
            // 700.
            WAVMerger.OverlayAudioFiles(path, Wav("o.wav", overlay), 500, false);
            Assert.Equal(target.Take(500).Concat(overlay), Data(path));
            path = Wav("l.wav", target, after: Audio(300, 9));
            WAVMerger.OverlayAudioFiles(path, Wav("o.wav", overlay), 500, false);
            Assert.Equal(target.Take(500).Concat(overlay), Data(path));
            // With a 300-byte LIST after the data, the file is expected to end right after the 700
            // audio bytes, so the trailing chunk is gone.
            Assert.Equal(44 + 700, new FileInfo(path).Length);
        }

        [Fact]
        public void WAVMerger_DeletesBlock()
        {
            var target = Audio(600, 1);
            var path = Wav("t.wav", target);
            WAVMerger.DeleteBlock(path, 100, 300);
            Assert.Equal(target.Take(100).Concat(target.Skip(300)), Data(path));
            // A start after the end is expected to throw ArgumentException.
            Assert.Throws<ArgumentException>(() => WAVMerger.DeleteBlock(path, 300, 100));
        }

        [Fact]
        public void WAVUtils_InsertShorterThanHeader_ShiftsTheAudioNotTheHeader()
        {
            var target = Audio(600, 1);
            var insert = Audio(20, 50);
            var path = Wav("t.wav", target, after: Audio(10, 9));
            // The expected return of 20 equals the insert length here, and the data grows to 620
            // bytes.
            Assert.Equal(20, WAVUtils.MergeAudioFiles(path, Wav("i.wav", insert), 0, false, false));
            Assert.Equal(insert.Concat(target), Data(path));
            WAVUtils.MergeAudioFiles(path, Wav("j.wav", insert), 200, false, false);
            // The second offset counts in the already grown data, whose first 20 bytes are the
            // first insert, so the target splits at 180.
            Assert.Equal(insert.Concat(target.Take(180)).Concat(insert).Concat(target.Skip(180)), Data(path));
            var reader = new WAVReader(path);
            reader.Read();
            Assert.Equal(8000u, reader.SampleRate);
            // The unchanged 8000 Hz rate shows the header was left alone. The trailing LIST's data
            // starts at 44 + 640 audio bytes + 8 bytes of LIST header.
            Assert.Equal(Audio(10, 9), File.ReadAllBytes(path).Skip(44 + 640 + 8).ToArray());
        }

        [Fact]
        public void WAVUtils_OverlayPastTheEnd_MovesTheTrailingChunkWhole()
        {
            var target = Audio(600, 1);
            var overlay = Audio(200, 50);
            var trailer = Audio(10, 9);
            var path = Wav("t.wav", target, after: trailer);
            // The last argument is true here, and the expected result is an overlay: 700 data
            // bytes, the LIST header at 744, its 10 bytes from 752, and 44+700+18 bytes in all.
            WAVUtils.MergeAudioFiles(path, Wav("o.wav", overlay), 500, false, true);
            Assert.Equal(target.Take(500).Concat(overlay), Data(path));
            var bytes = File.ReadAllBytes(path);
            Assert.Equal(44 + 700 + 18, bytes.Length);
            Assert.Equal("LIST", Encoding.ASCII.GetString(bytes, 744, 4));
            Assert.Equal(trailer, bytes.Skip(752).ToArray());
        }

        [Fact]
        public void WAVUtils_DeleteShorterThanHeader_KeepsTrailingChunkLast()
        {
            var target = Audio(600, 1);
            var path = Wav("t.wav", target, after: Audio(10, 9));
            // Removes 20 bytes, so the LIST follows 580 audio bytes and its data sits 8 bytes
            // later.
            WAVUtils.DeleteBlock(path, 100, 120);
            Assert.Equal(target.Take(100).Concat(target.Skip(120)), Data(path));
            Assert.Equal(Audio(10, 9), File.ReadAllBytes(path).Skip(44 + 580 + 8).ToArray());
        }

        [Fact]
        public void WAVUtils_CreateWave_GivesAnEmptyWavThatTakesAudio()
        {
            var path = Path.Combine(_dir, "new.wav");
            // The values match the fmt fields that Wav writes: PCM, one channel, 8000 Hz, 16000
            // bytes/s, block align 2, 16 bits.
            Assert.True(WAVUtils.CreateWave(path, (ushort)AudioCodec.PCM, 1, 8000, 16000, 2, 16));
            var reader = new WAVReader(path);
            reader.Read();
            Assert.Equal(8000u, reader.SampleRate);
            Assert.Equal(0u, reader.DataLength);
            var audio = Audio(400, 5);
            // Merging at offset 0 into the empty data is expected to leave exactly the inserted
            // audio.
            WAVMerger.MergeAudioFiles(path, Wav("i.wav", audio), 0, false);
            Assert.Equal(audio, Data(path));
        }

        [Fact]
        public void SOXConverter_ConvertsTo8kHz8BitMono()
        {
            // 16000 bytes of 16-bit mono at 16 kHz are 8000 samples, or 0.5 s; at 8 kHz with one
            // byte per sample that becomes 4000 bytes, as checked below.
            var source = Wav("s.wav", Audio(16000, 1), 16000, after: Audio(10, 9));
            var target = SOXConverter.ConvertPCM8x8(source, "sox");
            var reader = new WAVReader(target);
            reader.Read();
            Assert.Equal(8000u, reader.SampleRate);
            Assert.Equal((ushort)8, reader.BitsPerSample);
            Assert.Equal((ushort)1, reader.ChannelCount);
            Assert.Equal(4000u, reader.DataLength);
            // After conversion, no "_temp.wav" file is expected beside the source.
            Assert.False(File.Exists(source + "_temp.wav"));
        }
    }
}
