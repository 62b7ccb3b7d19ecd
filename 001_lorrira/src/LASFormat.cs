/*
 * Reads and writes a binary drawing format. Each file starts with the two int32 values 4 and 1,
 * then holds symbol definitions, top-level entities and a trailing block of view and reprint data.
 * SaveLASCore writes these parts in that order and calls SaveLASEntity for each entity record.
 * LoadLAS reads them back in the same order through LoadLASEntity, which must consume exactly the
 * bytes SaveLASEntity wrote or every later record is misread. While loading, definitions whose
 * names clash with ones already in the database are renamed, and NewSymbolName applies those
 * renames to insert entities; LoadLASWithPoint wraps a load and then moves the new entities so
 * their bounds start at a given point.
 */
using System;
using System.Collections.Generic;
using System.Text;

using System.IO;

using System.Diagnostics; //for Stopwatch
using System.IO.Compression; //for GZipStream
using System.Windows.Forms;

namespace lorrira
{
    public class LASFormat
    {
        /// <summary>
        /// Kind codes written as the first byte of each entity record and mapped back to entity
        /// classes by NewEntityFromKind. Because the kind is stored as one byte, a code must stay
        /// within 0 to 255, which all of these do.
        /// </summary>
        private const int LINE2D = 1;
        private const int POINT2D = 2;
        private const int CIRCLE2D = 3;
        private const int TEXT2D = 7;
        private const int ARC2D = 8;
        private const int INSERT2D = 14;
        private const int POLYLINE2D = 19;
        private const int PARABOLA2D = 102;
        private const int LINDIM2D = 123;
        private const int BEZIER2D = 124;
        private const int BITMAP2D = 125;
        private const int KNIT2D = 126;

        private static void Log(string logMessage, TextWriter w)
        {
            w.WriteLine("{0}", logMessage);
        }

        /// <summary>
        /// Builds a path to a fixed text file name in the user's Personal folder, joined with a
        /// backslash.
        /// </summary>
        static public string GetLogFilename()
        {
            return Environment.GetFolderPath(Environment.SpecialFolder.Personal) + @"\CADEngineLog.TXT";
        }

        static public void LogItDateTime(string logItem)
        {
        }

        static public void LogIt(string logItem)
        {
        }

        /// <summary>
        /// Zeroes the first Count slots; Chars must hold at least Count elements or the indexer
        /// throws.
        /// </summary>
        static public void InitChars(int Count, ref char[] Chars)
        {
            for (int i = 0; i < Count; i++)
            {
                Chars[i] = (char)0;
            }
        }

        /// <summary>
        /// Copies str into Chars, cut off at Count characters; slots past the end of str stay zero,
        /// so Count 5 and "AB" give A, B, 0, 0, 0.
        /// </summary>
        static public void StringToChars(int Count, ref char[] Chars, string str)
        {
            InitChars(Count, ref Chars);
            for (int i = 0; i < str.Length; i++)
            {
                if (i >= Count)
                {
                    break;
                }
                Chars[i] = str[i];
            }
        }

        /// <summary>
        /// Builds a string from up to Count characters and stops at the first zero character, so
        /// "AB\0C" with Count 4 yields "AB".
        /// </summary>
        static public string CharsToString(int Count, char[] Chars)
        {
            string str = "";
            for (int i = 0; i < Count; i++)
            {
                if (Chars[i] == 0)
                {
                    break;
                }
                str = str + Chars[i].ToString();
            }
            return str;
        }

		/// <summary>
		/// Reads CharCount characters with the reader's encoding and trims at the first zero.
		/// EnsureAvailable first checks the count against the bytes left, so a negative or
		/// oversized length read from the file throws EndOfStreamException before any allocation.
		/// </summary>
		static public string ReadString(ref BinaryReader binReader, int CharCount)
		{
			EnsureAvailable(binReader, CharCount);
			char[] Chars = new char[CharCount];

			Chars = binReader.ReadChars(CharCount);
			string strRet = CharsToString(CharCount, Chars);
			Chars = null;
			return strRet;
		}

