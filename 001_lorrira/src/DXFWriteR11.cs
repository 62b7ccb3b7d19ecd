/*
 * Writes a drawing database to a text file as alternating group-code and value lines in an
 * R11-style DXF layout. SaveDXF opens the file into m_writer, which every private writer shares.
 * It then writes the header, a tables section with one viewport sized from the drawing bounds, a
 * blocks section, the entities section and EOF, in that order. Both the main entity list and each
 * symbol definition pass through WriteEntities. WriteEntities splits multi-line text into one TEXT
 * per line, writes the type name and shared properties through WriteEntityPropertiesR11, and
 * writes points and settings through DXFUtils.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Globalization;


namespace lorrira
{
    public class DXFWriteR11
    {
        /// <summary>
        /// Set only inside SaveDXF, so the private writers below can run only while SaveDXF has the
        /// file open.
        /// </summary>
        private StreamWriter m_writer;
        private DXFUtils m_dxfUtils;

        /// <summary>
        /// The header section holds a single variable, $ACADVER, set to the fixed value written
        /// below.
        /// </summary>
        private void WriteHeader()
        {
            m_writer.WriteLine("0");
            m_writer.WriteLine("SECTION");
            m_writer.WriteLine("2");
            m_writer.WriteLine("HEADER");
            m_writer.WriteLine("9");
            m_writer.WriteLine("$ACADVER");
            m_writer.WriteLine("1");
            m_writer.WriteLine("AC1009");
            m_writer.WriteLine("0");
            m_writer.WriteLine("ENDSEC");
        }


        /// <summary>
        /// Centres the viewport on the bounds and sizes it from them. For bounds 0..200 by 0..100
        /// the centre is (100, 50), the height is "100" and the aspect is "2". If DeltaY is 0, the
        /// floating division gives an infinite or NaN aspect, and that value's invariant-culture
        /// text is what gets written.
        /// </summary>
        private void WriteTables(ref DBase db)
        {
            BRect2D br = db.GetBounds();
            // Invariant culture keeps '.' as the decimal separator on every machine locale, so
            // 12.5 never comes out as "12,5".
            string centerx = br.Center().x.ToString(CultureInfo.InvariantCulture);
            string centery = br.Center().y.ToString(CultureInfo.InvariantCulture);
            string height = br.DeltaY().ToString(CultureInfo.InvariantCulture);
            string aspect = (br.DeltaX() / br.DeltaY()).ToString(CultureInfo.InvariantCulture);

            m_writer.WriteLine("0");
            m_writer.WriteLine("SECTION");
            m_writer.WriteLine("2");
            m_writer.WriteLine("TABLES");
            m_writer.WriteLine("0");
            m_writer.WriteLine("TABLE");
            m_writer.WriteLine("  2");
            m_writer.WriteLine("VPORT");
            m_writer.WriteLine(" 70");
            m_writer.WriteLine("    1");
            m_writer.WriteLine("  0");
            m_writer.WriteLine("VPORT");
            m_writer.WriteLine("  2");
            m_writer.WriteLine("*ACTIVE");
            m_writer.WriteLine(" 70");
            m_writer.WriteLine("    0");
            m_writer.WriteLine(" 10");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 20");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 11");
            m_writer.WriteLine("1");
            m_writer.WriteLine(" 21");
            m_writer.WriteLine("1");
            // Groups 12 and 22 take the computed centre; most other viewport values below are
            // fixed literals.
            m_writer.WriteLine(" 12");
            m_writer.WriteLine(centerx);
            m_writer.WriteLine(" 22");
            m_writer.WriteLine(centery);
            m_writer.WriteLine(" 13");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 23");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 14");
            m_writer.WriteLine("10");
            m_writer.WriteLine(" 24");
            m_writer.WriteLine("10");
            m_writer.WriteLine(" 15");
            m_writer.WriteLine("10");
            m_writer.WriteLine(" 25");
            m_writer.WriteLine("10");
            m_writer.WriteLine(" 16");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 26");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 36");
            m_writer.WriteLine("1");
            m_writer.WriteLine(" 17");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 27");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 37");
            m_writer.WriteLine("0");
            // Group 40 takes the view height and group 41 the width-to-height ratio computed
            // above.
            m_writer.WriteLine(" 40");
            m_writer.WriteLine(height);
            m_writer.WriteLine(" 41");
            m_writer.WriteLine(aspect);
            m_writer.WriteLine(" 42");
            m_writer.WriteLine("50");
            m_writer.WriteLine(" 43");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 44");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 50");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 51");
            m_writer.WriteLine("0");
            m_writer.WriteLine(" 71");
            m_writer.WriteLine("    0");
            m_writer.WriteLine(" 72");
            m_writer.WriteLine("  100");
            m_writer.WriteLine(" 73");
            m_writer.WriteLine("    1");
            m_writer.WriteLine(" 74");
            m_writer.WriteLine("    3");
            m_writer.WriteLine(" 75");
            m_writer.WriteLine("    0");
            m_writer.WriteLine(" 76");
            m_writer.WriteLine("    1");
            m_writer.WriteLine(" 77");
            m_writer.WriteLine("    0");
            m_writer.WriteLine(" 78");
            m_writer.WriteLine("    0");
            m_writer.WriteLine("  0");
            m_writer.WriteLine("ENDTAB");
            m_writer.WriteLine("0");
            m_writer.WriteLine("ENDSEC");
        }


        /// <summary>
        /// Writes the "0" group code and the entity name as two lines through the embedded "\r\n",
        /// then the shared properties from DXFUtils. For any kind not listed it writes nothing and
        /// returns false, so callers skip the points for that entity. m_dxfUtils must already be
        /// set, which SaveDXF does.
        /// </summary>
        public bool WriteEntityPropertiesR11(StreamWriter writer, ref DBase DB, ref Entity e, ref EntList el)
        {
            bool res = true;

            switch (e.GetKind())
            {
                case Kinds.POINT:
                    writer.WriteLine("0\r\nPOINT");
                    break;
                case Kinds.LINE:
                    writer.WriteLine("0\r\nLINE");
                    break;
                case Kinds.ARC:
                    writer.WriteLine("0\r\nARC");
                    break;
                case Kinds.CIRCLE:
                    writer.WriteLine("0\r\nCIRCLE");
                    break;
                case Kinds.LWPOLYLINE:
                    // The LWPOLYLINE kind goes out under the name POLYLINE. The points that follow
                    // come from WriteEntityPointsAndSettings called with false.
                    writer.WriteLine("0\r\nPOLYLINE");
                    break;
                case Kinds.TEXT:
                    writer.WriteLine("0\r\nTEXT");
                    break;

                case Kinds.INSERT:
                    writer.WriteLine("0\r\nINSERT");
                    break;
                default:
                    res = false;
                    break;
            }
            if (res)
            {
                m_dxfUtils.WriteProperties(writer, ref DB, ref e);
            }
            return res;
        }


        /// <summary>
        /// Walks el with First/Next and skips entities whose IsValid is false. This same routine
        /// writes both the main drawing and every block body, so text inside blocks is split the
        /// same way.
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
                            // SetText and SetPoint below act on the object returned by Clone, not
                            // on tp.
                            Text2D t = (Text2D)tp.Clone();

                            // Listing "\r\n" first makes a CRLF count as one break rather than
                            // two. StringSplitOptions.None keeps empty lines, so "A\r\n\r\nB"
                            // gives "A", "", "B" and three TEXT entities.
                            var lines = new List<string>(t.GetText().Split(new[] { "\r\n", "\r", "\n" }, StringSplitOptions.None));

                            double ang = t.GetAngle();
                            Point2D p = new Point2D(t.GetPoint(0));
                            // Each following line moves 1.05 text heights at 90 degrees below the
                            // text angle. With height 2.5 and angle 0, PolarPoint gets distance
                            // 2.625 and direction -π/2.
                            double direction = ang - (Math.PI / 2.0);
                            double step = t.GetHeight();
                            foreach (string s in lines)
                            {
                                t.SetText(s);
                                Entity e = t;
                                if (WriteEntityPropertiesR11(m_writer, ref DB, ref e, ref el))
                                {
                                    m_dxfUtils.WriteEntityPointsAndSettings(m_writer, ref DB, ref e, ref el, false);
                                    // e refers to t, so the position set here is where the next
                                    // line is written. The point advances only after a line has
                                    // gone out.
                                    p = Math2D.PolarPoint(p, step * 1.05, direction);
                                    e.SetPoint(0, p);

                                }
                            }
                        }
                        else
                        {
                            if (WriteEntityPropertiesR11(m_writer, ref DB, ref tp, ref el))
                            {
                                m_dxfUtils.WriteEntityPointsAndSettings(m_writer, ref DB, ref tp, ref el, false);
                            }
                        }
                    }

                } while (el.Next(out tp));
            }
        }


        /// <summary>
        /// Wraps the database's main entity list in an ENTITIES section.
        /// </summary>
        private void WriteEntitiesSection(ref DBase DB)
        {
            m_writer.WriteLine("0");
            m_writer.WriteLine("SECTION");
            m_writer.WriteLine("2");
            m_writer.WriteLine("ENTITIES");
            WriteEntities(ref DB, ref DB.m_EntList);
            m_writer.WriteLine("0");
            m_writer.WriteLine("ENDSEC");
        }


        private void WriteFooter()
        {
            m_writer.WriteLine("0");
            m_writer.WriteLine("EOF");
        }


        /// <summary>
        /// One BLOCK per symbol definition, looked up by the name at index i. Each block is written
        /// on layer "0" with its definition base point as group 10. With no definitions, an empty
        /// BLOCKS section is still written.
        /// </summary>
        private void WriteBlocksSection(ref DBase DB)
        {

            SymDefs symDefs;
            DB.GetSymDefs(out symDefs);

            m_writer.WriteLine("0");
            m_writer.WriteLine("SECTION");
            m_writer.WriteLine("2");
            m_writer.WriteLine("BLOCKS");

            for (int i = 0; i < symDefs.GetDefCount(); i++)
            {
                string name;
                symDefs.GetDefName(i, out name);

                Point2D basePoint = symDefs.GetBasePoint(i);

                EntList defList;
                symDefs.GetDef(out defList, name);

                m_writer.WriteLine("0");
                m_writer.WriteLine("BLOCK");
                m_writer.WriteLine("8");
                m_writer.WriteLine("0");
                m_writer.WriteLine("2");
                m_writer.WriteLine(name);
                m_dxfUtils.WritePoint(m_writer, 10, basePoint);

                // Block members pass through the same WriteEntities as the main drawing.
                WriteEntities(ref DB, ref defList);

                m_writer.WriteLine("0");
                m_writer.WriteLine("ENDBLK");
            }
            m_writer.WriteLine("0");
            m_writer.WriteLine("ENDSEC");
        }


        /// <summary>
        /// A new DXFUtils is made on each call. StreamWriter(fileName) creates or overwrites the
        /// file, and leaving the using block flushes and closes it, so m_writer then refers to a
        /// closed writer. The section order below is the file's layout. I/O errors surface as
        /// exceptions; otherwise the method returns true.
        /// </summary>
        public bool SaveDXF(ref DBase db, string fileName)
        {
            m_dxfUtils = new DXFUtils();

            using (StreamWriter writer = m_writer = new StreamWriter(fileName))
            {

                WriteHeader();
                WriteTables(ref db);
                WriteBlocksSection(ref db);
                WriteEntitiesSection(ref db);
                WriteFooter();
            }
            return true;
        }


    }
}
