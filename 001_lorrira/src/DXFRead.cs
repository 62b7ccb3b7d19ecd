using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using BrariMex;

namespace lorrira
{
    /// <summary>
    /// Reads a DXF file (R11 or R2000, as DXFWriteR11 and DXFWriteR2000 write them) into the
    /// database. BLOCKS become symbol definitions and ENTITIES are added to the drawing. Read are
    /// LINE, POINT, CIRCLE, ARC, LWPOLYLINE, POLYLINE with its VERTEX list, TEXT and INSERT; other
    /// entities are skipped. Layers named by a number keep it; colours (62) are index colours
    /// turned into RGB. A block whose name is taken already is renamed as LAS loading does, and
    /// the inserts follow the new name.
    /// </summary>
    internal class DXFRead : ISectionParser
    {
        private DBase m_DB;
        private DXFUtils m_dxfUtils = new DXFUtils();

        // the record being read: its entity name and its group pairs
        private string m_Type;
        private List<KeyValuePair<int, string>> m_Groups = new List<KeyValuePair<int, string>>();

        // an R11 POLYLINE collecting its VERTEX records until SEQEND
        private Polyline2D m_Polyline;

        // the block being read in the BLOCKS section
        private string m_BlockName;
        private Point2D m_BlockBase;
        private EntList m_Block;
        private Dictionary<string, string> m_Renamed = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        private bool m_LoadDefsOnly;

        private DXFRead(ref DBase DB, bool LoadDefsOnly)
        {
            m_DB = DB;
            m_LoadDefsOnly = LoadDefsOnly;
        }

        static public bool LoadDXF(ref DBase DB, string fileName)
        {
            return LoadDXF(ref DB, fileName, false);
        }

        /// <summary>
        /// Returns false when the file is missing or holds no DXF section; a malformed file shows
        /// its error and returns false, keeping what was read before the error.
        /// </summary>
        static public bool LoadDXF(ref DBase DB, string fileName, bool LoadDefsOnly)
        {
            bool bRet = false;
            if (File.Exists(fileName))
            {
                DXFRead reader = new DXFRead(ref DB, LoadDefsOnly);
                try
                {
                    using (StreamReader sr = new StreamReader(fileName))
                    {
                        DXFParse parse = new DXFParse(sr);
                        parse.SetSectionParser("BLOCKS", reader);
                        parse.SetSectionParser("ENTITIES", reader);
                        bRet = parse.Parse();
                    }
                }
                catch (Exception e)
                {
                    MessageBox.Show(e.Message);
                    bRet = false;
                }
            }
            return bRet;
        }

        public void ParseGroupCode(DXFParse parse, int groupcode, string value)
        {
            if (groupcode == 0)
            {
                EndRecord(parse.Section);
                m_Type = value.ToUpperInvariant();
                m_Groups.Clear();
            }
            else if (m_Type != null)
            {
                m_Groups.Add(new KeyValuePair<int, string>(groupcode, value));
            }
        }

        private string GetString(int code, string def)
        {
            foreach (KeyValuePair<int, string> g in m_Groups)
            {
                if (g.Key == code)
                    return g.Value;
            }
            return def;
        }

        private double GetDouble(int code, double def)
        {
            string s = GetString(code, null);
            return (s == null) ? def : DXFParse.ToDouble(s);
        }

        private Point2D GetPoint(int xcode)
        {
            return new Point2D(GetDouble(xcode, 0.0), GetDouble(xcode + 10, 0.0));
        }

        /// <summary>
        /// The record read so far is complete: it is turned into an entity, a block start or end,
        /// or a polyline vertex.
        /// </summary>
        private void EndRecord(string section)
        {
            string type = m_Type;
            m_Type = null;
            if (type == null)
                return;

            switch (type)
            {
                case "BLOCK":
                    m_BlockName = GetString(2, "");
                    m_BlockBase = GetPoint(10);
                    m_Block = null;
                    return;
                case "ENDBLK":
                    EndPolyline();
                    m_BlockName = null;
                    m_Block = null;
                    return;
                case "VERTEX":
                    if (m_Polyline != null)
                        m_Polyline.SetPoint(m_Polyline.GetPointCount(), GetPoint(10));
                    return;
                case "SEQEND":
                    EndPolyline();
                    return;
            }

            Entity e = NewEntity(type);
            if (e == null)
                return;
            if (type == "POLYLINE")
            {
                // the vertices follow as VERTEX records
                m_Polyline = (Polyline2D)e;
                return;
            }
            Store(e);
        }

        private void EndPolyline()
        {
            if (m_Polyline != null)
            {
                Entity e = m_Polyline;
                m_Polyline = null;
                if (e.GetPointCount() > 0)
                    Store(e);
            }
        }

