/*
 * Groups the options that control how dimensions are drawn and labelled, with named integer codes
 * for the choice fields and two constructors: one sets defaults and one copies another instance.
 */
namespace lorrira
{
    public class DimSettings
    {
        public const int Horizontal = 0;
        public const int Vertical = 1;
        public const int Aligned = 2;

        /// <summary>
        /// Text placement codes reuse the values 0 to 2, so a value has meaning only against the
        /// field it is stored in.
        /// </summary>
        public const int InlineHorizontal = 0;
        public const int InlineAligned = 1;
        public const int AboveLine = 2;

        public const int NormalClosedUnfilled = 0;
        public const int NormalClosedFilled = 1;
        public const int NormalOpen = 2;

        /// <summary>
        /// These upper-case aliases carry the same values as Horizontal, Vertical and Aligned, so
        /// either spelling compares equal.
        /// </summary>
        public const int HORIZONTAL = Horizontal;
        public const int VERTICAL = Vertical;
        public const int ALIGNED = Aligned;

        // m_textPosition: 1 - text above default
        public const int CENTER = 0;
        public const int ABOVE = 1;
        public const int BELOW = 2;

        public const int Inch = 0;
        public const int Centimeter = 1;

        public int m_linearAlignment;      /* DimSettings.Horizontal,..,DimSettings.Aligned */
        public bool m_proximityFixed;
        public double m_extOffset;
        public double m_extBelow;
        public double m_extAbove;

        public int m_arrowType;             /*DimSettings.NormalClosedUnfilled, DimSettings. NormalClosedFilled and DimSettings.NormalOpen */
        public double m_arrowLength;
        public double m_arrowAngle;          /* radians*/

        public double m_textSize;
        public int m_textPosition;
        public double m_textOffset;

        public bool m_extStretch;
        public int m_decimalPrecision;
        public int m_fractionalPrecision;
        public int m_displayUnitType;
        public bool m_showDimUnits;
        public string m_Overwrite;

        /// <summary>
        /// The defaults select aligned dimensions (2), open arrows (2) and text above the line (1).
        /// The arrow angle is pi/10 radians, or 18 degrees, and m_displayUnitType 0 equals Inch.
        /// </summary>
        public DimSettings()
        {
            this.m_linearAlignment = 2;
            this.m_proximityFixed = false;
            this.m_extOffset = 0.5;
            this.m_extBelow = 0.4;
            this.m_extAbove = 0.2;
            this.m_arrowType = 2;
            this.m_arrowLength = 0.4;
            this.m_arrowAngle = 0.3141592653589793;
            this.m_textSize = 0.75;
            this.m_textPosition = 1;
            this.m_textOffset = 0.123;
            this.m_extStretch = false;
            this.m_decimalPrecision = 2;
            this.m_fractionalPrecision = 4;
            this.m_displayUnitType = 0;
            this.m_showDimUnits = true;
            this.m_Overwrite = "";
        }

        /// <summary>
        /// Copies every field one by one; sharing the m_Overwrite reference cannot affect the
        /// source, since strings are immutable. Any field added to the class must also be copied
        /// here, or copies get that field's default.
        /// </summary>
        public DimSettings(DimSettings D)
        {
            this.m_linearAlignment = D.m_linearAlignment;
            this.m_proximityFixed = D.m_proximityFixed;
            this.m_extOffset = D.m_extOffset;
            this.m_extBelow = D.m_extBelow;
            this.m_extAbove = D.m_extAbove;
            this.m_arrowType = D.m_arrowType;
            this.m_arrowLength = D.m_arrowLength;
            this.m_arrowAngle = D.m_arrowAngle;
            this.m_textSize = D.m_textSize;
            this.m_textPosition = D.m_textPosition;
            this.m_textOffset = D.m_textOffset;
            this.m_extStretch = D.m_extStretch;
            this.m_decimalPrecision = D.m_decimalPrecision;
            this.m_fractionalPrecision = D.m_fractionalPrecision;
            this.m_displayUnitType = D.m_displayUnitType;
            this.m_showDimUnits = D.m_showDimUnits;
            this.m_Overwrite = D.m_Overwrite;
        }

    }
}
