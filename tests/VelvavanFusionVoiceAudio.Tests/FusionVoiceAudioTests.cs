/*
 * Exercises the FusionVoice WAV layer: the format table in FusionIdxFormatInfo, FusionWAVReader's
 * reading and rewriting of audio and of the DXML, TXML and IXML chunks, chunk-level editing
 * through WAVFile, and in-memory DataChunk edits. Riff writes chunks in the given order with a pad
 * byte after odd ones. That lets tests put XML or LIST chunks before or after the data and make
 * odd lengths. Most tests edit a file, then reopen it with a new reader or WAVFile. They check
 * that chunk order, contents, the RIFF size and even offsets survive.
 */
using System;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;
using Velvavan.Audio;
using Velvavan.FusionVoice.Audio;
using Velvavan.FusionVoice.Audio.WAV;
using Xunit;

namespace Velvavan.FusionVoice.Audio.Tests
{
    public class FusionVoiceAudioTests : IDisposable
    {
        private readonly string _dir = Path.Combine(Path.GetTempPath(), "fusiontests_" + Guid.NewGuid().ToString("N"));

        public FusionVoiceAudioTests() { Directory.CreateDirectory(_dir); }

        public void Dispose() { Directory.Delete(_dir, true); }

        private static byte[] Audio(int length)
        {
            return Enumerable.Range(0, length).Select(i => (byte)(i * 7 + 1)).ToArray();
        }

        private static byte[] Fmt()
        {
            var fmt = new MemoryStream();
            var f = new BinaryWriter(fmt);
            // The same 16-byte PCM fmt body: mono, 8000 Hz, 16000 bytes/s, block align 2, 16 bits.
            f.Write((short)1); f.Write((short)1); f.Write(8000); f.Write(16000); f.Write((short)2); f.Write((short)16);
            return fmt.ToArray();
        }

        // A RIFF file as a standard writer makes it: each chunk in turn, odd ones with a pad byte.
        private string Riff(string name, params object[] idsAndData)
        {
            var path = Path.Combine(_dir, name);
            using (var w = new BinaryWriter(File.Create(path)))
            {
                w.Write(Encoding.ASCII.GetBytes("RIFF"));
                w.Write(0);
                w.Write(Encoding.ASCII.GetBytes("WAVE"));
                // Arguments alternate id and payload. A payload is either a byte array or a string
                // that gets UTF-8 encoded.
                for (var i = 0; i < idsAndData.Length; i += 2)
                {
                    var data = idsAndData[i + 1] as byte[] ?? Encoding.UTF8.GetBytes((string)idsAndData[i + 1]);
                    w.Write(Encoding.ASCII.GetBytes((string)idsAndData[i]));
                    w.Write(data.Length);
                    w.Write(data);
                    if (data.Length % 2 == 1) w.Write((byte)0);
                }
                w.Seek(4, SeekOrigin.Begin);
                w.Write((int)w.BaseStream.Length - 8);
            }
            return path;
        }

        /// <summary>
        /// Building a FusionWAVReader does not parse the file; Read must come first, and the
        /// RemoveXMLChunks test expects a reader that was never read to throw.
        /// </summary>
        private static FusionWAVReader Read(string path)
        {
            var reader = new FusionWAVReader(path);
            reader.Read();
            return reader;
        }

        [Fact]
        public void FusionIdxFormatInfo_MapsIndexToCodecRateAndBits()
        {
            FusionIdxFormatInfo.GetAudioFormatInfoFromFusionIndex(0, out var codec, out var rate, out var bits);
            // Index 0 maps to GSM at 6000 Hz with 4 bits, 3 to G711 8000/8, and 5 to PCM 11025/8,
            // while 7 is out of range.
            Assert.Equal((AudioCodec.GSM, 6000, 4), (codec, rate, bits));
            FusionIdxFormatInfo.GetAudioFormatInfoFromFusionIndex(3, out codec, out rate, out bits);
            Assert.Equal((AudioCodec.G711, 8000, 8), (codec, rate, bits));
            FusionIdxFormatInfo.GetAudioFormatInfoFromFusionIndex(5, out codec, out rate, out bits);
            Assert.Equal((AudioCodec.PCM, 11025, 8), (codec, rate, bits));
            Assert.Throws<ArgumentOutOfRangeException>(() => FusionIdxFormatInfo.GetAudioFormatInfoFromFusionIndex(7, out codec, out rate, out bits));
        }

