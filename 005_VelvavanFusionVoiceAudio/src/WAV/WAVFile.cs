/*
 * Treats a file as a RIFF WAVE container of generic chunks, found by walking the headers from
 * offset 12. Every method opens the file itself and walks it chunk by chunk: a 4-byte id, a 4-byte
 * size, the body, then one pad byte after an odd size, skipped only when that byte is zero. The
 * read methods return chunk names, one chunk, or a size. WriteChunk and RemoveChunk save the bytes
 * after the target chunk, truncate at its start, write the replacement or nothing, put the saved
 * bytes back and rewrite the RIFF size. No state is kept except the file name.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.IO;

namespace Velvavan.FusionVoice.Audio.WAV
{
    public class WAVFile
    {
        private string _filename;

        public WAVFile(string filename)
        {
            _filename = filename;
        }

        /// <summary>
        /// Refuses to overwrite an existing file and writes only the 12-byte RIFF header with no
        /// chunks. The size field is written as 12 and is replaced when WriteChunk updates the
        /// length.
        /// </summary>
        public static WAVFile CreateEmptyWAVFile(string filename)
        {
            UTF8Encoding enc = new UTF8Encoding();

            if (File.Exists(filename))
            {
                throw new Exception("File already exists, can not create WAV file");
            }
            using (FileStream fs = File.Create(filename))
            {
                BinaryWriter w = new BinaryWriter(fs);
                w.Write(enc.GetBytes("RIFF"));
                w.Write(12);
                w.Write(enc.GetBytes("WAVE"));
            }

            return new WAVFile(filename);
        }

        /// <summary>
        /// Ids are decoded as raw 4-byte strings, so trailing spaces such as the one in "fmt " stay
        /// and case is kept. Duplicate ids appear once per chunk.
        /// </summary>
        public string[] GetChunkNames()
        {
            List<string> chunkList = new List<string>();

            UTF8Encoding enc = new UTF8Encoding();

            if (!File.Exists(_filename))
            {
                throw new Exception("File does not exist");
            }

            using (FileStream fs = File.OpenRead(_filename))
            {
                BinaryReader r = new BinaryReader(fs);

                r.BaseStream.Seek(12, SeekOrigin.Begin);

                // The loop stops when fewer than two bytes remain, so a single trailing byte is
                // never read as a header.
                while (r.BaseStream.Position < r.BaseStream.Length - 1)
                {
                    string chunkid = enc.GetString(r.ReadBytes(4));
                    int chunksize = r.ReadInt32();
                    r.BaseStream.Seek(chunksize, SeekOrigin.Current);
                    // A nonzero byte after an odd body is treated as the first byte of the next
                    // chunk, and the stream steps back onto it.
                    if (r.BaseStream.Position < r.BaseStream.Length && chunksize % 2 == 1)
                    {
                        if (r.ReadByte() != 0)
                        {
                            r.BaseStream.Seek(-1, SeekOrigin.Current);
                        }
                    }

                    chunkList.Add(chunkid);
                }
            }

            return chunkList.ToArray();
        }

        /// <summary>
        /// Returns the first chunk whose id equals name exactly, or null if none does. Known ids
        /// get their subclass, and any other id gets a plain WAVChunk.
        /// </summary>
        public WAVChunk ReadChunk(string name)
        {
            UTF8Encoding enc = new UTF8Encoding();
            WAVChunk chunk = null;

            using (FileStream fs = File.OpenRead(_filename))
            {
                BinaryReader r = new BinaryReader(fs);

                r.BaseStream.Seek(12, SeekOrigin.Begin);

                while (r.BaseStream.Position < r.BaseStream.Length - 1)
                {
                    string chunkid = enc.GetString(r.ReadBytes(4));
                    int chunksize = r.ReadInt32();

                    // Matching is case-sensitive and includes spaces, so "fmt " must be passed
                    // with its space.
                    if (chunkid == name)
                    {
                        long remaining = r.BaseStream.Length - r.BaseStream.Position;
                        // A negative or oversized length is cut to what is left in the file. For
                        // example, size 500 with 200 bytes remaining reads 200.
                        if (chunksize < 0 || chunksize > remaining)
                        {
                            chunksize = (int)remaining;
                        }
                        byte[] data = r.ReadBytes(chunksize);

                        switch (chunkid)
                        {
                            case "data":
                                chunk = new DataChunk(data);
                                break;
                            case "fmt ":
                                chunk = new FormatChunk(data);
                                break;
                            case "DXML":
                                chunk = new DXMLChunk(data);
                                break;
                            default:
                                chunk = new WAVChunk(chunkid, data);
                                break;
                        }

                        break;
                    }
                    else
                    {
                        r.BaseStream.Seek(chunksize, SeekOrigin.Current);
                        if (r.BaseStream.Position < r.BaseStream.Length && chunksize % 2 == 1)
                        {
                            if (r.ReadByte() != 0)
                            {
                                r.BaseStream.Seek(-1, SeekOrigin.Current);
                            }
                        }
                    }
                }
            }

            return chunk;
        }

        /// <summary>
        /// Replaces the first chunk with the same name, or appends the chunk when none exists.
        /// </summary>
        public void WriteChunk(WAVChunk chunk)
        {
            using (FileStream fs = File.Open(_filename, FileMode.Open, FileAccess.ReadWrite))
            {
                UTF8Encoding enc = new UTF8Encoding();
                byte[] overflow = new byte[0];

                BinaryReader r = new BinaryReader(fs);
                // The reader and writer share one stream and so one position, which means the
                // writer starts wherever the scan stopped.
                BinaryWriter w = new BinaryWriter(fs);

                r.BaseStream.Seek(12, SeekOrigin.Begin);


                while (r.BaseStream.Position < r.BaseStream.Length - 1)
                {
                    int offset = (int)r.BaseStream.Position;
                    string chunkid = enc.GetString(r.ReadBytes(4));
                    int chunksize = r.ReadInt32();

                    // A chunk that reaches or runs past the end of the file is treated as ending
                    // exactly at the end.
                    if (offset + 8 + chunksize >= r.BaseStream.Length)
                    {
                        chunksize = (int)r.BaseStream.Length - offset - 8;
                    }

                    if (chunkid == chunk.Name)
                    {
                        r.BaseStream.Seek(chunksize, SeekOrigin.Current);
                        // Skips the old chunk's pad byte so the saved overflow starts at the next
                        // chunk.
                        if (chunksize % 2 == 1 && r.BaseStream.Position < r.BaseStream.Length && r.ReadByte() != 0) r.BaseStream.Seek(-1, SeekOrigin.Current);
                        // Everything after the old chunk is kept in memory and written back after
                        // the new one. For example, in a 100-byte file, a 10-byte chunk whose
                        // header starts at 36 ends at 54, so bytes 54 to 99 are saved.
                        overflow = r.ReadBytes((int)(r.BaseStream.Length - r.BaseStream.Position));
                        r.BaseStream.Seek(offset, SeekOrigin.Begin);
                        //now write the chunk
                        break;
                    }
                    else
                    {
                        r.BaseStream.Seek(chunksize, SeekOrigin.Current);
                        if (r.BaseStream.Position < r.BaseStream.Length && chunksize % 2 == 1)
                        {
                            if (r.ReadByte() != 0)
                            {
                                r.BaseStream.Seek(-1, SeekOrigin.Current);
                            }
                        }

                    }
                }

                // If no chunk matched, the position is at the end of the file, past the last pad
                // byte, so the chunk is appended there.
                w.BaseStream.SetLength(w.BaseStream.Position);
                w.Write(enc.GetBytes(chunk.Name));
                // The size field is the unpadded length, so the pad byte after an odd body is not
                // counted.
                w.Write(chunk.Data.Length);
                w.Write(chunk.Data);
                if (chunk.Data.Length % 2 == 1)
                {
                    w.Write((byte)0);
                }
                w.Write(overflow);
                // The RIFF size at offset 4 is rewritten from the new file length.
                w.BaseStream.Seek(4, SeekOrigin.Begin);
                w.Write((int)w.BaseStream.Length);
            }
        }

        /// <summary>
        /// Removes the first chunk named removeChunkName and moves the rest of the file forward
        /// over it. If no chunk matches, the file is left unchanged.
        /// </summary>
        public void RemoveChunk(string removeChunkName)
        {
            bool chunkRemoved = false;
            using (FileStream fs = File.Open(_filename, FileMode.Open, FileAccess.ReadWrite))
            {
                UTF8Encoding enc = new UTF8Encoding();
                byte[] overflow = new byte[0];

                BinaryReader r = new BinaryReader(fs);
                BinaryWriter w = new BinaryWriter(fs);

                r.BaseStream.Seek(12, SeekOrigin.Begin);


                while (r.BaseStream.Position < r.BaseStream.Length - 1)
                {
                    int offset = (int)r.BaseStream.Position;
                    string chunkid = enc.GetString(r.ReadBytes(4));
                    int chunksize = r.ReadInt32();
                    if (offset + 8 + chunksize >= r.BaseStream.Length)
                    {
                        chunksize = (int)r.BaseStream.Length - offset - 8;
                    }

                    if (chunkid == removeChunkName)
                    {
                        chunkRemoved = true;
                        r.BaseStream.Seek(chunksize, SeekOrigin.Current);
                        if (chunksize % 2 == 1 && r.BaseStream.Position < r.BaseStream.Length && r.ReadByte() != 0) r.BaseStream.Seek(-1, SeekOrigin.Current);
                        overflow = r.ReadBytes((int)(r.BaseStream.Length - r.BaseStream.Position));
                        r.BaseStream.Seek(offset, SeekOrigin.Begin);
                        break;
                    }
                    else
                    {
                        r.BaseStream.Seek(chunksize, SeekOrigin.Current);
                        if (r.BaseStream.Position < r.BaseStream.Length && chunksize % 2 == 1)
                        {
                            if (r.ReadByte() != 0)
                            {
                                r.BaseStream.Seek(-1, SeekOrigin.Current);
                            }
                        }
                    }
                }
                // Truncates at the removed chunk's header, then restores the bytes that followed
                // it.
                if (chunkRemoved)
                {
                    w.BaseStream.SetLength(w.BaseStream.Position);
                    w.Write(overflow);
                    w.BaseStream.Seek(4, SeekOrigin.Begin);
                    w.Write((int)w.BaseStream.Length);
                }
            }
        }
        
        /// <summary>
        /// Returns the size of the first matching chunk, clipped at the end of the file, or 0 when
        /// none matches, so an empty chunk and a missing one both give 0.
        /// </summary>
        public int GetChunkLength(string name)
        {
            UTF8Encoding enc = new UTF8Encoding();

            using (FileStream fs = File.OpenRead(_filename))
            {
                BinaryReader r = new BinaryReader(fs);

                r.BaseStream.Seek(12, SeekOrigin.Begin);

                while (r.BaseStream.Position < r.BaseStream.Length - 1)
                {
                    int offset = (int)r.BaseStream.Position;
                    string chunkid = enc.GetString(r.ReadBytes(4));
                    int chunksize = r.ReadInt32();
                    if (offset + 8 + chunksize >= r.BaseStream.Length)
                    {
                        chunksize = (int)r.BaseStream.Length - offset - 8;
                    }
                    if (chunkid == name)
                    {
                        return chunksize;
                    }
                    else
                    {
                        r.BaseStream.Seek(chunksize, SeekOrigin.Current);
                        if (r.BaseStream.Position < r.BaseStream.Length && chunksize % 2 == 1)
                        {
                            if (r.ReadByte() != 0)
                            {
                                r.BaseStream.Seek(-1, SeekOrigin.Current);
                            }
                        }
                    }
                }

                return 0;
            }
        }
    }
}
