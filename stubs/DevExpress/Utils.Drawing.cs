// Stands in for the DevExpress WinForms controls (DevExpress.Utils.Drawing and DevExpress.Utils.Menu
// helpers shared by the controls), built on Windows Forms.
using System;

namespace DevExpress.Utils.Drawing
{
    public enum ImageLayoutMode { Default = 0, Stretch, ZoomInside, ZoomOutside, StretchHorizontal, StretchVertical, Squeeze, MiddleCenter, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleRight, BottomLeft, BottomCenter, BottomRight }
    public enum ObjectState { Normal = 0, Hot = 1, Pressed = 2, Disabled = 4, Selected = 8 }
}
