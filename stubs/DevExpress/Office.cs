// Stands in for DevExpress.Office (DocumentUnit) and DevExpress.Office.Utils (Units conversions).
using System.Drawing;

namespace DevExpress.Office
{
    public enum DocumentUnit { Document = 0, Inch = 1, Millimeter = 2, Centimeter = 3, Point = 4 }
}

namespace DevExpress.Office.Utils
{
    /// <summary>Conversions to and from document units (1/300 inch).</summary>
    public static class Units
    {
        public static float InchesToDocumentsF(float value) { return value * 300f; }
        public static int InchesToDocuments(int value) { return value * 300; }
        public static float DocumentsToInchesF(float value) { return value / 300f; }
        public static float MillimetersToDocumentsF(float value) { return value * 300f / 25.4f; }
        public static float CentimetersToDocumentsF(float value) { return value * 300f / 2.54f; }
        public static float PointsToDocumentsF(float value) { return value * 300f / 72f; }
        public static float DocumentsToPointsF(float value) { return value * 72f / 300f; }
        public static float TwipsToDocumentsF(float value) { return value * 300f / 1440f; }
        public static float DocumentsToTwipsF(float value) { return value * 1440f / 300f; }
        public static int PixelsToDocuments(int value, float dpi) { return (int)System.Math.Round(value * 300f / dpi); }
        public static float PixelsToDocumentsF(float value, float dpi) { return value * 300f / dpi; }
        public static int DocumentsToPixels(int value, float dpi) { return (int)System.Math.Round(value * dpi / 300f); }
        public static Size PixelsToDocuments(Size size, float dpiX, float dpiY) { return new Size(PixelsToDocuments(size.Width, dpiX), PixelsToDocuments(size.Height, dpiY)); }
        public static SizeF PixelsToDocumentsF(SizeF size, float dpiX, float dpiY) { return new SizeF(size.Width * 300f / dpiX, size.Height * 300f / dpiY); }
        public static Size DocumentsToPixels(Size size, float dpiX, float dpiY) { return new Size(DocumentsToPixels(size.Width, dpiX), DocumentsToPixels(size.Height, dpiY)); }
    }
}