        /// <summary>
        /// Throws EndOfStreamException when byteCount is negative or larger than the bytes left
        /// after the current position. It uses Length and Position, so the base stream must support
        /// seeking; loaders call it before sizes read from the file drive allocations or loops.
        /// </summary>
        private static void EnsureAvailable(BinaryReader binReader, long byteCount)
        {
            Stream s = binReader.BaseStream;
            if (byteCount < 0 || byteCount > s.Length - s.Position)
            {
                throw new EndOfStreamException();
            }
        }

        /// <summary>
        /// Reads x and then y as two 8-byte doubles, 16 bytes per point, in the order WritePoint2D
        /// writes them.
        /// </summary>
        private static Point2D ReadPoint2D(ref BinaryReader binReader)
        {
            double x = binReader.ReadDouble();
            double y = binReader.ReadDouble();
            return new Point2D(x, y);
        }

        private static void WritePoint2D(ref BinaryWriter binWriter, Point2D p)
        {
            Double x = p.x;
            Double y = p.y;

            binWriter.Write(x);
            binWriter.Write(y);
        }

        /// <summary>
        /// Maps a stored kind code to a new empty entity. For KNIT2D or any code without a case, pe
        /// stays null, a message box reports it, and null is returned; only KNIT2D gets a name in
        /// that message.
        /// </summary>
        private static Entity NewEntityFromKind(int Kind)
        {
            string strType = "";
            Entity pe = null;

            switch (Kind)
            {
                case LINE2D:
                    pe = new Line2D();
                    break;
                case POINT2D:
                    pe = new PointObject2D();
                    break;
                case CIRCLE2D:
                    pe = new Circle2D();
                    break;
                case TEXT2D:
                    pe = new Text2D();
                    break;
                case ARC2D:
                    pe = new Arc2D();
                    break;
                case INSERT2D:
                    pe = new Insert2D();
                    break;
                case POLYLINE2D:
                    pe = new Polyline2D();
                    break;
                case PARABOLA2D:
                    pe = new Parabola2D();
                    break;
                case LINDIM2D:
                    pe = new LinDim2D();
                    break;
                case BITMAP2D:
                    pe = new Bitmap2D();
                    break;
                case KNIT2D:
                    strType = "Knit";
                    break;
            }

            if (pe == null)
            {
                strType = "Error: LAS Entity not implemented - " + strType;
                MessageBox.Show(strType);
            }
            return pe;
        }

