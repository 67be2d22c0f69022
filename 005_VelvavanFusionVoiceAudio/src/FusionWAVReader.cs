/*
 * Reads a RIFF WAVE file's format fields, the data chunk's position and eight named XML chunks
 * held as text, then rewrites the XML, the data and the size fields in place on disk. Read must
 * run first: it walks every chunk, fills the fields and sets the _read flag that the write methods
 * check. WriteXML and RemoveXMLChunks cut the file back to _xmlStart, patch the data size and the
 * RIFF size, and every write ends by rereading the file so the fields match it. RewriteData chains
 * RemoveXMLChunks and WriteXML around its own rewrite of the data.
 */
using System;
using System.IO;
using System.Text;
using System.Threading;

namespace Velvavan.FusionVoice.Audio
{
	public class FusionWAVReader
	{
		/// <summary>
		/// Set only when a Read finishes without throwing, and the write methods refuse to run
		/// until then.
		/// </summary>
		private bool _read;
		private String _fileName;

		private ushort _compressionCode;
		private ushort _channelCount;
		private uint _sampleRate;
		private uint _avgBytesPerSecond;
		private ushort _blockAlign;
		private ushort _bitsPerSample;
		/// <summary>
		/// This is the offset of the first data byte, just past the chunk's 8-byte header, so the
		/// data size field sits at _dataOffset - 4. For example, a data chunk header at 36 gives
		/// 44.
		/// </summary>
		private uint _dataOffset;
		private uint _dataLength;
		private uint _xmlStart;

	    public string FileName
	    {
	        get { return _fileName; }
	        set { _fileName = value; }
	    }
	    public ushort CompressionCode
	    {
	        get { return _compressionCode; }
	        set { _compressionCode = value; }
	    }
	    public ushort ChannelCount
	    {
	        get { return _channelCount; }
	        set { _channelCount = value; }
	    }
	    public uint SampleRate
	    {
	        get { return _sampleRate; }
	        set { _sampleRate = value; }
	    }
	    public uint AvgBytesPerSecond
	    {
	        get { return _avgBytesPerSecond; }
	        set { _avgBytesPerSecond = value; }
	    }
	    public ushort BlockAlign
	    {
	        get { return _blockAlign; }
	        set { _blockAlign = value; }
	    }
	    public ushort BitsPerSample
	    {
	        get { return _bitsPerSample; }
	        set { _bitsPerSample = value; }
	    }
	    public uint DataOffset
	    {
	        get { return _dataOffset; }
	        set { _dataOffset = value; }
	    }
	    public uint DataLength
	    {
	        get { return _dataLength; }
	        set { _dataLength = value; }
	    }
	    public uint XmlStart
	    {
	        get { return _xmlStart; }
	        set { _xmlStart = value; }
	    }

				
		/// <summary>
		/// Each string holds the text of one XML chunk and is empty when that chunk is absent. Read
		/// assigns a string only when it finds that chunk and never clears it, so after the XML is
		/// cut from the file the strings survive and WriteXML can write them back.
		/// </summary>
		private String _DXML = "";
		private String _TXML = "";
		private String _IXML = "";
		private String _RXML = "";
		private String _FXML = "";
		private String _EXML = "";
		private String _GXML = "";
		private String _OXML = "";

	    public string DXML
	    {
	        get { return _DXML; }
	        set { _DXML = value; }
	    }
	    public string TXML
	    {
	        get { return _TXML; }
	        set { _TXML = value; }
	    }
	    public string IXML
	    {
	        get { return _IXML; }
	        set { _IXML = value; }
	    }
	    public string RXML
	    {
	        get { return _RXML; }
	        set { _RXML = value; }
	    }
	    public string FXML
	    {
	        get { return _FXML; }
	        set { _FXML = value; }
	    }
	    public string EXML
	    {
	        get { return _EXML; }
	        set { _EXML = value; }
	    }
	    public string GXML
	    {
	        get { return _GXML; }
	        set { _GXML = value; }
	    }
	    public string OXML
	    {
	        get { return _OXML; }
	        set { _OXML = value; }
	    }

