/*
 * Models a circular arc through three stored points: a start, a point on the arc, and an end. It
 * supplies what the drawing code needs from that arc: evaluation by parameter, length, splitting,
 * picking, bounds and rendering. GetArcData and ComputeArcData turn the three points, optionally
 * transformed by a matrix, into a center, a radius, a start angle and a signed span. Eval,
 * GetLength, GeneratePoints and Draw all build on that data. Sampled point lists from
 * GeneratePoints back the rectangle test, the bounds, the picking distance and linetype drawing.
 * BackBufferInfo records the view and display flags that a cached screen bitmap was rendered with,
 * so a caller can tell whether the bitmap is still usable.
 */
using System;  
using System.Drawing;  

namespace lorrira
{
    [Serializable]
    class Arc2D :Entity
    {
        /// <summary>
        /// Reports a hit when the middle point lies within 0.0001 of the rectangle's lower-left or
        /// upper-right corner. Otherwise it samples the arc every 2.5% of its span, adds the three
        /// defining points, and returns true as soon as any sample falls inside the rectangle,
        /// edges included. The test is therefore only as fine as that sampling.
        /// </summary>
        public override bool IntersectRect(ref DBase DB, ref BRect2D rect)
        {
            Point2D ll = new Point2D(rect.LL());
            Point2D ur = new Point2D(rect.UR());
            Point2D cp = GetPoint(1);
            if (Math2D.Dist(ll, cp) < 0.0001 || Math2D.Dist(ur, cp) < 0.0001)
            {
                return true;
            }
            // * is the point inside the window?                        
            double dStepLength = 0.025;
            Point2DArray aPoints = GeneratePoints(ref DB, dStepLength);
            aPoints.Add(GetPoint(idPOINT0));
            aPoints.Add(GetPoint(idPOINT1));
            aPoints.Add(GetPoint(idPOINT2));
            int iCount = aPoints.Count;
            for (int i = 0; i < iCount; i++)
            {
                if (rect.Inside(aPoints[i]))
                {
                    return true;
                }
            }
            return false;
        }


        /// <summary>
        /// Break and Clone fill the three slots as start (idPOINT0), a point on the arc between the
        /// ends (idPOINT1), and end (idPOINT2).
        /// </summary>
        public Arc2D()
        {
            m_Layer = 1;
            m_Color = 1;
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
            m_Points.Add(new Point2D());
        }

        public override int GetKind()
        {
            return 8;
        }


        /// <summary>
        /// Untransformed form: passes a new default Matrix to the overload below.
        /// </summary>
        public bool GetArcData(out Point2D dpC, out double dRad, out double dStart, out double dSpan)
        {
            Matrix M = new Matrix();
            return GetArcData(out dpC, out dRad, out dStart, out dSpan, M);
        }
        /// <summary>
        /// Transforms the three points by M and derives the center, the radius (center to start),
        /// the start angle and the span. When no circle passes through the points, such as three
        /// collinear points, the outputs stay zero and false is returned. If POINT0 is not reported
        /// as the arc start, the start moves to the far end (start + span) and the span is negated,
        /// so sweeping from dStart by dSpan begins at POINT0.
        /// </summary>
        public bool GetArcData(out Point2D dpC, out double dRad, out double dStart, out double dSpan, Matrix M)
        {
            dpC = new Point2D(0.0, 0.0);
            dRad = 0.0;
            dStart = 0.0;
            dSpan = 0.0;

            Point2D ps = GetPoint(idPOINT0) * M;
            Point2D pm = GetPoint(idPOINT1) * M;
            Point2D pe = GetPoint(idPOINT2) * M;

            if (Math2D.ArcCenter(out dpC, ps, pm, pe) == true)
            {
                dRad = Math2D.Dist(dpC, ps);
                Math2D.ComputeArcStartAndSpanAngles(out dStart, out dSpan, dpC, ps, pm, pe);
                if (Math2D.IsPointArcStart(ps, dpC, ps, pm, pe))
                { 
                }
                else
                {
                    dStart = dStart + dSpan;
                    dSpan *= -1;
                }
                return true;
            }
            return false;
        }

