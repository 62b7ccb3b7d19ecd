/*
 * Holds program-wide flags, all false after Init, and a bitmap resolution that Init sets to 100
 * pixels per inch. The constructor calls Init, which can be run again to restore these defaults.
 */
using System;

namespace lorrira
{
    [Serializable]
    public class SystemSettings
    {
        public bool m_BlockTwoLetterCommands;
        public bool m_PreviewMode;
        public bool m_ForceExplode;

        // constructor
        public SystemSettings()
        {
            Init();
        }

        // initialization...
        public void Init()
        {
            m_BlockTwoLetterCommands = false;
            m_PreviewMode = false;
            m_ForceExplode = false;

            m_BitmapPixelsPerInch = 100;

        }

        public double m_BitmapPixelsPerInch;
    }
}