		public FusionWAVReader(string filename)
		{
			_fileName = filename;
		}

	    /// <summary>
	    /// Throws when the file is missing or when the bytes at offset 8 are not WAVE. The reader
	    /// is closed in the finally block even if parsing throws, and _read is set only on success.
	    /// </summary>
	    public void Read()
		{
			if( !File.Exists(_fileName ) )
			{
				throw new ArgumentException("File must exist to be read");
			}

			BinaryReader br = AquireBinaryReader();

			try
			{
				br.BaseStream.Seek( 8, SeekOrigin.Begin );				
				String riffType = new UTF8Encoding( false ).GetString( br.ReadBytes( 4 ) );
				if( riffType != "WAVE" )
				{
					throw new System.ApplicationException("Invalid WAV file (RIFF type is not WAVE):" + riffType );
				}
				// _xmlStart marks where the XML chunks that end the file begin. If the file has
				// none, it is the end of the file. The write methods cut the file at this point.
				_xmlStart = (uint)br.BaseStream.Length;
				// The first chunk follows the 12-byte header made of the RIFF id, the size field
				// and the WAVE type.
				UInt32 pos = 12;
				while( pos < br.BaseStream.Length)
				{
					br.BaseStream.Seek(pos, SeekOrigin.Begin);
					String name = new UTF8Encoding( false ).GetString( br.ReadBytes( 4 ) );
					uint len = br.ReadUInt32();

					// Ids are upper-cased and trimmed, so matching ignores case and "fmt " with
					// its trailing space lands on FMT.
					switch( name.ToUpper().Trim() )
					{
						case "DATA":
							_dataLength = len;
							_dataOffset = pos + 8;
							_xmlStart = (uint)br.BaseStream.Length;
								break;

						case "FMT":
							// Reads the 16 bytes right after the chunk header. Any extra fmt bytes
							// are skipped when pos advances by len.
							_compressionCode = br.ReadUInt16();
							_channelCount = br.ReadUInt16();
							_sampleRate = br.ReadUInt32();
							_avgBytesPerSecond = br.ReadUInt32();
							_blockAlign = br.ReadUInt16();
							_bitsPerSample = br.ReadUInt16();
							_xmlStart = (uint)br.BaseStream.Length;
								break;

						// This only lowers _xmlStart, so in a run of XML chunks it keeps the
						// offset of the first one; a later non-XML chunk puts it back to the file
						// end.
						case "DXML":
							if( pos < _xmlStart )
								_xmlStart = pos;
							_DXML = new UTF8Encoding( false ).GetString( ReadChunkBytes( br, len ) );
								break;
					    case "TXML":
							if (pos < _xmlStart)
								_xmlStart = pos;
							_TXML = new UTF8Encoding(false).GetString(ReadChunkBytes(br, len));
							break;
					    case "IXML":
							if (pos < _xmlStart)
								_xmlStart = pos;
							_IXML = new UTF8Encoding(false).GetString(ReadChunkBytes(br, len));
							break;
						case "RXML":
							if (pos < _xmlStart)
								_xmlStart = pos;
							_RXML = new UTF8Encoding(false).GetString(ReadChunkBytes(br, len));
								break;
                        case "FXML":
							if (pos < _xmlStart)
								_xmlStart = pos;
							_FXML = new UTF8Encoding(false).GetString(ReadChunkBytes(br, len));
                            break;
                        case "EXML":
							if (pos < _xmlStart)
								_xmlStart = pos;
							_EXML = new UTF8Encoding(false).GetString(ReadChunkBytes(br, len));
                            break;
                        case "GXML":
							if (pos < _xmlStart)
								_xmlStart = pos;
							_GXML = new UTF8Encoding(false).GetString(ReadChunkBytes(br, len));
                            break;
                        case "OXML":
							if (pos < _xmlStart)
								_xmlStart = pos;
							_OXML = new UTF8Encoding(false).GetString(ReadChunkBytes(br, len));
                            break;
						// An unknown chunk after XML chunks means those chunks no longer end the
						// file, so none of them count as trailing.
						default:
							_xmlStart = (uint)br.BaseStream.Length;
							break;
					}
					// Moves to the next chunk past the 8 header bytes and the declared length. For
					// example, a chunk at 12 with length 16 leads to 36.
					pos += (uint)(8 + len);

					// After an odd length, one following zero byte is treated as padding and
					// skipped, while a nonzero byte is taken as the start of the next chunk.
					if( (len % 2 == 1) && (pos < br.BaseStream.Length ) )
					{
						br.BaseStream.Seek(pos, SeekOrigin.Begin);
						if( br.ReadByte() == 0)
							pos++;
					}
				}
			}
			finally
			{
				br.Close();
			}
			_read = true;
		}