        /// <summary>
        /// Writes one entity record in this fixed order: kind byte, int16 color marker, int16
        /// layer, int16 line type, int16 width, float thickness, four zero bytes, six int32 extra
        /// values, int16 real color, int32 RGB flag, packed RGB, int32 reserved, int32 point count,
        /// 16 bytes per point, then the entity's own data. LoadLASEntity reads the same fields in
        /// the same order.
        /// </summary>
        static private void SaveLASEntity(ref Entity e, ref BinaryWriter binWriter)
        {
            Byte tByte;
            short LyrNum, ltNum;
            int i;
            short ColorNum;
            short LWNum;
            Single Thickness;
            int TempInt, NumPoints;
            Point2D p;
            byte[] RGB = new byte[4];
            uint rgb32 = 0;
            int reserved32 = 0;

            // Kind
            tByte = (byte)e.GetKind();
            LogIt(string.Format("Saving Entity kind {0}", tByte));
            binWriter.Write(tByte);

            // Color
            ColorNum = 30000;
            // The fixed 30000 in the color slot tells LoadLASEntity that the extended color block
            // follows the extra values; the entity's actual color number is written inside that
            // block.
            binWriter.Write(ColorNum);

            // Layer
            LyrNum = (short)e.GetLayer();
            binWriter.Write(LyrNum);

            // LineType
            ltNum = (short)e.GetLType();
            binWriter.Write(ltNum);

            // Line Width
            LWNum = (short)e.GetWidth();
            binWriter.Write(LWNum);

            // Thickness - no longer used, always 0
            Thickness = 0;
            binWriter.Write(Thickness);

            // Four zero bytes that the loader reads and discards.
            tByte = 0;
            binWriter.Write(tByte);
            tByte = 0;
            binWriter.Write(tByte);
            tByte = 0;
            binWriter.Write(tByte);
            tByte = 0;
            binWriter.Write(tByte);

            // XData
            for (i = 0; i < 6; i++)
            {
                TempInt = e.GetXDataRaw(i);
                binWriter.Write(TempInt);
            }

            // RGB
            // red, green and blue are packed as 4 bytes into one 32 bit value
            e.GetRGB(out int red, out int green, out int blue);
            // BitConverter.ToInt32 follows machine byte order, so on a little-endian machine red
            // becomes the low byte: red 255, green 128, blue 0 pack to 0x000080FF.
            RGB[0] = (byte)red;
            RGB[1] = (byte)green;
            RGB[2] = (byte)blue;
            RGB[3] = 0;

            // here we do the byte to 1 uint
            rgb32= (UInt32)BitConverter.ToInt32(RGB, 0);
            reserved32 = 0;

            // color number, then 1 if RGB is used
            short nTempColor = (short)e.GetColor();
            int nRGB = 0;
            // The flag is written as a full int32, with 1 meaning RGB is used; LoadLASEntity tests
            // for exactly 1.
            if (e.GetUseRGB())
                nRGB = 1;


            binWriter.Write(nTempColor);
            binWriter.Write(nRGB);
            
            // packed RGB and a reserved value
            binWriter.Write(rgb32);
            binWriter.Write(reserved32);

            // Point Count
            NumPoints = e.GetPointCount();
            // The count comes before the points so the loader knows how many 16-byte pairs to
            // read.
            binWriter.Write(NumPoints);

            // Points
            for (i = 0; i < NumPoints; i++)
            {
                p = e.GetPoint(i);
                WritePoint2D(ref binWriter, p);
            }

            // Entity-specific data comes last. On load, an int32 count is read after the points
            // and passed to ReadLASEntityData only when it is positive.
            e.WriteLASEntityData(ref binWriter);
        }

        /// <summary>
        /// Reads one record written by SaveLASEntity and returns the entity, or null for a kind
        /// that NewEntityFromKind cannot create. The color is set twice: first from the slot that
        /// may hold the 30000 marker, then again after the extended block when the marker is
        /// present.
        /// </summary>
        static private Entity LoadLASEntity(ref BinaryReader binReader)
        {
            int Kind;
            int LayerNum, ltNum;
            int  NumPoints;
            int  VarDataCount;

            int nTempColor;
            int LWNum;
            Single Thickness;
            Point2D p;
            Entity pe;

            // Kind
            Kind = binReader.ReadByte();

            // Create Entity
            pe = NewEntityFromKind(Kind);
            // A kind with no entity here is still read, into a point that is then dropped, so the
            // records after it stay in step.
            bool bKnownKind = (pe != null);
            if (!bKnownKind)
                pe = new PointObject2D();

            // Color
            nTempColor = binReader.ReadInt16();
            pe.SetColor((int)nTempColor);

            // Layer
            LayerNum = binReader.ReadInt16();
            pe.SetLayer(LayerNum);

            // LayerType
            ltNum = binReader.ReadInt16();
            pe.SetLType(ltNum);

            // Line Width
            LWNum = binReader.ReadInt16();
            pe.SetWidth(LWNum);

            // Thickness - no longer used
            Thickness = binReader.ReadSingle();

            // Thickness and the four padding bytes are read only to move past them; their values
            // are not used.
            byte X1 = binReader.ReadByte();
            byte X2 = binReader.ReadByte();
            byte X3 = binReader.ReadByte();
            byte X4 = binReader.ReadByte();

            // XData
            for (int i = 0; i < 6; i++) 
            {
                int TempInt = (int)binReader.ReadInt32();
                pe.SetXDataRaw(i, (int)TempInt);
            }

            // When the color slot is not 30000, the record has no 14-byte extended color block
            // (one int16 and three int32), and the point count follows the extra values directly.
            // SaveLASEntity always writes the marker, so its records always carry the block.
            bool UseRGB = false;
            int TempColor = 0;

            // if we are RBG and the large color of 30,000 is put into the color number
            if (nTempColor == 30000)
            {
                // the real color number
                nTempColor = binReader.ReadInt16();

                // 1 if RGB is used
                int x = binReader.ReadInt32();

                if (x == 1)
                    UseRGB = true;

                // TempColor is the packed 32-bit RGB value. It is applied only when the flag just
                // read is exactly 1; otherwise the block is read and dropped, so the stream stays
                // in step.
                TempColor = (int)binReader.ReadInt32();
                int reserved32 = binReader.ReadInt32();

                if (UseRGB)
                {
                    pe.SetUseRGB(true);
                    pe.SetRGB((int)TempColor);
                }
            }

            // Color
            pe.SetColor((int)nTempColor);

            // Points
            NumPoints = binReader.ReadInt32();
            // The size check multiplies in long, so a count such as 200,000,000 points
            // (3,200,000,000 bytes) cannot overflow int. A zero or negative count skips both the
            // check and the loop.
            if (NumPoints > 0)
            {
                EnsureAvailable(binReader, (long)NumPoints * 16);
            }
            for (int i = 0; i < NumPoints; i++)
            {
                p = ReadPoint2D(ref binReader);
                pe.SetPoint(i, p);
            }

            // Count of entity-specific data; when it is zero or negative, nothing more is read for
            // this record.
            VarDataCount = binReader.ReadInt32();

            if (VarDataCount > 0)
            {
                pe.ReadLASEntityData(ref binReader, VarDataCount);
            }

            return bKnownKind ? pe : null;
        }

