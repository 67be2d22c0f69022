/*
 * Holds WAV chunks in memory as a name plus raw bytes. Its subclasses edit audio bytes, parse XML
 * text, and read or write format fields at fixed offsets. The subclasses fix the name through the
 * base constructors, and WAVFile.ReadChunk picks one by chunk id. Nothing here touches a file.
 */
using System;
using System.Text;
using System.Xml;
using System.IO;

namespace Velvavan.FusionVoice.Audio.WAV
{
    /// <summary>
    /// The name-only and empty constructors leave Data null, so it must be set before the
    /// byte-based subclass methods run.
    /// </summary>
    public class WAVChunk
    {
        protected string _name;
        protected byte[] _data;

        public virtual string Name
        {
            get { return _name; }
            set { _name = value; }
        }

        public virtual byte[] Data
        {
            get { return _data; }
            set { _data = value; }
        }

        public WAVChunk(string name, byte[] data)
        {
            _name = name;
            _data = data;
        }

        public WAVChunk(string name)
        {
            _name = name; 
            _data = null; 
        }

        public WAVChunk() 
        {
            _name = null;
            _data = null;
        }
    }

    public class DataChunk : WAVChunk
    {
        public DataChunk(byte[] data)
            : base("data", data)
        {
        }

        public DataChunk()
            : base("data")
        {
        }

        /// <summary>
        /// This will write data to an existing position in the file and will
        /// resize the chunk if the data is larger than the current chunk size
        /// </summary>
        /// <param name="newData"></param>
        /// <param name="position"></param>
        public void WriteData(byte[] newData, int position)
        {
            // Grows the array so it ends exactly at position plus newData's length. For example,
            // 10 bytes with 4 written at 8 becomes 12. Bytes past the old end that are not written
            // stay zero.
            if (position + newData.Length > _data.Length - 1)
            {
                Array.Resize<byte>(ref _data, newData.Length + position);
            }
            Array.Copy(newData, 0, _data, position, newData.Length);
        }

        /// <summary>
        /// WAV Chunks must have an even length, if not add a padding byte
        /// </summary>
        public void ForceEven()
        {
            // The pad byte becomes part of Data, so a size later written from Data's length counts
            // it, and it holds 128 rather than zero.
            if (_data.Length % 2 == 1)
            {
                Array.Resize<byte>(ref _data, _data.Length + 1);
                _data[_data.Length - 1] = 128;
            }
        }
        
        /// <summary>
        /// Insert the new data before the first sample at position
        /// </summary>
        /// <param name="newData"></param>
        /// <param name="position"></param>
        public void InsertData(byte[] newData, int position)
        {
            int oldSize = _data.Length;
            Array.Resize<byte>(ref _data, _data.Length + newData.Length);
            // Shifts the tail right to open a gap, and Array.Copy handles the overlap within one
            // array. For example, ABCD with XY inserted at 1 gives AXYBCD, and a position equal to
            // the old length appends.
            if (position < oldSize)
            {
                Array.Copy(_data, position, _data, position + newData.Length, oldSize - position);
            }
            Array.Copy(newData, 0, _data, position, newData.Length);
        }
    }

    public class DXMLChunk: WAVChunk
    {
        /// <summary>
        /// Parses the bytes as UTF-8 into a new document on every get, so edits to the returned
        /// document are kept only by setting it back.
        /// </summary>
        public XmlDocument XmlData
        {
            get 
            { 
                XmlDocument xData = new XmlDocument();
                xData.LoadXml(new UTF8Encoding().GetString(_data));
                return xData;
            }

            set 
            {
                _data = new UTF8Encoding().GetBytes(value.OuterXml);
            }
        }

        /// <summary>
        /// Stores the document's OuterXml as UTF-8 bytes; the XML itself is not kept as an object.
        /// </summary>
        public DXMLChunk(XmlDocument dxml)
            : base("DXML", new UTF8Encoding().GetBytes(dxml.OuterXml))
        {
        }

        public DXMLChunk(byte[] data)
            : base("DXML", data)
        {
        }

        public DXMLChunk()
            : base("DXML")
        {
        }
    }

    /// <summary>
    /// The fields live at fixed offsets in Data (compression 0, channels 2, rate 4, bytes per
    /// second 8, block align 12, bits 14), so Data needs at least 16 bytes.
    /// </summary>
    public class FormatChunk: WAVChunk
    {
        public UInt16 CompressionCode
        {
            get { return BitConverter.ToUInt16(_data, 0); } 
            set 
            {
                // The MemoryStream wraps _data itself, so the write changes the chunk's bytes in
                // place. Each other setter does the same at its own offset.
                MemoryStream ms = new MemoryStream(_data);
                ms.Seek(0, SeekOrigin.Begin);
                ms.Write(BitConverter.GetBytes(value), 0, 2);
            }
        }

        public UInt16 ChannelCount
        {
            get { return BitConverter.ToUInt16(_data, 2); }
            set 
            {
                MemoryStream ms = new MemoryStream(_data);
                ms.Seek(2, SeekOrigin.Begin);
                ms.Write(BitConverter.GetBytes(value), 0, 2);
            }
        }
        
        public UInt32 SampleRate
        {
            get { return BitConverter.ToUInt32(_data, 4); }
            set 
            {
                MemoryStream ms = new MemoryStream(_data);
                ms.Seek(4, SeekOrigin.Begin);
                ms.Write(BitConverter.GetBytes(value), 0, 4);
            }

        }

        public UInt32 AverageBytesPerSecond
        {
            get { return BitConverter.ToUInt32(_data, 8); }
            set 
            {
                MemoryStream ms = new MemoryStream(_data);
                ms.Seek(8, SeekOrigin.Begin);
                ms.Write(BitConverter.GetBytes(value), 0, 4);
            }
        }
        public UInt16 BlockAlign
        {
            get { return BitConverter.ToUInt16(_data, 12); }
            set 
            {
                MemoryStream ms = new MemoryStream(_data);
                ms.Seek(12, SeekOrigin.Begin);
                ms.Write(BitConverter.GetBytes(value), 0, 2);
            }
        }

        public UInt16 BitsPerSample
        {
            get { return BitConverter.ToUInt16(_data, 14); }
            set 
            {
                MemoryStream ms = new MemoryStream(_data);
                ms.Seek(14, SeekOrigin.Begin);
                ms.Write(BitConverter.GetBytes(value), 0, 2);
            }
        }
	    
        public FormatChunk(byte[] data)
            : base("fmt ", data)
        {
        }

        /// <summary>
        /// Sixteen zero bytes give room for every field before any of them is set.
        /// </summary>
        public FormatChunk()
            : base("fmt ", new byte[16])
        {
        }
    }
}
