// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors enums and option classes shared
// by several controls), built on Windows Forms.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default = 0, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight, AboveText, BelowText, LeftOfText, RightOfText }
    public enum LabelAutoSizeMode { Default = 0, None = 1, Horizontal = 2, Vertical = 3 }

    internal static class ImageLocationHelper
    {
        /// <summary>The Windows Forms image alignment and text relation for an ImageLocation.</summary>
        internal static void Apply(ButtonBase b, ImageLocation loc, bool hasText)
        {
            switch (loc)
            {
                case ImageLocation.TopLeft: b.ImageAlign = ContentAlignment.TopLeft; b.TextImageRelation = TextImageRelation.Overlay; break;
                case ImageLocation.TopCenter: b.ImageAlign = ContentAlignment.TopCenter; b.TextImageRelation = hasText ? TextImageRelation.ImageAboveText : TextImageRelation.Overlay; break;
                case ImageLocation.TopRight: b.ImageAlign = ContentAlignment.TopRight; b.TextImageRelation = TextImageRelation.Overlay; break;
                case ImageLocation.MiddleLeft: b.ImageAlign = ContentAlignment.MiddleLeft; b.TextImageRelation = hasText ? TextImageRelation.ImageBeforeText : TextImageRelation.Overlay; break;
                case ImageLocation.MiddleRight: b.ImageAlign = ContentAlignment.MiddleRight; b.TextImageRelation = hasText ? TextImageRelation.TextBeforeImage : TextImageRelation.Overlay; break;
                case ImageLocation.BottomLeft: b.ImageAlign = ContentAlignment.BottomLeft; b.TextImageRelation = TextImageRelation.Overlay; break;
                case ImageLocation.BottomCenter: b.ImageAlign = ContentAlignment.BottomCenter; b.TextImageRelation = hasText ? TextImageRelation.TextAboveImage : TextImageRelation.Overlay; break;
                case ImageLocation.BottomRight: b.ImageAlign = ContentAlignment.BottomRight; b.TextImageRelation = TextImageRelation.Overlay; break;
                case ImageLocation.AboveText: b.ImageAlign = ContentAlignment.MiddleCenter; b.TextImageRelation = TextImageRelation.ImageAboveText; break;
                case ImageLocation.BelowText: b.ImageAlign = ContentAlignment.MiddleCenter; b.TextImageRelation = TextImageRelation.TextAboveImage; break;
                case ImageLocation.RightOfText: b.ImageAlign = ContentAlignment.MiddleCenter; b.TextImageRelation = TextImageRelation.TextBeforeImage; break;
                case ImageLocation.MiddleCenter: b.ImageAlign = ContentAlignment.MiddleCenter; b.TextImageRelation = hasText ? TextImageRelation.ImageBeforeText : TextImageRelation.Overlay; break;
                default: b.ImageAlign = ContentAlignment.MiddleLeft; b.TextImageRelation = hasText ? TextImageRelation.ImageBeforeText : TextImageRelation.Overlay; break;
            }
        }
    }
}