        /// <summary>
        /// Looks up NameIn among the renames recorded while loading, ignoring case. It returns the
        /// new name of the first match, or NameIn unchanged, so after a definition "DOOR" is
        /// renamed, an insert naming "door" is given the new name.
        /// </summary>
        static private string NewSymbolName(ref List<NamePair> NPA, string NameIn)
        {
            string strOldName = NameIn.ToUpper();
            int Count = NPA.Count;

            for (int i = 0; i < Count; i++)
            {
                NamePair np = (NamePair)NPA[i];

                if (np.OldName.ToUpper() == strOldName)
                {
                    return (np.NewName);
                }
            }

            return NameIn;
        }

        /// <summary>
        /// Loads fileName into DB with the DXF reader when the extension is ".dxf" in any letter
        /// case, and with the LAS reader otherwise, then moves only the entities this load added.
        /// It returns false when the load fails or adds no top-level entities; after a LAS load,
        /// symbol definitions already read stay in DB either way.
        /// </summary>
        static public bool LoadLASWithPoint(ref DBase DB, string fileName, Point2D dpOffset)
        {
            // Entities present before the load sit below this position, so both loops touch only
            // new ones; this holds as long as the load appends to m_EntList.
            int nStartIndex = DB.GetCount();
            var FMap = new HashSet<string>();
            bool success = Path.GetExtension(fileName).ToLower() == ".dxf" ? DXFRead.LoadDXF(ref DB, fileName) : LoadLAS(ref DB, fileName, false);
            if (success)
            {
                EntList ents = DB.m_EntList;

                BRect2D br = new BRect2D();
                int nEndIndex = ents.Count;

                if ((nEndIndex - nStartIndex) > 0)
                {
                    

                    // Unions the bounds of all new entities into br.
                    for (int i = nStartIndex; i < nEndIndex; i++)
                    {
                        Entity ent = ents[i];

                        br += ent.GetBounds(ref DB);
                    }

                    Matrix mx = new Matrix();
                    // Moves the lower-left corner of the new entities' bounds onto dpOffset:
                    // bounds starting at (10, 5) with dpOffset (0, 0) give a shift of (-10, -5).
                    Point2D disp = dpOffset - br.LL();

                    mx.ConcatTranslation(disp);

                    // apply the shift
                    for (int i = nStartIndex; i < nEndIndex; i++)
                    {
                        Entity ent = ents[i];
                        ent.ApplyMatrix(mx);
                    }
                }
                else
                {
                    // empty file
                    success = false;
                }
            }
            return success;
        }

