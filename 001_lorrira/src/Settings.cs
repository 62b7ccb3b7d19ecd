/*
 * Holds drawing defaults: an index color or RGB color, layer, width, line type, and values for
 * fillet, chamfer, radial copies, offsets and seam allowance, plus dimension, text and symbol
 * sub-settings. The constructor fills them through Init.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace lorrira
{
    [Serializable]
    public class Settings
    {
        // data
        public int m_Color;

        public bool m_UseRGB;
        public int m_Red;
        public int m_Green;
        public int m_Blue;

        public int m_Layer;
        public int m_Width;
        public int m_LType;
        public string m_DrawingName;
        public bool m_ShowHandlePoints;
        public bool m_ShowConstPoints;
        public bool m_RelativeMode;
        public double m_FilletRadius;
        public double m_ChamferDist1;
        public double m_ChamferDist2;
        public int m_RadCopies;
        public double m_RadAngle;

        public double m_FixedOffsetDist;

        public int m_SeamAllowanceLayer;
        /// <summary>
        /// Init does not assign this field, m_DrawingName, the offset layer, width and type, or the
        /// seam allowance line type and width, so calling Init again leaves them as they were.
        /// </summary>
        public System.Drawing.Color m_OffsetColor = System.Drawing.Color.Blue;

        public DimSettings m_DS;
        public TextSettings m_TS;
        public SymbolSettings m_SS;
        public int m_OffsetLayer;
        public int m_OffsetLineWidth;
        public int m_OffsetLineType;

        public int m_SeamAllowanceLineType;
        public int m_SeamAllowanceLineWidth;
        public System.Drawing.Color m_SeamAlowanceColor;

        public Settings()
        {
            Init();
        }

        public void Init()
        {
            m_Color = 12; // White
            m_UseRGB = false;
            m_Red = 255;
            m_Green = 0;
            m_Blue = 0;
            m_Layer = 1;
            m_Width = 0;
            m_LType = 0; // solid
            m_ShowHandlePoints = false;
            m_ShowConstPoints = false;
            m_RelativeMode = true;
            m_FilletRadius = 1.0;
            m_ChamferDist1 = 0.5;
            m_ChamferDist2 = 0.75;
            m_RadCopies = 8;
            // The radial copy defaults are 8 copies over a full turn of 2π radians.
            m_RadAngle = Math.PI * 2.0;

            m_SeamAllowanceLayer = 0;
            m_SeamAlowanceColor = System.Drawing.Color.Green;

            m_FixedOffsetDist = 4.0;

            // New sub-settings objects replace any old ones, so Init also resets the dimension,
            // text and symbol settings.
            m_DS = new DimSettings();
            m_TS = new TextSettings();

            m_SS = new SymbolSettings();
        }
    }
}