		public void WriteXML()
		{
			if( !_read )
			{
				throw new ApplicationException("File must have been read before rewriting xml");
			}

			BinaryWriter bw = AquireBinaryWriter();
			// Everything from the XML chunks that end the file onward is cut off. XML chunks that
			// come before other chunks are left in place.
			bw.BaseStream.SetLength( _xmlStart );
			bw.BaseStream.Seek( 0, SeekOrigin.End );
			// The data chunk is padded to an even length by raising its size field over the pad
			// byte, written as a zero only if the file lacks it, so the XML chunks that follow
			// begin on an even offset.
			if( _dataLength % 2 == 1 )
			{
				_dataLength++; 
				if( bw.BaseStream.Length < _dataOffset + _dataLength )
					bw.Write((byte)0);
				bw.BaseStream.Seek( _dataOffset - 4, SeekOrigin.Begin );
				bw.Write( BitConverter.GetBytes( _dataLength ) );
				bw.BaseStream.Seek( 0, SeekOrigin.End );
			}

			// Chunks are appended in a fixed order (DXML, TXML, IXML, RXML, FXML, EXML, GXML,
			// OXML), and an empty string writes no chunk at all.
			if( _DXML.Length != 0 )
			{
				byte[] xml =  new UTF8Encoding( false ).GetBytes( _DXML );
				bw.Write( new UTF8Encoding( false ).GetBytes("DXML"), 0, 4 );
				// The size field holds the UTF-8 byte count, which can exceed the string's
				// character count.
				bw.Write( BitConverter.GetBytes( xml.Length ) );
				bw.Write( xml );
			}
			if( _TXML.Length != 0 )
			{
				byte[] xml =  new UTF8Encoding(false).GetBytes(_TXML);
				bw.Write(new UTF8Encoding(false).GetBytes("TXML"), 0, 4);
				bw.Write(BitConverter.GetBytes(xml.Length));
				bw.Write(xml);
			}
			if(_IXML.Length != 0)
			{
				byte[] xml = new UTF8Encoding(false).GetBytes(_IXML);
				bw.Write(new UTF8Encoding(false).GetBytes("IXML"), 0, 4);
				bw.Write(BitConverter.GetBytes(xml.Length));
				bw.Write(xml);
			}
			if(_RXML.Length != 0)
			{
				byte[] xml =  new UTF8Encoding( false ).GetBytes( _RXML );
				bw.Write( new UTF8Encoding( false ).GetBytes("RXML"), 0, 4 );
				bw.Write( BitConverter.GetBytes( xml.Length ) );
				bw.Write( xml );
			}
            if (_FXML.Length != 0)
            {
                byte[] xml = new UTF8Encoding(false).GetBytes(_FXML);
                bw.Write(new UTF8Encoding(false).GetBytes("FXML"), 0, 4);
                bw.Write(BitConverter.GetBytes(xml.Length));
                bw.Write(xml);
            }
            if (_EXML.Length != 0)
            {
                byte[] xml = new UTF8Encoding(false).GetBytes(_EXML);
                bw.Write(new UTF8Encoding(false).GetBytes("EXML"), 0, 4);
                bw.Write(BitConverter.GetBytes(xml.Length));
                bw.Write(xml);
            }
            if (_GXML.Length != 0)
            {
                byte[] xml = new UTF8Encoding(false).GetBytes(_GXML);
                bw.Write(new UTF8Encoding(false).GetBytes("GXML"), 0, 4);
                bw.Write(BitConverter.GetBytes(xml.Length));
                bw.Write(xml);
            }
            if (_OXML.Length != 0)
            {
                byte[] xml = new UTF8Encoding(false).GetBytes(_OXML);
                bw.Write(new UTF8Encoding(false).GetBytes("OXML"), 0, 4);
                bw.Write(BitConverter.GetBytes(xml.Length));
                bw.Write(xml);
            }
			// The RIFF size at offset 4 is the file length minus the 8 bytes taken by the RIFF id
			// and this field.
			bw.BaseStream.Seek(4, SeekOrigin.Begin);
			bw.Write( (int)(bw.BaseStream.Length - 8) );
			bw.Close();
			Read();
		}

