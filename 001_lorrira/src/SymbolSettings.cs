/*
 * Holds a symbol name, rotation angle and x and y scale, with a default of zero angle and scale 1;
 * the second constructor copies another instance field by field. NamePair pairs an old name with a
 * new one.
 */
namespace lorrira
{
    public class SymbolSettings
    {
        public string m_Name;
        public double m_Angle;
        public double m_ScaleX;
        public double m_ScaleY;

        // Constructor
        public SymbolSettings()
        {
            m_Name = "";
            m_Angle = 0.0;
            m_ScaleX = 1.0;
            m_ScaleY = 1.0;
        }

        // Constructor
        public SymbolSettings(SymbolSettings s)
        {
            m_Name = s.m_Name;
            m_Angle = s.m_Angle;
            m_ScaleX = s.m_ScaleX;
            m_ScaleY = s.m_ScaleY;
        }
    }

    public class NamePair
    {
        public string OldName;
        public string NewName;
    }
}