        private Entity NewEntity(string type)
        {
            Entity e = null;
            switch (type)
            {
                case "LINE":
                    e = new Line2D();
                    e.SetPoint(0, GetPoint(10));
                    e.SetPoint(1, GetPoint(11));
                    break;
                case "POINT":
                    e = new PointObject2D();
                    e.SetPoint(0, GetPoint(10));
                    break;
                case "CIRCLE":
                    {
                        Point2D cen = GetPoint(10);
                        double r = GetDouble(40, 0.0);
                        e = new Circle2D();
                        e.SetPoint(0, cen);
                        e.SetPoint(1, new Point2D(cen.x + r, cen.y));
                    }
                    break;
                case "ARC":
                    {
                        // DXF arcs run counter-clockwise from angle 50 to angle 51, in degrees.
                        Point2D cen = GetPoint(10);
                        double r = GetDouble(40, 0.0);
                        double a1 = Math2D.DegToRad(GetDouble(50, 0.0));
                        double a2 = Math2D.DegToRad(GetDouble(51, 0.0));
                        if (a2 <= a1)
                            a2 += Math2D.TWOPI;
                        e = new Arc2D();
                        e.SetPoint(0, Math2D.PolarPoint(cen, r, a1));
                        e.SetPoint(1, Math2D.PolarPoint(cen, r, 0.5 * (a1 + a2)));
                        e.SetPoint(2, Math2D.PolarPoint(cen, r, a2));
                    }
                    break;
                case "LWPOLYLINE":
                    {
                        Polyline2D pl = new Polyline2D();
                        pl.SetPolyFlag((short)DXFParse.ToInt(GetString(70, "0")));
                        int n = 0;
                        double x = 0.0;
                        foreach (KeyValuePair<int, string> g in m_Groups)
                        {
                            if (g.Key == 10)
                                x = DXFParse.ToDouble(g.Value);
                            else if (g.Key == 20)
                                pl.SetPoint(n++, new Point2D(x, DXFParse.ToDouble(g.Value)));
                        }
                        if (n == 0)
                            return null;
                        e = pl;
                    }
                    break;
                case "POLYLINE":
                    {
                        Polyline2D pl = new Polyline2D();
                        pl.SetPolyFlag((short)DXFParse.ToInt(GetString(70, "0")));
                        e = pl;
                    }
                    break;
                case "TEXT":
                    {
                        Text2D t = new Text2D();
                        t.ApplyCurrentSettings(ref m_DB);
                        t.SetPoint(0, GetPoint(10));
                        t.SetHeight(GetDouble(40, t.GetHeight()));
                        t.SetText(GetString(1, ""));
                        t.SetAngle(Math2D.DegToRad(GetDouble(50, 0.0)));
                        e = t;
                    }
                    break;
                case "INSERT":
                    {
                        Insert2D ins = new Insert2D();
                        string name = GetString(2, "");
                        string newName;
                        if (m_Renamed.TryGetValue(name, out newName))
                            name = newName;
                        ins.SetName(name);
                        ins.SetPoint(0, GetPoint(10));
                        ins.SetScaleX(GetDouble(41, 1.0));
                        ins.SetScaleY(GetDouble(42, 1.0));
                        ins.SetAngle(Math2D.DegToRad(GetDouble(50, 0.0)));
                        e = ins;
                    }
                    break;
            }
            if (e != null)
                ApplyProperties(e);
            return e;
        }

        /// <summary>
        /// Layer (8) and colour (62); what the record leaves out comes from the current settings.
        /// </summary>
        private void ApplyProperties(Entity e)
        {
            if (!(e is Text2D))
                e.ApplyCurrentSettings(ref m_DB);
            int layer;
            if (int.TryParse(GetString(8, ""), out layer))
                e.SetLayer(layer);
            string color = GetString(62, null);
            if (color != null)
            {
                int aci = DXFParse.ToInt(color);
                // 0 is BYBLOCK and 256 BYLAYER: the current colour stays
                if (aci > 0 && aci < 256)
                    e.SetColor(m_dxfUtils.AciToColor(aci));
            }
        }

        private void Store(Entity e)
        {
            if (m_BlockName != null)
            {
                if (m_Block == null)
                {
                    // the definition is made with its first entity, so empty blocks add nothing
                    string name = m_BlockName;
                    if (m_DB.m_SymDefs.HasDef(name))
                    {
                        name = m_DB.m_SymDefs.ComputeUniqueDefName(name);
                        m_Renamed[m_BlockName] = name;
                    }
                    m_DB.m_SymDefs.NewDef(name, m_BlockBase);
                    m_DB.m_SymDefs.Find(out m_Block, name);
                }
                m_Block.Add(ref e);
            }
            else if (!m_LoadDefsOnly)
            {
                m_DB.Add(ref e);
            }
        }
    }
}