		/// <summary>
		/// Does the same cut and data padding as WriteXML but appends no XML. The string fields
		/// keep their text, so a later WriteXML restores it.
		/// </summary>
		public void RemoveXMLChunks()
		{
			if( !_read )
			{
				throw new ApplicationException("File must have been read before rewriting xml");
			}

			BinaryWriter bw = AquireBinaryWriter();
			bw.BaseStream.SetLength( _xmlStart );
			bw.BaseStream.Seek( 0, SeekOrigin.End );
			if( _dataLength % 2 == 1 )
			{
				_dataLength++; 
				if( bw.BaseStream.Length < _dataOffset + _dataLength )
					bw.Write((byte)0);
				bw.BaseStream.Seek( _dataOffset - 4, SeekOrigin.Begin );
				bw.Write( BitConverter.GetBytes( _dataLength ) );
				bw.BaseStream.Seek( 0, SeekOrigin.End );
			}
			bw.BaseStream.Seek(4, SeekOrigin.Begin);
			bw.Write( (int)(bw.BaseStream.Length - 8) );
			bw.Close();
			Read();
		}

        /// <summary>
        /// Makes the data chunk run to the end of the file. For example, offset 44 in a 1044-byte
        /// file sets the size field to 1000. Nothing is written when the two already agree.
        /// </summary>
        public void FixDataLength()
        {
            if (!_read)
            {
                throw new ApplicationException("File must have been read before rewriting xml");
            }

            BinaryWriter bw = AquireBinaryWriter();
            if ((_dataLength + _dataOffset) != bw.BaseStream.Length)
            {
                _dataLength = (uint)bw.BaseStream.Length - _dataOffset;
                bw.BaseStream.Seek(_dataOffset - 4, SeekOrigin.Begin);
                bw.Write(BitConverter.GetBytes(_dataLength));
            }
            bw.Close();
            Read();
        }


		/// <summary>
		/// Returns the declared data length clipped to the bytes actually present. For example, a
		/// length of 1000 with only 600 bytes after the offset yields 600, and an offset past the
		/// end yields 0. It relies on the offsets from an earlier Read.
		/// </summary>
		public byte[] GetDataChunk()
		{
			BinaryReader br = AquireBinaryReader();
			long available = br.BaseStream.Length - _dataOffset;
			int length = (int)Math.Max(0, Math.Min((long)_dataLength, available));
			byte[] buff = new byte[length];
			br.BaseStream.Seek((int)_dataOffset, SeekOrigin.Begin);
			br.Read(buff,0,length);
			br.Close();
			return buff;
		}

		/// <summary>
		/// Reads len bytes, or as many as remain from the current position, so a size field larger
		/// than the file never reads past its end.
		/// </summary>
		private static byte[] ReadChunkBytes(BinaryReader br, uint len)
		{
			long remaining = br.BaseStream.Length - br.BaseStream.Position;
			return br.ReadBytes((int)Math.Max(0, Math.Min((long)len, remaining)));
		}