        [Fact]
        public void FusionWAVReader_ReadsFormatDataAndXmlChunks()
        {
            var reader = Read(Riff("f.wav", "fmt ", Fmt(), "data", Audio(600), "DXML", "<d>1</d>", "TXML", "<t/>"));
            Assert.Equal(8000u, reader.SampleRate);
            Assert.Equal((ushort)16, reader.BitsPerSample);
            Assert.Equal(44u, reader.DataOffset);
            Assert.Equal(600u, reader.DataLength);
            // 644 = 44 + 600, where the DXML header begins right after the even-length audio.
            Assert.Equal(644u, reader.XmlStart);
            Assert.Equal("<d>1</d>", reader.DXML);
            Assert.Equal("<t/>", reader.TXML);
            Assert.Equal(Audio(600), reader.GetDataChunk());
        }

        [Fact]
        public void FusionWAVReader_WriteXML_RewritesTheChunksAfterTheAudio()
        {
            // The 601-byte data is odd, so DXML starts after a pad byte.
            var path = Riff("f.wav", "fmt ", Fmt(), "data", Audio(601), "DXML", "<d>1</d>", "TXML", "<t/>");
            var reader = Read(path);
            reader.DXML = "<d>two</d>";
            // Clearing TXML and adding IXML before WriteXML checks that both removal and addition
            // survive a reread.
            reader.TXML = "";
            reader.IXML = "<i/>";
            reader.WriteXML();
            var again = Read(path);
            Assert.Equal("<d>two</d>", again.DXML);
            Assert.Equal("", again.TXML);
            Assert.Equal("<i/>", again.IXML);
            // Only the first 601 bytes are compared with the odd-length audio.
            Assert.Equal(Audio(601), again.GetDataChunk().Take(601));
            // After the rewrite, the RIFF size at offset 4 must still equal the file length minus
            // 8.
            Assert.Equal(new FileInfo(path).Length - 8, BitConverter.ToInt32(File.ReadAllBytes(path), 4));

            // Here DXML comes before the data, and rewriting it must leave the audio readable.
            path = Riff("g.wav", "fmt ", Fmt(), "DXML", "<d>1</d>", "data", Audio(600));
            reader = Read(path);
            reader.DXML = "<d>two</d>";
            reader.WriteXML();
            again = Read(path);
            Assert.Equal("<d>two</d>", again.DXML);
            Assert.Equal(Audio(600), again.GetDataChunk());
        }

        [Fact]
        public void FusionWAVReader_RemoveXMLChunks_LeavesFormatAndAudio()
        {
            var path = Riff("f.wav", "fmt ", Fmt(), "data", Audio(601), "DXML", "<d>1</d>");
            Read(path).RemoveXMLChunks();
            // 646 = 12 header + 24 fmt + 8 data header + 601 audio + 1 pad, so nothing remains
            // after the audio.
            Assert.Equal(646, new FileInfo(path).Length);
            Assert.Equal("", Read(path).DXML);
            // This reader was never Read, and it is expected to throw ApplicationException.
            Assert.Throws<ApplicationException>(() => new FusionWAVReader(path).RemoveXMLChunks());
        }

        [Fact]
        public void FusionWAVReader_FixDataLength_CoversTheAudioPresent()
        {
            var path = Riff("f.wav", "fmt ", Fmt(), "data", Audio(600));
            var bytes = File.ReadAllBytes(path);
            // Offset 40 is the data chunk's size field (12 + 24 + 4). Zeroing it makes the header
            // claim no audio while 600 bytes follow.
            BitConverter.GetBytes(0).CopyTo(bytes, 40);
            File.WriteAllBytes(path, bytes);
            var reader = Read(path);
            Assert.Equal(0u, reader.DataLength);
            reader.FixDataLength();
            Assert.Equal(600u, Read(path).DataLength);
        }

        [Fact]
        public void FusionWAVReader_RewriteData_OddLength_KeepsXmlOnAnEvenOffset()
        {
            var path = Riff("f.wav", "fmt ", Fmt(), "data", Audio(600), "DXML", "<d>1</d>");
            // 401 bytes make an odd length, and reversing them makes them differ from the old
            // audio.
            var newData = Audio(401).Reverse().ToArray();
            Read(path).RewriteData(newData);
            var again = Read(path);
            Assert.Equal(newData, again.GetDataChunk().Take(401));
            Assert.Equal("<d>1</d>", again.DXML);
            Assert.Equal(0u, again.XmlStart % 2);

            // The 8-byte LIST payload sits between data and DXML, and RewriteData must keep that
            // order.
            path = Riff("l.wav", "fmt ", Fmt(), "data", Audio(600), "LIST", "INFOlist", "DXML", "<d>1</d>");
            Read(path).RewriteData(newData);
            var file = new WAVFile(path);
            Assert.Equal(new[] { "fmt ", "data", "LIST", "DXML" }, file.GetChunkNames());
            Assert.Equal(newData, file.ReadChunk("data").Data.Take(401));
            Assert.Equal("INFOlist", Encoding.ASCII.GetString(file.ReadChunk("LIST").Data));
            Assert.Equal("<d>1</d>", Read(path).DXML);
        }