        /// <summary>
        /// Estimates the arc length from the start to pointOn. It samples the arc in 1% steps and
        /// walks the polyline, adding whole segment lengths until it reaches the segment onto which
        /// pointOn projects within 0.0001. There it adds only the part up to the projection and
        /// stops. If no segment qualifies, the result is the full polyline length.
        /// </summary>
        private double ComputeDistanceDownArc(Point2D pointOn)
        {
            double dLength = 0.0;
            Point2DArray list = new Point2DArray();
            GeneratePoints(out list, 0.0, 1.0, 0.01);
            int isize = list.GetSize();
            int isegment = 0;
            if (isize >= 2)
            {
                dLength = 0.0;
                bool bFound = false;
                double dincr = 0.0;
                for (int i = 0; i < (isize - 1) && bFound == false; i++)
                {
                    Point2D p0 = list[i];
                    Point2D p1 = list[(i + 1)];
                    Point2D ps = new Point2D();
                    Math2D.DropPointToLine(out ps, p0, p1, pointOn);
                    if (Math2D.ColinearBetween(p0, p1, ps, 0.0001))
                    {
                        isegment = i;
                        bFound = true;
                        dincr = Math2D.Dist(p0, ps);
                    }
                    else
                    {
                        dincr = Math2D.Dist(p0, p1);
                    }
                    dLength += dincr;
                }
            }
            // When the matching segment index is 4 or more (so imid is at least 2), the polyline
            // sum is replaced by the length of a temporary cloned arc. That arc runs from the
            // start, through a sample re-placed with the center and current radius, to pointOn.
            int imid = (isegment / 2);
            if (imid > 1 && imid < list.GetSize())
            {
                Point2D center = new Point2D();
                double radius = 0.0;
                double startAngle = 0.0;
                double spanAngle = 0.0;
                GetArcData(out center, out radius, out startAngle, out spanAngle);
                Point2D ps = GetPoint(idPOINT0);
                Point2D w = Math2D.PolarPointFromBacksight(center, list[imid], radius, 0.0);
                Point2D pm = w;
                Point2D pe = pointOn;
                Entity e = Clone();
                e.SetPoint(idPOINT0, ps);
                e.SetPoint(idPOINT1, pm);
                e.SetPoint(idPOINT2, pe);
                dLength = e.GetLength();
            }

            return dLength;
        }

        /// <summary>
        /// Finds the point on the arc nearest drop and its parameter tCP as a fraction of arc
        /// length from POINT0. A drop within 1e-06 of an end snaps to that end, with t 0 or 1.
        /// Otherwise tCP is ComputeDistanceDownArc divided by GetLength; for example, a foot π/2
        /// down an arc of length π gives 0.5. A length at or below LORRIRA0001 leaves tCP unchanged
        /// and returns false.
        /// </summary>
        public override bool DropPointToEntity(ref Point2D dpCP, ref double tCP, Point2D drop)
        {
            bool bFound = false;
            Point2D cp = GetCenter();

            Point2D ps = GetFirstPoint();
            double d0 = Math2D.Dist(drop, ps);
            Point2D pe = GetLastPoint();
            double d1 = Math2D.Dist(drop, pe);

            if (d0 < 1e-06)
            {
                bFound = true;
                dpCP = ps; // end point
                tCP = 0.0;
            }
            else if (d1 < 1e-06)
            {
                bFound = true;
                dpCP = pe; // end point
                tCP = 1.0;
            }
            else if (Math2D.DropPointToArc(out dpCP, cp, GetPoint(idPOINT0), GetPoint(idPOINT1), GetPoint(idPOINT2), drop) == true)
            {
                double dLength = GetLength();
                double dBorder = ComputeDistanceDownArc(dpCP);

                if (dLength > LORRIRA0001)
                {
                    tCP = dBorder / dLength;
                    bFound = true;
                }
            }
            return bFound;
        }

