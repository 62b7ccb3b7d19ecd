/*
 * Cubic Bezier curve entity defined by four control points, start, two handles and end, at indexes
 * 0 to 3. Drawing uses GDI+ DrawBezier on transformed screen points, unless a vector linetype
 * requires a sampled polyline. Length and sampling go through GeomUtils.
 */
using System.Drawing;

namespace lorrira
{
    class Bezier2D : Entity
    {

        public Bezier2D()
        {
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
        }
        public override int GetKind()
        {
            return 124;
        }

        public override Entity Clone(Matrix M)
        {
            Entity E = new Bezier2D();
            E.SetPoint(idPOINT0, GetPoint(idPOINT0) * M);
            E.SetPoint(idPOINT1, GetPoint(idPOINT1) * M);
            E.SetPoint(idPOINT2, GetPoint(idPOINT2) * M);
            E.SetPoint(idPOINT3, GetPoint(idPOINT3) * M);
            E.AssignBaseProperties(this);
            return E;
        }

        /// <summary>
        /// Length of the untransformed curve, computed from the four control points.
        /// </summary>
        public override double GetLength()
        {
            Point2D p0 = GetPoint(0);
            Point2D p1 = GetPoint(1);
            Point2D p2 = GetPoint(2);
            Point2D p3 = GetPoint(3);
            return GeomUtils.BezierLength(p0, p1, p2, p3);
        }

        /// <summary>
        /// In the direct branch, DrawBezier receives the control points after M and the
        /// world-to-screen conversion, as integer Points.
        /// </summary>
        public override void Draw(ref System.Drawing.Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            Entity E = this;
            System.Drawing.Pen pen = DB.m_PenMgr.GetPen(ref E);
            if (HasVectorLinetype())
            {
                // set the step size to produce the correct detail level based on the current view
                double step = GetStep(ref graphics, ref PL, M);
                Point2DArray PTS = GeneratePoints(ref DB, step);
                DrawWithLinetype(ref E, ref graphics, ref DB, ref PL, M, ref PTS);
            }
            else
            {
                Point2D P0 = GetPoint(0) * M;
                Point2D P1 = GetPoint(1) * M;
                Point2D P2 = GetPoint(2) * M;
                Point2D P3 = GetPoint(3) * M;
                Point spt0 = PL.WorldToScreen(P0);
                Point spt1 = PL.WorldToScreen(P1);
                Point spt2 = PL.WorldToScreen(P2);
                Point spt3 = PL.WorldToScreen(P3);
                graphics.DrawBezier(pen, spt0, spt1, spt2, spt3);
            }
        }

        /// <summary>
        /// Boxes the transformed control points rather than the curve. A Bezier curve lies inside
        /// the convex hull of its control points, so the box contains the curve but can be larger.
        /// </summary>
        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            BRect2D B = new BRect2D();
            for (int i = 0, isize = GetPointCount(); i < isize; i++)
            {
                Point2D np = GetPoint(i) * M;
                B += np;
            }
            return B;
        }

        /// <summary>
        /// Samples the untransformed control points with dt as the step; DB is not used.
        /// </summary>
        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            Point2DArray list = new Point2DArray();
            GeomUtils.ComputeBezierPoints(ref list, GetPoint(0), GetPoint(1), GetPoint(2), GetPoint(3), dt);
            return list;
        }
    }
}