        [Fact]
        public void WAVFile_CreatesWritesReadsAndRemovesChunks()
        {
            var path = Path.Combine(_dir, "w.wav");
            var file = WAVFile.CreateEmptyWAVFile(path);
            file.WriteChunk(new FormatChunk(Fmt()));
            file.WriteChunk(new DataChunk(Audio(601)));
            var xml = new XmlDocument();
            xml.LoadXml("<dictation author=\"A\"/>");
            file.WriteChunk(new DXMLChunk(xml));
            Assert.Equal(new[] { "fmt ", "data", "DXML" }, file.GetChunkNames());
            // The DXML id lies at 12+24+8+602 = 646, so the 601-byte data was written with its pad
            // byte.
            Assert.Equal("DXML", Encoding.ASCII.GetString(File.ReadAllBytes(path), 12 + 24 + 8 + 602, 4));
            Assert.Equal(8000u, ((FormatChunk)file.ReadChunk("fmt ")).SampleRate);
            Assert.Equal(Audio(601), file.ReadChunk("data").Data);
            Assert.Equal("A", ((DXMLChunk)file.ReadChunk("DXML")).XmlData.DocumentElement.GetAttribute("author"));
            // The reported length is 601, without the pad byte.
            Assert.Equal(601, file.GetChunkLength("data"));
            file.RemoveChunk("DXML");
            Assert.Equal(new[] { "fmt ", "data" }, file.GetChunkNames());
            Assert.Null(file.ReadChunk("DXML"));
            var bytes = File.ReadAllBytes(path);
            // Cutting the last byte drops the data chunk's pad byte. Listing and lookups must
            // still stop cleanly at the shortened end.
            File.WriteAllBytes(path, bytes.Take(bytes.Length - 1).ToArray());
            Assert.Equal(new[] { "fmt ", "data" }, file.GetChunkNames());
            Assert.Null(file.ReadChunk("DXML"));
            Assert.Equal(0, file.GetChunkLength("DXML"));
            // The path already exists; Assert.Throws expects exactly the type Exception.
            Assert.Throws<Exception>(() => WAVFile.CreateEmptyWAVFile(path));
        }

        [Fact]
        public void WAVFile_ReplaceAndRemoveOfPaddedOddChunk_KeepTheFileReadable()
        {
            // "<d>fifteen!</d>" is 15 bytes, so it takes 16 on disk before the data.
            var path = Riff("w.wav", "fmt ", Fmt(), "DXML", "<d>fifteen!</d>", "data", Audio(600));
            var file = new WAVFile(path);
            // The 16-byte replacement fills the same 16 bytes on disk, and the data must still be
            // found after it.
            file.WriteChunk(new DXMLChunk(Encoding.UTF8.GetBytes("<d>now even</d>1")));
            Assert.Equal(new[] { "fmt ", "DXML", "data" }, file.GetChunkNames());
            Assert.Equal(Audio(600), file.ReadChunk("data").Data);

            path = Riff("v.wav", "fmt ", Fmt(), "DXML", "<d>fifteen!</d>", "data", Audio(600));
            file = new WAVFile(path);
            // Removing the padded chunk must take its pad byte too, so that the data is still
            // found.
            file.RemoveChunk("DXML");
            Assert.Equal(new[] { "fmt ", "data" }, file.GetChunkNames());
            Assert.Equal(Audio(600), file.ReadChunk("data").Data);
        }

        [Fact]
        public void Chunks_EditDataInMemory()
        {
            var data = new DataChunk(new byte[] { 1, 2, 3 });
            // {1,2,3} with {9,9} inserted at 1 gives {1,9,9,2,3}. WriteData at 4 overwrites the 3
            // and extends by one, giving {1,9,9,2,7,7}.
            data.InsertData(new byte[] { 9, 9 }, 1);
            data.WriteData(new byte[] { 7, 7 }, 4);
            Assert.Equal(new byte[] { 1, 9, 9, 2, 7, 7 }, data.Data);
            // Offset 6 equals the length, so the byte is appended, giving 7 bytes; ForceEven then
            // adds a single 128 to reach 8.
            data.InsertData(new byte[] { 5 }, 6);
            data.ForceEven();
            Assert.Equal(new byte[] { 1, 9, 9, 2, 7, 7, 5, 128 }, data.Data);
            // Offset 20 lies past the 8-byte data, which is expected to throw ArgumentException.
            Assert.Throws<ArgumentException>(() => data.InsertData(new byte[] { 1 }, 20));
        }
    }
}