		/// <summary>
		/// Requires a prior Read. Replaces the data chunk's contents with newData and keeps the
		/// format fields and the XML text.
		/// </summary>
		public void RewriteData(byte[] newData)
		{
			if( !_read )
			{
				throw new ApplicationException("File must have been read before rewriting data");
			}
			// The XML that ends the file is removed first. Any other chunks after the data
			// chunk, such as a list chunk, are kept and written back after the new data, with a
			// pad byte after odd data so that they start on an even offset.
			RemoveXMLChunks();

			// This length is taken after RemoveXMLChunks, so the bytes from the end of the data to
			// origLen are only the non-XML chunks that follow it. RemoveXMLChunks has also already
			// evened an odd _dataLength.
			long origLen = new FileInfo( _fileName ).Length;
			BinaryReader br = AquireBinaryReader();
			br.BaseStream.Seek(_dataOffset + _dataLength, SeekOrigin.Begin);
			byte[] trailingChunks = ReadChunkBytes(br, (uint)Math.Max(0, origLen - _dataOffset - _dataLength));
			br.Close();
			BinaryWriter bw = AquireBinaryWriter();
			bw.Seek((int)_dataOffset, SeekOrigin.Begin);
			bw.Write(newData);
			if( newData.Length % 2 == 1 && trailingChunks.Length > 0 )
				bw.Write((byte)0);
			bw.Write(trailingChunks);
			if( newData.Length < _dataLength )
			{
				// For example, with a 1000-byte file and data shrinking from 600 to 400 bytes, the
				// file is cut to 800, where the chunks written back end.
				bw.BaseStream.SetLength(bw.BaseStream.Position);
			}

			// The size field records newData's own length, and the pad byte written above is not
			// counted here.
			bw.BaseStream.Seek(_dataOffset-4, SeekOrigin.Begin);
			bw.Write(BitConverter.GetBytes(newData.Length));

			// This header value is provisional, because WriteXML rewrites offset 4 from the final
			// file length.
			bw.BaseStream.Seek(4,SeekOrigin.Begin);
			bw.Write((int)bw.BaseStream.Length);
			// _xmlStart and _dataLength are set by hand because no Read has run since the rewrite,
			// and WriteXML cuts and pads the file using them.
			_xmlStart = (uint)bw.BaseStream.Length;
			bw.Close();
			_dataLength = (uint)newData.Length;

			// Appends the XML still held in the string fields, pads odd data, fixes the RIFF size
			// and rereads the file.
			this.WriteXML();
		}

		/// <summary>
		/// Tries to open the file for reading up to 10 times, 100 ms apart, swallowing any
		/// exception between tries. If every try fails, it returns null.
		/// </summary>
		private BinaryReader AquireBinaryReader()
		{
			if( !File.Exists(_fileName))
			{
				throw new ArgumentException("FusionWAV can not read a file that doesn't exist");
			}

			BinaryReader br=null;

			for( int i=0; i < 10; i++)
			{
				if( i > 0 )
				{
					Thread.Sleep(100);
				}

				
				try
				{
					FileStream fs = File.OpenRead(_fileName);
					br = new BinaryReader(fs);
				}
				catch
				{
   					continue;
				}

                break;
			}
			return br;
		}

		private BinaryWriter AquireBinaryWriter()
		{
			if( !File.Exists(_fileName))
			{
				throw new ArgumentException("FusionWAV can not read a file that doesn't exist");
			}

			BinaryWriter bw=null;

			for( int i=0; i < 10; i++)
			{
				if( i > 0 )
				{
					Thread.Sleep(100);
				}

				
				try
				{
					// File.OpenWrite keeps the existing bytes and starts at offset 0, which is why
					// callers shorten the file with SetLength.
					FileStream fs = File.OpenWrite(_fileName);
					bw = new BinaryWriter(fs);
				}
				catch
				{
					continue;
				}

				break;
			}
			return bw;
		}
	}
}
