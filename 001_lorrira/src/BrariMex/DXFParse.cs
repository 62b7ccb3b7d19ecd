using System;
using System.Collections.Generic;
using System.IO;

namespace BrariMex
{
    /// <summary>
    /// Reads a DXF text file as pairs of lines, a group code and its value. The SECTION, ENDSEC
    /// and EOF markers are handled here; every other pair inside a section goes to the parser
    /// registered for that section's name, followed by the ENDSEC pair so it can finish its
    /// last record. Sections with no parser are skipped.
    /// </summary>
    internal class DXFParse
    {
        private TextReader m_Reader;
        private Dictionary<string, ISectionParser> m_Parsers = new Dictionary<string, ISectionParser>(StringComparer.OrdinalIgnoreCase);
        private string m_Section = "";
        private int m_LineNumber;

        public DXFParse(TextReader reader)
        {
            m_Reader = reader;
        }

        public void SetSectionParser(string sectionName, ISectionParser parser)
        {
            m_Parsers[sectionName] = parser;
        }

        /// <summary>
        /// The name of the section being read, empty between sections.
        /// </summary>
        public string Section
        {
            get { return m_Section; }
        }

        public int LineNumber
        {
            get { return m_LineNumber; }
        }

        /// <summary>
        /// Reads the next pair; false at the end of the file. A group code that is no number
        /// throws a FormatException with its line number.
        /// </summary>
        public bool ReadPair(out int groupcode, out string value)
        {
            groupcode = 0;
            value = null;
            string code = m_Reader.ReadLine();
            if (code == null)
                return false;
            m_LineNumber++;
            string val = m_Reader.ReadLine();
            if (val == null)
                return false;
            m_LineNumber++;
            if (!int.TryParse(code.Trim(), out groupcode))
                throw new FormatException("DXF: group code expected at line " + (m_LineNumber - 1) + ": " + code);
            // Strings keep their inner spaces; only the line's ends are trimmed.
            value = val.Trim();
            return true;
        }

        /// <summary>
        /// Reads the file to its EOF marker (or its end). Returns false when no section was
        /// found, which means the file is no DXF.
        /// </summary>
        public bool Parse()
        {
            bool anySection = false;
            bool expectName = false;
            ISectionParser parser = null;
            int groupcode;
            string value;
            while (ReadPair(out groupcode, out value))
            {
                if (expectName)
                {
                    expectName = false;
                    if (groupcode == 2)
                    {
                        m_Section = value.ToUpperInvariant();
                        m_Parsers.TryGetValue(m_Section, out parser);
                        anySection = true;
                        continue;
                    }
                }
                if (groupcode == 0 && value == "SECTION")
                {
                    expectName = true;
                    parser = null;
                    m_Section = "";
                    continue;
                }
                if (groupcode == 0 && value == "EOF")
                    break;
                if (parser != null)
                    parser.ParseGroupCode(this, groupcode, value);
                if (groupcode == 0 && value == "ENDSEC")
                {
                    parser = null;
                    m_Section = "";
                }
            }
            return anySection;
        }

        public static double ToDouble(string value)
        {
            double d;
            if (double.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out d))
                return d;
            if (double.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.CurrentCulture, out d))
                return d;
            return 0.0;
        }

        public static int ToInt(string value)
        {
            int i;
            if (int.TryParse(value.Trim(), out i))
                return i;
            return (int)ToDouble(value);
        }
    }
}
