/*
 * Draws a polyline that can also be filled as a box. When SetDrawFilled turns filling on, Draw
 * first paints a solid rectangle in the chosen color from the screen positions of vertices 0 to 3.
 * It then draws the outline through the base polyline, so the edge lies over the fill.
 */
using System.Drawing;
using System.Drawing.Drawing2D;

namespace lorrira
{
    class Paper2D : Polyline2D
    {
        public bool m_DrawFilled;

        public System.Drawing.Color m_FillColor;

        public void SetDrawFilled(bool b, System.Drawing.Color clr)
        {
            m_DrawFilled = b;
            m_FillColor = clr;
        }

        public override void Draw(ref Graphics G, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            // draw box filled
            if (m_DrawFilled)
            {
                Point P3 = PL.WorldToScreen(this.GetPoint(3));
                Point P0 = PL.WorldToScreen(this.GetPoint(0));
                Point P1 = PL.WorldToScreen(this.GetPoint(1));
                Point P2 = PL.WorldToScreen(this.GetPoint(2));
                // The rectangle's origin is vertex 3 on screen, its width runs to vertex 2 in x
                // and its height runs to vertex 0 in y.
                Rectangle r = new Rectangle(P3.X, P3.Y, (P2.X - P3.X), (P0.Y - P3.Y));
                using (SolidBrush brush = new SolidBrush(m_FillColor))
                    G.FillRectangle(brush, r);
            }
            // draw the polyline
            base.Draw(ref G, ref DB, ref PL, M);
        }
        // constructor
        public Paper2D()
        {
        }
    }
}
