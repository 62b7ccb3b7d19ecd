/*
 * Writes a drawing database as an R2000-style DXF file, filling canned text templates from
 * DXFUtils with the drawing extents and adding records that carry hexadecimal handles. SaveDXF
 * first reserves one handle per symbol definition in blockHandles. It then writes section one (the
 * template, one BLOCK_RECORD per entry and the table and section close), the blocks, the entities,
 * the objects template and EOF. m_handle is a running counter shared by every method that emits a
 * handle. It starts at 1000 per instance and SaveDXF does not reset it, so a second save with the
 * same object continues the numbering.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Globalization;


namespace lorrira
{
    public class DXFWriteR2000
    {
        /// <summary>
        /// Handles are written in hexadecimal, so 1000 appears as "3E8". Each user writes the
        /// current value and then increments it.
        /// </summary>
        int m_handle = 1000;
        private StreamWriter m_writer;
        private DXFUtils m_dxfUtils;

        public void WriteFileFooter()
        {
            m_writer.WriteLine("  0");
            m_writer.WriteLine("EOF");
        }


        private void WriteLayer()
        {
            m_writer.WriteLine("  8");
            m_writer.WriteLine("0");
        }


        /// <summary>
        /// Writes group 5 to m_writer, not to a passed-in writer, and advances the caller's
        /// counter. With handle 1000 it writes "3E8" and leaves 1001.
        /// </summary>
        private void WriteHandle(ref int handle)
        {
            m_writer.WriteLine("  5");
            m_writer.WriteLine(handle.ToString("X"));
            handle++;
        }


        /// <summary>
        /// Order: entity name, handle, the AcDbEntity subclass marker, shared properties, then the
        /// type-specific marker in dbName. The handle goes to m_writer and the rest to writer.
        /// WriteEntities passes m_writer, so here both are the same stream.
        /// </summary>
        public void WriteEntityHeaderR2000(StreamWriter writer, ref DBase DB, ref Entity e, string entityName, string dbName, ref int handle)
        {
            writer.WriteLine("0");
            writer.WriteLine(entityName);
            WriteHandle(ref handle);
            writer.WriteLine("100");
            writer.WriteLine("AcDbEntity");
            m_dxfUtils.WriteProperties(writer, ref DB, ref e);
            writer.WriteLine("100");
            writer.WriteLine(dbName);

        }



        /// <summary>
        /// Maps each kind to its entity name and subclass marker. ARC uses the AcDbCircle marker at
        /// this point, like CIRCLE. Unlisted kinds write nothing, consume no handle and return
        /// false.
        /// </summary>
        public bool WriteEntityPropertiesR2000(StreamWriter writer, ref DBase DB, ref Entity e, ref EntList el)
        {
            bool res = true;

            switch (e.GetKind())
            {
                case Kinds.POINT:
                    WriteEntityHeaderR2000(writer, ref DB, ref e, "POINT", "AcDbPoint", ref m_handle);
                    break;
                case Kinds.LINE:
                    WriteEntityHeaderR2000(writer, ref DB, ref e, "LINE", "AcDbLine", ref m_handle);
                    break;
                case Kinds.ARC:
                    WriteEntityHeaderR2000(writer, ref DB, ref e, "ARC", "AcDbCircle", ref m_handle);
                    break;
                case Kinds.CIRCLE:
                    WriteEntityHeaderR2000(writer, ref DB, ref e, "CIRCLE", "AcDbCircle", ref m_handle);
                    break;
                case Kinds.LWPOLYLINE:
                    WriteEntityHeaderR2000(writer, ref DB, ref e, "LWPOLYLINE", "AcDbPolyline", ref m_handle);
                    break;
                case Kinds.INSERT:
                    WriteEntityHeaderR2000(writer, ref DB, ref e, "INSERT", "AcDbBlockReference", ref m_handle);
                    break;
                case Kinds.TEXT:
                    WriteEntityHeaderR2000(writer, ref DB, ref e, "TEXT", "AcDbText", ref m_handle);
                    break;
                default:
                    res = false;
                    break;
            }
            return res;
        }


        /// <summary>
        /// Same walk and multi-line text splitting as the R11 writer, but points go out with the
        /// flag true. Each text line consumes its own handle.
        /// </summary>
        private void WriteEntities(ref DBase DB, ref EntList el)
        {
            Entity tp;


            if (el.First(out tp))
            {
                do
                {
                    if (tp.IsValid())
                    {
                        if (tp.GetKind() == Kinds.TEXT)
                        {
                            Text2D t = (Text2D)tp.Clone();

                            // "\r\n" comes first so a CRLF is one break, and empty lines are kept
                            // as blank TEXT entities.
                            var lines = new List<string>(t.GetText().Split(new[] { "\r\n", "\r", "\n" }, StringSplitOptions.None));

                            double ang = t.GetAngle();
                            Point2D p = new Point2D(t.GetPoint(0));
                            double direction = ang - (Math.PI / 2.0);
                            double step = t.GetHeight();
                            foreach (string s in lines)
                            {
                                t.SetText(s);
                                Entity e = t;
                                if (WriteEntityPropertiesR2000(m_writer, ref DB, ref e, ref el))
                                {
                                    m_dxfUtils.WriteEntityPointsAndSettings(m_writer, ref DB, ref e, ref el, true);
                                    // Moves 1.05 text heights at 90 degrees below the text angle.
                                    // Height 2 gives a step of 2.1.
                                    p = Math2D.PolarPoint(p, step * 1.05, direction);
                                    e.SetPoint(0, p);

                                }
                            }
                        }
                        else
                        {
                            if (WriteEntityPropertiesR2000(m_writer, ref DB, ref tp, ref el))
                            {
                                m_dxfUtils.WriteEntityPointsAndSettings(m_writer, ref DB, ref tp, ref el, true);
                            }
                        }
                    }
                } while (el.Next(out tp));
            }
        }


        private void WriteEntitiesSection(ref DBase DB)
        {
            m_writer.WriteLine("  0");
            m_writer.WriteLine("SECTION");
            m_writer.WriteLine("  2");
            m_writer.WriteLine("ENTITIES");
            WriteEntities(ref DB, ref DB.m_EntList);
            m_writer.WriteLine("0");
            m_writer.WriteLine("ENDSEC");
        }




        /// <summary>
        /// String.Replace swaps every occurrence of each placeholder. None of the placeholder names
        /// is a prefix of another, so the order of replacements does not matter. For bounds
        /// (0,0)-(200,100): EXTMIN 0,0, EXTMAX 200,100, CENTER 100,50, HEIGHT 100, ASPECT 2. A zero
        /// DeltaY gives an infinite or NaN aspect. The template must leave the block record table
        /// open, because the records, ENDTAB and ENDSEC are written after it.
        /// </summary>
        private void WriteSectionOne(ref DBase db, ref Dictionary<string, int> blockHandles)
        {
            BRect2D br = db.GetBounds();

            string DXFSectionOneR2000 = m_dxfUtils.dxfR2000SectionOne;
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_EXTMIN_X", br.Min().x.ToString(CultureInfo.InvariantCulture));
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_EXTMIN_Y", br.Min().y.ToString(CultureInfo.InvariantCulture));
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_EXTMAX_X", br.Max().x.ToString(CultureInfo.InvariantCulture));
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_EXTMAX_Y", br.Max().y.ToString(CultureInfo.InvariantCulture));
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_CENTER_X", br.Center().x.ToString(CultureInfo.InvariantCulture));
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_CENTER_Y", br.Center().y.ToString(CultureInfo.InvariantCulture));
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_HEIGHT", br.DeltaY().ToString(CultureInfo.InvariantCulture));
            DXFSectionOneR2000 = DXFSectionOneR2000.Replace("$CUSTOM_ASPECT", (br.DeltaX() / br.DeltaY()).ToString(CultureInfo.InvariantCulture));

            m_writer.WriteLine(DXFSectionOneR2000);

            foreach (var item in blockHandles)
            {
                var blockName = item.Key;
                var blockHandle = item.Value;

                // Each record carries the handle reserved by CreateBlockHandles and owner "1" as
                // group 330. WriteBlockStart writes that same handle as the owner of the matching
                // BLOCK.
                m_writer.WriteLine("  0");
                m_writer.WriteLine("BLOCK_RECORD");
                m_writer.WriteLine("  5");
                m_writer.WriteLine("" + blockHandle.ToString("X"));
                m_writer.WriteLine("330");
                m_writer.WriteLine("1");
                m_writer.WriteLine("100");
                m_writer.WriteLine("AcDbSymbolTableRecord");
                m_writer.WriteLine("100");
                m_writer.WriteLine("AcDbBlockTableRecord");
                m_writer.WriteLine("  2");
                m_writer.WriteLine("" + blockName);

            }

            m_writer.WriteLine("  0");
            m_writer.WriteLine("ENDTAB");
            m_writer.WriteLine("  0");
            m_writer.WriteLine("ENDSEC");
        }


        /// <summary>
        /// Reserves consecutive handles in definition order before anything is written. Starting at
        /// 1000 with definitions "A" and "B", A gets 1000 ("3E8"), B gets 1001 ("3E9"), and
        /// m_handle ends at 1002. A repeated name overwrites its earlier entry but still uses up a
        /// handle.
        /// </summary>
        private void CreateBlockHandles(ref DBase db, ref Dictionary<string, int> blockHandles)
        {
            SymDefs symDefs;
            db.GetSymDefs(out symDefs);

            int defCount = symDefs.GetDefCount();
            for (int i = 0; i < defCount; i++)
            {
                string blockName;
                symDefs.GetDefName(i, out blockName);

                blockHandles[blockName] = m_handle;
                m_handle++;
            }
        }


        /// <summary>
        /// The BLOCK takes a fresh handle and names the block record handle as its owner. Its base
        /// point is written as 0,0,0, and group 3 repeats the name.
        /// </summary>
        private void WriteBlockStart(ref DBase db, string blockName, int blockHandle)
        {
            m_writer.WriteLine("  0");
            m_writer.WriteLine("BLOCK");
            m_writer.WriteLine("5");
            m_writer.WriteLine("" + m_handle.ToString("X"));
            m_handle++;
            m_writer.WriteLine("330");
            m_writer.WriteLine("" + blockHandle.ToString("X"));
            m_writer.WriteLine("100");
            m_writer.WriteLine("AcDbEntity");
            m_writer.WriteLine("8");
            m_writer.WriteLine("0");
            m_writer.WriteLine("100");
            m_writer.WriteLine("AcDbBlockBegin");
            m_writer.WriteLine("2");
            m_writer.WriteLine("" + blockName);
            m_writer.WriteLine("70");
            m_writer.WriteLine("0");
            m_writer.WriteLine("  10");
            m_writer.WriteLine("0");
            m_writer.WriteLine("  20");
            m_writer.WriteLine("0");
            m_writer.WriteLine("  30");
            m_writer.WriteLine("0");
            m_writer.WriteLine("3");
            m_writer.WriteLine("" + blockName);
            m_writer.WriteLine("1");
            m_writer.WriteLine("");
        }


        /// <summary>
        /// ENDBLK also takes a fresh handle and is owned by the same block record.
        /// </summary>
        private void WriteBlockEnd(ref DBase db, string blockName, int blockHandle)
        {
            m_writer.WriteLine("  0");
            m_writer.WriteLine("ENDBLK");
            m_writer.WriteLine("  5");
            m_writer.WriteLine("" + m_handle.ToString("X"));
            m_handle++;
            m_writer.WriteLine("330");
            m_writer.WriteLine("" + blockHandle.ToString("X"));
            m_writer.WriteLine("100");
            m_writer.WriteLine("AcDbEntity");
            m_writer.WriteLine("  8");
            m_writer.WriteLine("0");
            m_writer.WriteLine("100");
            m_writer.WriteLine("AcDbBlockEnd");
        }


        /// <summary>
        /// Handles come out in write order. Starting at 1002 with two members, the BLOCK is 3EA,
        /// the entities are 3EB and 3EC, and ENDBLK is 3ED.
        /// </summary>
        private void WriteBlock(ref DBase db, string blockName, int blockHandle)
        {
            WriteBlockStart(ref db, blockName, blockHandle);
            EntList blockElements;
            db.m_SymDefs.GetDef(out blockElements, blockName);
            WriteEntities(ref db, ref blockElements);
            WriteBlockEnd(ref db, blockName, blockHandle);
        }


        /// <summary>
        /// The start template must open the section, since only BLOCK bodies and ENDSEC follow it.
        /// </summary>
        private void WriteBlocksSection(ref DBase db, ref Dictionary<string, int> blockHandles)
        {
            m_writer.WriteLine(m_dxfUtils.dxfR2000BlocksSectionStart);

            foreach (KeyValuePair<string, int> entry in blockHandles)
            {
                var blockName = entry.Key;
                var blockHandle = entry.Value;

                WriteBlock(ref db, blockName, blockHandle);
            }


            m_writer.WriteLine("  0");
            m_writer.WriteLine("ENDSEC");
        }


        /// <summary>
        /// The objects template is copied verbatim, with no placeholder substitution.
        /// </summary>
        public void WriteObjects(ref DBase db)
        {
            m_writer.WriteLine(m_dxfUtils.dxfR2000Objects);
        }


        /// <summary>
        /// Handles are reserved before the file opens, so section one can list block records before
        /// the blocks themselves are written. StreamWriter creates or overwrites the file and is
        /// closed on leaving the using block. I/O errors surface as exceptions; otherwise the
        /// method returns true.
        /// </summary>
        public bool SaveDXF(ref DBase db, string fileName)
        {
            m_dxfUtils = new DXFUtils();

            Dictionary<string, int> blockHandles = new Dictionary<string, int>();

            CreateBlockHandles(ref db, ref blockHandles);


            using (StreamWriter writer = m_writer = new StreamWriter(fileName))
            {

                WriteSectionOne(ref db, ref blockHandles);

                WriteBlocksSection(ref db, ref blockHandles);

                WriteEntitiesSection(ref db);

                WriteObjects(ref db);

                WriteFileFooter();
            }
            return true;
        }
   
    }
}