        static public bool LoadLAS(ref DBase DB, string fileName)
        {
            return LoadLAS(ref DB, fileName, false);
        }

        /// <summary>
        /// Returns true when the file exists and its first two int32 values are 4 and 1. A file
        /// shorter than 8 bytes throws inside the try and yields false.
        /// </summary>
        static public bool IsLAS(string fileName)
        {
            bool bRet = false;

            if (File.Exists(fileName))
            {
                List<NamePair> NameArray = new List<NamePair>();

                BinaryReader binReader = new BinaryReader(File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.Read));

                try
                {
                    int ID1 = binReader.ReadInt32();
                    int ID2 = binReader.ReadInt32();
                    if (ID1 == 4 && ID2 == 1)
                    {
                        bRet = true;
                    }
                }

                catch {
                    bRet = false;
                }

                finally
                {
                    binReader.Close();
                }
            }

            return bRet;
        }

        /// <summary>
        /// Walks a LAS file the same way LoadLAS does, reading and dropping definitions and
        /// entities only to reach the trailing block, and returns that block's bytes. It returns
        /// null when the file is missing, the header differs or no block is found, and it swallows
        /// every exception. Unknown kinds still raise their message box from NewEntityFromKind.
        /// </summary>
        static byte[] LoadLASVariableData(string fileName)
        {
            byte[] A = null;

            if (File.Exists(fileName))
            {
                BinaryReader binReader = new BinaryReader(File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.Read));

                try
                {
                    System.IO.Stream str = binReader.BaseStream;
                    Int64 FileLen = str.Length;
                    int ID1 = binReader.ReadInt32();
                    int ID2 = binReader.ReadInt32();

                    if (ID1 == 4 && ID2 == 1)
                    {

                        int SymDefCount = binReader.ReadInt32();
                        for (int i = 0; i < SymDefCount; i++)
                        {
                            int nameLen = binReader.ReadInt32();
                            string strName = ReadString(ref binReader, nameLen);
                            Point2D p = ReadPoint2D(ref binReader);
                            int PrimCount = binReader.ReadInt32();
                            if (PrimCount > 0)
                            {
                                for (int j = 0; j < PrimCount; j++)
                                {
                                    Entity e = LoadLASEntity(ref binReader);
                                }
                            }

                        }

                        int PrimCount2 = binReader.ReadInt32();
                        for (int i = 0; i < PrimCount2; i++)
                        {
                            Entity e = LoadLASEntity(ref binReader);
                        }

                        long Pos = str.Position;
                        if (Pos < (FileLen + 5))
                        {
                            int ByteCount = binReader.ReadInt32();
                            if (ByteCount > 0)
                            {
                                EnsureAvailable(binReader, ByteCount);
                                A = new byte[ByteCount];
                                for (int i = 0; i < ByteCount; i++)
                                {
                                    byte b = binReader.ReadByte();
                                    A[i] = b;
                                }
                            }

                        }
                    }
                }
				catch
				{
					;
				}

				finally
                {
                    binReader.Close();
                }
            }

