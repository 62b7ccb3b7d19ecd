/*
 * Represents a single world point, stored at index 0 and drawn as a small screen-space cross. Draw
 * and ComputeBounds both transform the point by the given matrix. The bounds pad it by three
 * pixels converted to world units, so the box covers the cross at any zoom. GeneratePoints returns
 * just the stored, untransformed point.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace lorrira
{
    [Serializable]
    class PointObject2D : Entity
    {
        // constructor
        public PointObject2D()
        {
            m_Layer = 1;
            m_Color = 1;
            m_Points.Add(new Point2D());
        }

        // virtuals
        public override int GetKind()
        {
            return (int)Typ.POINT2D;
        }

        // the specific clone call
        public override Entity Clone(Matrix M)
        {
            PointObject2D p = new PointObject2D();
            // The clone has M baked into its point, then takes a copy of the shared entity
            // properties.
            p.SetPoint(0, GetPoint(0) * M);
            p.AssignBaseProperties(this);
            return p;
        }

        // virtual world draw command
        public override void Draw(ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            Entity e = this;

            Pen pen = DB.m_PenMgr.GetPen(ref e);

            Point pt = new Point();
            Point2D P = GetPoint(0);
            P *= M;
            pt = PL.WorldToScreen(P);

            // C is the arm length in pixels, so a point at screen (100,50) gets lines from x 97 to
            // 103 and from y 47 to 53.
            int C = 3;

            // cross-mark
            graphics.DrawLine(pen, pt.X - C, pt.Y, pt.X + C, pt.Y);
            graphics.DrawLine(pen, pt.X, pt.Y - C, pt.X, pt.Y + C);
        }

        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            BRect2D br = new BRect2D();
            Point2D P = GetPoint(0) * M;
            // Converting 3 screen pixels to world distance keeps the bounds matched to the
            // fixed-size cross however far the view is zoomed.
            double Delta = DB.m_Pipeline.ScreenToWorld(3);
            br += new Point2D(P.x - Delta, P.y - Delta);
            br += new Point2D(P.x + Delta, P.y + Delta);

            return br;
        }

        public override BRect2D GetBounds(ref DBase DB)
        {
            Matrix M = new Matrix();
            return ComputeBounds(ref DB, M);
        }

        // point2d generation
        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            Point2DArray A = new Point2DArray();
            A.Add(GetPoint(0));
            return A;
        }
    }
}