        /// <summary>
        /// Splits at parameter t into two clones that keep the base properties. Each piece gets its
        /// own start, end, and the parameter midway between them as its middle point. For t = 0.4,
        /// the first piece uses 0, 0.2 and 0.4, and the second uses 0.4, 0.7 and 1.0.
        /// </summary>
        public override bool Break(out Entity pA0, out Entity pA1, double t)
        {
            Point2D ps = new Point2D();
            Point2D p = new Point2D();
            Point2D pe = new Point2D();
            pA0 = this.Clone();
            Eval(ref ps, 0.0);
            Eval(ref p, t * 0.50);
            Eval(ref pe, t);
            pA0.SetPoint(idPOINT0, ps);
            pA0.SetPoint(idPOINT1, p);
            pA0.SetPoint(idPOINT2, pe);
            pA1 = this.Clone();
            Eval(ref ps, t);
            Eval(ref p, t + (1.0 - t) * 0.5);
            Eval(ref pe, 1.0);
            pA1.SetPoint(idPOINT0, ps);
            pA1.SetPoint(idPOINT1, p);
            pA1.SetPoint(idPOINT2, pe);

            return true;
        }

        /// <summary>
        /// Maps t linearly onto the signed sweep: t 0 gives the start angle, t 1 gives start +
        /// span, and values outside 0..1 continue along the same circle. Returns false, leaving p
        /// unchanged, when the points define no circle.
        /// </summary>
        public override bool Eval(ref Point2D p, double t)
        {
            Point2D center = new Point2D(0.0, 0.0);
            double radius = 0.0;
            double startAngle = 0.0;
            double spanAngle = 0.0;
            if (GetArcData(out center, out radius, out startAngle, out spanAngle))
            {
                p = Math2D.PolarPoint(center, radius, startAngle + (spanAngle * t));
                return true;
            }
            return false;
        }
        /// <summary>
        /// Arc length is the radius times the absolute span in radians, so radius 2 over π/2 gives
        /// π. When there is no circle both outputs are zero and the length is 0.
        /// </summary>
        public override double GetLength()
        {
            double y;
            double x;
            double sang;
            Point2D pcen = new Point2D();
            Matrix m = new Matrix();
            ComputeArcData(out pcen, out x, out y, out sang, ref m);
            return Math.Abs(x * sang);
        }

        /// <summary>
        /// The copy is built from the transformed points, so it already lives in M's space; the
        /// shared entity properties are then copied.
        /// </summary>
        public override Entity Clone(Matrix M)
        {
            Arc2D ARC = new Arc2D();
            ARC.SetPoint(idPOINT0, GetPoint(idPOINT0) * M);
            ARC.SetPoint(idPOINT1, GetPoint(idPOINT1) * M);
            ARC.SetPoint(idPOINT2, GetPoint(idPOINT2) * M);
            ARC.AssignBaseProperties(this);
            return ARC;
        }

        /// <summary>
        /// DB is not used here; dt is the fraction of the span per step, as in the two-argument
        /// overload.
        /// </summary>
        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            Matrix M = new Matrix();
            return GeneratePoints(dt, M);
        }

        /// <summary>
        /// With a vector linetype, the arc is sampled at a view-dependent step and drawn as a
        /// polyline by the linetype code. Otherwise the arc data under M is converted to screen
        /// units and passed to Graphics.DrawArc, which takes the bounding square of the full circle
        /// and angles in degrees.
        /// </summary>
        public override void Draw(ref System.Drawing.Graphics graphics, ref DBase DB,
                                                             ref Pipeline PL, Matrix M)
        {
            Entity E = this;
            if (HasVectorLinetype())
            {
                Point2DArray PTS;
                // set the step size to produce the correct detail level based on the current view
                double step = GetStep(ref graphics, ref PL, M);
                PTS = GeneratePoints(ref DB, step);
                DrawWithLinetype(ref E, ref graphics, ref DB, ref PL, M, ref PTS);
            }
            else
            {
                System.Drawing.Pen pen = DB.m_PenMgr.GetPen(ref E);
                Point2D dPolarCen = new Point2D();
                double dRad = 0.0;
                double dStart = 0.0;
                double dSpan = 0.0;

                if (ComputeArcData(out dPolarCen, out dRad, out dStart, out dSpan, ref M) == true)
                {
                    // find polar center and radii
                    double radii = PL.WorldToScreenDouble(dRad);
                    Point2D polarCen = PL.WorldToScreenDouble(dPolarCen);

                    // calculate upper left point of rectangle
                    double radiiX2 = 2 * radii;
                    RectangleF R = new RectangleF((float)(polarCen.x - radii), (float)(polarCen.y - radii),
                      (float)radiiX2, (float)radiiX2);

                    // Skips arcs whose screen diameter is zero.
                    if (radiiX2 > 0.0)
                    {
                        float fStart = (float)Math2D.RadToDeg(dStart);
                        float fSpan = (float)Math2D.RadToDeg(dSpan);
                        // The angles are negated because screen y runs opposite to world y, which
                        // reverses the direction of every angle.
                        float startAngle = -fStart;
                        float spanAngle = -fSpan;
                        graphics.DrawArc(pen, R,
                                            startAngle, spanAngle);
                    }
                }
            }
        }