            return A;
        }
        /// <summary>
        /// Appends every byte of src to target in order.
        /// </summary>
        static private void Append(ref List<byte> target, byte[] src)
        {
            for (int i = 0; i < src.Length; i++)
            {
                target.Add(src[i]);
            }
        }
        /// <summary>
        /// Stores each character as one byte and keeps only its low 8 bits. DecodeDataVariables
        /// turns each byte back into a char, so only characters 0 to 255 come back unchanged.
        /// </summary>
        static private void Append(ref List<byte> target, string src)
        {
            for (int i = 0; i < src.Length; i++)
            {
                byte b = (byte)src[i];
                target.Add(b);
            }
        }

        /// <summary>
        /// Builds the trailing data block: view lower-left x and y, then upper-right x and y, as
        /// four 8-byte doubles (32 bytes), an int32 length, and one byte per character of the
        /// reprint string. An invalid view is written as zeros, and a reprint string "AB" gives 32
        /// + 4 + 2 = 38 bytes.
        /// </summary>
        static private List<byte> EncodeDataVariables(ref DBase DB)
        {
            List<byte> A = new List<byte>();

            Point2D ll = new Point2D(0, 0);
            Point2D ur = new Point2D(0, 0);

            if (DB.m_brView.IsValid())
            {
                ll = new Point2D(DB.m_brView.Min());
                ur = new Point2D(DB.m_brView.Max());
            }

            Append(ref A, BitConverter.GetBytes(ll.x));
            Append(ref A, BitConverter.GetBytes(ll.y));
            Append(ref A, BitConverter.GetBytes(ur.x));
            Append(ref A, BitConverter.GetBytes(ur.y));

            int nLen = 0;
            if (DB.m_ReprintString != null)
            {
                nLen = DB.m_ReprintString.Length;
            }
            Append(ref A, BitConverter.GetBytes(nLen));

            if (nLen > 0)
            {
                Append(ref A, DB.m_ReprintString);
            }

            return A;
        }

        /// <summary>
        /// Resets the view and the reprint string, then fills them from A in the layout
        /// EncodeDataVariables writes. With fewer than 32 bytes both stay reset. The string is read
        /// only when at least 37 bytes exist, so a 36-byte block (empty string) also leaves it
        /// empty.
        /// </summary>
        static private void DecodeDataVariables(ref DBase DB, ref List<byte> A)
        {
            DB.m_brView = new BRect2D(0, 0, 0, 0);
            DB.m_ReprintString = "";

            if (A.Count >= 32)
            {
                byte[] B = new byte[32];
                for (int i = 0; i < 32; i++)
                {
                    B[i] = (byte)A[i];
                }

                Point2D ll = new Point2D();
                Point2D ur = new Point2D();

                int p = 0;

                ll.x = BitConverter.ToDouble(B, p); p = p + 8;
                ll.y = BitConverter.ToDouble(B, p); p = p + 8;
                ur.x = BitConverter.ToDouble(B, p); p = p + 8;
                ur.y = BitConverter.ToDouble(B, p); p = p + 8;

                DB.m_brView = new BRect2D(ll, ur);


                if (A.Count >= 37)
                {
                    byte[] BB = new byte[4];
                    for (int i = 0; i < 4; i++)
                    {
                        BB[i] = (byte)A[p]; p++;
                    }

                    int len = BitConverter.ToInt32(BB, 0);
                    // Clamps the stored length to the bytes left after the 36 already read, so a
                    // length running past the block reads only what is there; a negative length
                    // reads nothing.
                    len = Math.Min(len, A.Count - p);

                    for (int i = 0; i < len; i++)
                    {
                        char c = (char)A[p]; p++;
                        DB.m_ReprintString = DB.m_ReprintString + c.ToString();
                    }
                }
            }
        }

        /// <summary>
        /// Reads the header, then symbol definitions, then top-level entities, then the trailing
        /// data block, adding definitions and entities to DB as it goes. With LoadDefsOnly,
        /// entities are still read so the stream reaches the trailing block, but none are added. On
        /// any exception it shows the message and returns false, and whatever was added before the
        /// failure stays in DB.
        /// </summary>
        static public bool LoadLAS(ref DBase DB, string fileName, bool LoadDefsOnly)
        {
            bool bRet = false;

            if (File.Exists(fileName))
            {
                List<NamePair> NameArray = new List<NamePair>(); ;

                BinaryReader binReader = new BinaryReader(File.Open(fileName, FileMode.Open, FileAccess.Read, FileShare.Read));

                try
                {

                    int ID1 = binReader.ReadInt32();
                    int ID2 = binReader.ReadInt32();
                    // bRet is set before parsing; the catch sets it back to false if anything
                    // below throws.
                    if (ID1 == 4 && ID2 == 1) { 
                        bRet = true;

                        //
                        // Load Definitions
                        //
                        {
                            int SymDefCount = binReader.ReadInt32();
                            for (int i = 0; i < SymDefCount; i++)
                            {
                                int nameLen = binReader.ReadInt32();
                                string strName = ReadString(ref binReader, nameLen);
                                Point2D p = ReadPoint2D(ref binReader);
                                int PrimCount = binReader.ReadInt32();
                                // A definition with no entities is not added to DB at all; it has
                                // no entity records to skip, so the stream stays in step.
                                if (PrimCount > 0)
                                {
                                    // add to symdefs
                                    if (DB.m_SymDefs.HasDef(strName))
                                    {
                                        // On a name clash, ComputeUniqueDefName supplies a unique
                                        // name, and the old-to-new pair is kept in NameArray so
                                        // that later inserts naming the old definition point to
                                        // the renamed one.
                                        string strRet = DB.m_SymDefs.ComputeUniqueDefName(strName);
                                        NamePair N = new NamePair();
                                        N.OldName = strName;
                                        N.NewName = strRet;
                                        NameArray.Add(N);

                                        strName = strRet;
                                    }

                                    DB.m_SymDefs.NewDef(strName, p);
                                    // el is the entity list of the definition just created;
                                    // entities go into it rather than into DB's main list.
                                    DB.m_SymDefs.Find(out EntList el, strName);
                                    for (int j = 0; j < PrimCount; j++)
                                    {
                                        Entity e = LoadLASEntity(ref binReader);
                                        // A record of unknown kind comes back null after being
                                        // fully read and is dropped.
                                        if (e == null)
                                            continue;

                                        if (e.GetKind() == INSERT2D)
                                        {
                                            Insert2D e2 = (Insert2D)e;
                                            string strOldName = e2.GetName();
                                            // Inserts inside a definition are renamed too;
                                            // NameArray holds only renames from definitions read
                                            // earlier in the file.
                                            string strNewName = NewSymbolName(ref NameArray, strOldName);
                                            e2.SetName(strNewName);
                                        }
                                        el.Add(ref e);
                                    }

                                }
                            }
                        }
                        // Load Entities
                        {
                            int PrimCount2 = binReader.ReadInt32();
                            for (int i = 0; i < PrimCount2; i++)
                            {
                                Entity e = LoadLASEntity(ref binReader);
                                if (e == null)
                                    continue;
                                if (e.GetKind() == INSERT2D)
                                {
                                    Insert2D  e2 = (Insert2D)e;
                                    string strOldName = e2.GetName();
                                    string strNewName = NewSymbolName(ref NameArray, strOldName);
                                    e2.SetName(strNewName);
                                }

                                if (!LoadDefsOnly)
                                {
                                    DB.Add(ref e);
                                }
                            }
                        }

                        // Read Variable Data
                        List<byte> VDA = new List<byte>(); 
                        {
                            // The block is read only when more than five bytes remain after the
                            // entities; otherwise VDA stays empty.
                            if (binReader.BaseStream.Position+5 < binReader.BaseStream.Length)
                            {
                                int ByteCount = binReader.ReadInt32();
                                if (ByteCount > 0)
                                {
                                    EnsureAvailable(binReader, ByteCount);
                                    for (int i = 0; i < ByteCount; i++)
                                    {
                                        byte b = binReader.ReadByte();
                                        VDA.Add(b);
                                    }
                                }
                            }
                        }

                        // Runs even when VDA is empty, so once the header has matched and nothing
                        // has thrown, DB's view and reprint string are reset or replaced,
                        // including under LoadDefsOnly.
                        DecodeDataVariables(ref DB, ref VDA);
                    }
                }
                catch(Exception e)
                {
                    bRet = false;
                    MessageBox.Show(e.Message);
                }

                finally
                {
                    binReader.Close();
                }
            }

            return bRet;
        }

        /// <summary>
        /// Writes all symbol definitions and every non-erased top-level entity.
        /// </summary>
        static public bool SaveLAS(ref DBase DB, string fileName)
        {
            return SaveLASCore(ref DB, fileName, false);
        }

        /// <summary>
        /// Writes all symbol definitions in full, but only the selected top-level entities.
        /// </summary>
        static public bool SaveLASSelected(ref DBase DB, string fileName)
        {
            return SaveLASCore(ref DB, fileName, true);
        }

        /// <summary>
        /// Returns true only when every part of the file was written, false otherwise.
        /// FileMode.Create truncates an existing file before any data is written.
        /// </summary>
        static private bool SaveLASCore(ref DBase DB, string fileName, bool SelectedOnly)
        {
            LogItDateTime("Saving file begin: " + fileName);

            bool bRet = false;

            // File.Open sits outside the try, so a failure to open or create the file reaches the
            // caller as an exception instead of a false return.
            BinaryWriter binWriter = new BinaryWriter(File.Open(fileName, FileMode.Create));

            try
            {
                // write file type
                int ID1 = 4; int ID2 = 1;
                //	LAS 1.0
                //	   id1 - 4 exactly
                //		id2 - 1 exactly
                //		:SymDefs
                //			count
                //			foreach SymDef
                //				nameLen
                //				char[NameLen]
                //				p1.x
                //				p1.y
                //				PrimCount
                //				foreach prim
                //					<prim rec>
                //		: Prims
                //			count
                //			foreach prim
                //				<prim rec>
                binWriter.Write(ID1);
                binWriter.Write(ID2);

                // get the symbols
                SymDefs psd = null;				// no need to new it is out
                DB.GetSymDefs(out psd);
                int DefCount = psd.GetDefCount();
                binWriter.Write(DefCount);

                for (int def = 0; def < DefCount; def++)
                {
                    string strDefName;
                    psd.GetDefName(def, out strDefName);
                    // Each name is written as an int32 character count followed by its characters
                    // in the writer's encoding, with no terminator; LoadLAS reads it back with
                    // ReadChars of that count.
                    char[] Chars = new char[strDefName.Length];
                    StringToChars(strDefName.Length, ref Chars, strDefName);
                    int nameLen = strDefName.Length;
                    binWriter.Write(nameLen);
                    binWriter.Write(Chars);

                    Point2D p = psd.GetBasePoint(def);
                    WritePoint2D(ref binWriter, p);

                    EntList el = null;             // no need to new it
                    psd.GetDef(out el, strDefName);

                    // The count of a definition's entities comes before them and matches the
                    // PrimCount that LoadLAS reads.
                    int PrimCount = el.GetCount();
                    binWriter.Write(PrimCount);

                    // write defs prims
                    for (int pr = 0; pr < PrimCount; pr++)
                    {
                        Entity e = el.Get(pr);
                        SaveLASEntity(ref e, ref binWriter);
                    }
                }

                //
                // Write Entities
                //
                {
                    // Get Count
                    EntList el = new EntList();
                    if (SelectedOnly)
                    {
                        DB.GetSelectedEntities(ref el);
                    }
                    else
                    {
                        DB.GetNonErasedEntities(ref el);
                    }
                    int PrimCount = el.GetCount();
                    binWriter.Write(PrimCount);

                    // write out entities
                    for (int pr = 0; pr < PrimCount; pr++)
                    {
                        Entity e = el.Get(pr);
                        SaveLASEntity(ref e, ref binWriter);
                    }
                }

                {
                    // The trailing block is written as an int32 length followed by its bytes,
                    // which is what LoadLAS looks for after the entities.
                    List<byte> A = EncodeDataVariables(ref DB);
                    int nLen = (int)A.Count;
                    binWriter.Write(nLen);

                    for (int i = 0; i < nLen; i++)
                    {
                        byte b = A[i];
                        binWriter.Write(b);
                    }
                }

                bRet = true;
            }

            catch (Exception e)
            {
                LogIt("Exception in Save LAS: " + e.Message);
                MessageBox.Show(e.Message);
            }
            finally
            {
                // Close runs on success and on failure; after a failure the file keeps whatever
                // was written before the exception.
                binWriter.Close();
            }

            LogIt("Saving file end ");
            return bRet;
        }
    }
}