        /// <summary>
        /// Bounds come from samples every 10% of the span under M, so an extreme of the curve lying
        /// between two samples can be slightly cut off.
        /// </summary>
        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            BRect2D B = new BRect2D();
            Point2DArray PTS = GeneratePoints(0.1, M);

            for (int i = 0, isize = PTS.Count; i < isize; i++)
            {
                Point2D P = PTS[i];
                B += P;
            }
            return B;
        }

        /// <summary>
        /// Returns the circle center of the untransformed points, or POINT0 itself when ArcCenter
        /// fails.
        /// </summary>
        public override Point2D GetCenter()
        {
            Point2D center = GetPoint(idPOINT0);
            Point2D ps = GetPoint(idPOINT0);
            Point2D pm = GetPoint(idPOINT1);
            Point2D pe = GetPoint(idPOINT2);
            Point2D dpC = new Point2D();
            if (Math2D.ArcCenter(out dpC, ps, pm, pe) == true)
            {
                center = new Point2D(dpC);
            }
            return center;
        }


        /// <summary>
        /// Same derivation as GetArcData, with the matrix passed by reference; GetLength, Draw and
        /// GeneratePoints use this version.
        /// </summary>
        public bool ComputeArcData(out Point2D dpC, out double dRad, out double dStart, out double dSpan, ref Matrix M)
        {
            Point2D ps = GetPoint(idPOINT0) * M;
            Point2D pm = GetPoint(idPOINT1) * M;
            Point2D pe = GetPoint(idPOINT2) * M;

            dpC = pe;
            dRad = 0.0;
            dStart = 0.0;
            dSpan = 0.0;

            if (Math2D.ArcCenter(out dpC, ps, pm, pe) == true)
            {
                dRad = Math2D.Dist(dpC, ps);
                Math2D.ComputeArcStartAndSpanAngles(out dStart, out dSpan, dpC, ps, pm, pe);
                if (Math2D.IsPointArcStart(ps, dpC, ps, pm, pe) == false)
                {
                    dStart += dSpan;
                    dSpan = (-1.0) * dSpan;
                }
                return true;
            }
            return false;
        }

        /// <summary>
        /// Finds where pick lies closest to the polyline aP. It starts from the nearer end point;
        /// minIndex is then a point index and intp stays a new default point. For each segment onto
        /// which pick projects within 0.0001, it keeps the projection if that is closer and records
        /// the segment's first index. Returns false only for an empty list.
        /// </summary>
        private bool FindClosestSegment(ref Point2DArray aP, Point2D pick, out Point2D intp, out double minDist, out int minIndex)
        {
            intp = new Point2D();
            minIndex = 0;
            bool segFound = false;
            minIndex = 0;
            // Returned unchanged when the list is empty.
            minDist = 1.0E+36;
            int npoints = aP.Count;

            if (npoints > 0)
            {
                segFound = true;
                double indA = Math2D.Dist(pick, aP[0]);
                double indB = Math2D.Dist(pick, aP[(npoints - 1)]);
                if (indA < indB)
                {
                    minDist = indA;
                    minIndex = 0;
                }
                else
                {
                    minDist = indB;
                    minIndex = npoints - 1;
                }

                for (int i = 0; i < (npoints - 1); i++)
                {
                    Point2D p0 = new Point2D(aP[i]);
                    Point2D p1 = new Point2D(aP[(i + 1)]);
                    Point2D p = new Point2D(0.0, 0.0);
                    if (Math2D.DropPointToLine(out p, p0, p1, pick, 0.0001) == true)
                    {
                        double d = Math2D.Dist(p, pick);
                        if (d < minDist)
                        {
                            minIndex = i;
                            minDist = d;
                            intp = p;
                        }
                    }
                }
            }
            return segFound;
        }

        /// <summary>
        /// Moves the middle point to keep the radius of the arc constant
        /// </summary>
        public void SetPointAdjustMiddleIfNecessaryKeepExistingRadius(int i, Point2D p)
        {
            Matrix M = new Matrix();
            Point2D center = new Point2D(0.0, 0.0);
            double Radius = 0.0;
            double startAngle = 0.0;
            double spanAngle = 0.0;
            // When an end moves, the arc is sampled at 5% steps and the sample nearest the new
            // position is found. A new middle point is then taken between two neighbouring samples
            // in the part of the arc that is kept, and placed with the existing center and radius.
            // The end point itself is stored as given. Nothing changes when the arc data fails or
            // no sample is found.
            if (GetArcData(out center, out Radius, out startAngle, out spanAngle) == true)
            {
                if (i == idPOINT2)
                {
                    Point2DArray aP = GeneratePoints(0.05, M);
                    int npoints = aP.Count;
                    Point2D intp = new Point2D(0.0, 0.0);
                    double minDist = 1.0E+36;
                    int minIndex = 0;
                    if (FindClosestSegment(ref aP, p, out intp, out minDist, out minIndex) == true)
                    {
                        // Takes the sample halfway between the start and the nearest sample: with
                        // minIndex 10, samples 5 and 6 are averaged. The second index is clamped
                        // to the last sample.
                        int iCloseSeg = minIndex / 2;
                        int iCloseSeg2 = iCloseSeg + 1;
                        if (iCloseSeg2 >= npoints)
                            iCloseSeg2 = npoints - 1;
                        Point2D p0 = aP[iCloseSeg];
                        Point2D p1 = aP[iCloseSeg2];
                        Point2D midpoint = Math2D.MidPoint(p0, p1);
                        midpoint = Math2D.PolarPointFromBacksight(center, midpoint, Radius, 0.0);
                        SetPoint(idPOINT1, midpoint);
                        SetPoint(idPOINT2, p);
                    }
                }
                else if (i == idPOINT0)
                {
                    Point2DArray aP = GeneratePoints(0.05, M);
                    int npoints = aP.Count;
                    Point2D intp = new Point2D(0.0, 0.0);
                    double minDist = 1.0E+36;
                    int minIndex = 0;
                    if (FindClosestSegment(ref aP, p, out intp, out minDist, out minIndex) == true)
                    {
                        // Takes the sample halfway between the nearest sample and the last one:
                        // with 21 samples and minIndex 10, n is 11, n3 is 15 and n4 is 16.
                        int n = npoints - minIndex;
                        int n2 = n / 2;
                        int n3 = minIndex + n2;
                        int n4 = n3 + 1;
                        if (n4 >= npoints)
                            n4 = npoints - 1;
                        Point2D p0 = aP[n3];
                        Point2D p1 = aP[n4];
                        Point2D midpoint = Math2D.MidPoint(p0, p1);
                        midpoint = Math2D.PolarPointFromBacksight(center, midpoint, Radius, 0.0);
                        SetPoint(idPOINT1, midpoint);
                        SetPoint(idPOINT0, p);
                    }
                }
                else
                {
                    // Any other index just replaces the middle point, which can change the circle
                    // and its radius.
                    SetPoint(idPOINT1, p);
                }
            }
        }




        /// <summary>
        /// Samples the arc under M from the start angle in steps of dStep × span, so 0.1 means ten
        /// steps. Each new point rotates the previous one about the center by the fixed step angle,
        /// using a precomputed cos and sin. x0 and y0 are the translation part of that rotation
        /// about dPolarCen. The loop stops once the accumulated angle exceeds the span, and the
        /// exact end point is appended afterwards. dStep must be positive and the span nonzero for
        /// the loop to end.
        /// </summary>
        public Point2DArray GeneratePoints(double dStep, Matrix M)
        {
            Point2DArray list = new Point2DArray();
            Point2D dPolarCen = new Point2D();
            double dRad = 1.0;
            double dStart = 0.0;
            double dSpan = 0.0;

            if (ComputeArcData(out dPolarCen, out dRad, out dStart, out dSpan, ref M) == true)
            {
                double deltheta = dStep * dSpan;
                double co = Math.Cos(deltheta);
                double si = Math.Sin(deltheta);
                double x0 = dPolarCen.x - co * dPolarCen.x + si * dPolarCen.y;
                double y0 = dPolarCen.y - co * dPolarCen.y - si * dPolarCen.x;
                Point2D p = Math2D.PolarPoint(dPolarCen, dRad, dStart);
                list.Add(p);
                double ang = Math.Abs(deltheta);
                do
                {
                    Point2D np = new Point2D();
                    np.x = co * p.x - si * p.y + x0;
                    np.y = co * p.y + si * p.x + y0;
                    list.Add(np);
                    p = np;
                    ang += Math.Abs(deltheta);
                }
                while (ang <= Math.Abs(dSpan));
                p = Math2D.PolarPoint(dPolarCen, dRad, dStart + dSpan);
                list.Add(p);
            }
            else
            {
                list.Add(GetPoint(idPOINT0) * M);
                list.Add(GetPoint(idPOINT1) * M);
                list.Add(GetPoint(idPOINT2) * M);
            }
            return list;
        }
    }

    /// <summary>
    /// Captures the state that a cached bitmap of size w by h was drawn under: a caller-supplied
    /// hash, the pipeline's image and world window corners, and the handle and construction point
    /// display flags.
    /// </summary>
    public class BackBufferInfo
    {
        public int m_HashCode;

        public System.Drawing.Image m_Bitmap;
        public Point2D m_iwll;
        public Point2D m_iwur;
        Point2D m_wll;
        Point2D m_wur;
        public  bool m_showHandlePoints;
        public bool m_showConstructionPoints;

        public BackBufferInfo(int w, int h, int HashCode, ref Pipeline PL, ref DBase DB)
        {
            m_Bitmap = new System.Drawing.Bitmap(w, h);

            m_HashCode = HashCode;
            m_iwll = new Point2D(PL.iwll.x, PL.iwll.y);
            m_iwur = new Point2D(PL.iwur.x, PL.iwur.y);
            m_wll = new Point2D(PL.wll);
            m_wur = new Point2D(PL.wur);
            m_showHandlePoints = DB.m_Vars.m_ShowHandlePoints;
            m_showConstructionPoints = DB.m_Vars.m_ShowConstPoints;
        }

        /// <summary>
        /// The cache is reusable only if every captured value matches the current pipeline and
        /// database. The flags and hash are compared first, then the four corners with
        /// Math2D.Point2DEqual.
        /// </summary>
        public bool Equivalent(int HashCode, ref Pipeline PL, ref DBase DB)
        {
            if (m_showHandlePoints != DB.m_Vars.m_ShowHandlePoints)
                return false;
            if (m_showConstructionPoints != DB.m_Vars.m_ShowConstPoints)
                return false;
            if (m_HashCode != HashCode)
                return false;
            if (!Math2D.Point2DEqual(m_iwll, PL.iwll))
                return false;
            if (!Math2D.Point2DEqual(m_iwur, PL.iwur))
                return false;
            if (!Math2D.Point2DEqual(m_wll, PL.wll))
                return false;
            if (!Math2D.Point2DEqual(m_wur, PL.wur))
                return false;
            return true;
        }
    }
}
