/*
 * Defines the abstract base for drawing entities. It stores style (layer, linetype, colour index
 * or RGB triple, width), control points, erase, selection and undo counters, a cached bounding
 * rectangle and a small integer extra-data list. Subclasses supply drawing, bounds, cloning,
 * sampling and kind, and may add Eval and FirstDerivativeEval for a curve parameter t from 0 to 1.
 * Base methods such as the ranged GeneratePoints, DistanceToPoint, DropPointToEntity and
 * EvalOffset are built on those. Point edits go through SetPoint or ApplyMatrix, which reset the
 * cached bounds so GetBounds recomputes them lazily. DrawWithLinetype renders a transformed
 * polyline using dash patterns taken from the database linetype table.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows.Forms;
using System.Drawing;

namespace lorrira
{
    [Serializable()]
    public abstract class Entity
    {

        #region kind

        // entity kinds
        public const int KIND_NONE = 0;
        public const int KIND_LINE = 1;
        public const int KIND_POINT = 2;
        public const int KIND_CIRCLE = 3;
        public const int KIND_TEXT = 7;
        public const int KIND_ARC = 8;
        public const int KIND_SYMBOL = 14;
        public const int KIND_POLYLINE = 19;
        public const int KIND_FILLETEDLINE2D = 101;
        public const int KIND_PARABOLA = 102;        
        public const int KIND_LINDIM = 123;
        public const int KIND_BEZIER = 124;
        public const int KIND_BITMAP = 125;
        public const int KIND_KNIT = 126;

        /// <summary>
        /// Alternate names for the line and arc kinds, sharing the same values.
        /// </summary>
        public const int LINE2 = KIND_LINE;
        public const int ARC2 = KIND_ARC;

        /// <summary>
        /// Members reuse the KIND_ constants, so casting a GetKind result to Kind gives a named
        /// value for these five kinds only.
        /// </summary>
        public enum Kind
        {
            LINE = KIND_LINE,
            TEXT = KIND_TEXT,
            INSERT = KIND_SYMBOL,
            POLYLINE = KIND_POLYLINE,
            LINDIM = KIND_LINDIM
        }

        // vertex indexes for GetPoint/SetPoint
        public const int idPOINT0 = 0;
        public const int idPOINT1 = 1;
        public const int idPOINT2 = 2;
        public const int idPOINT3 = 3;

        // values of m_Erase for SetErase
        public static class EraseType
        {
            /// <summary>
            /// Zero is the live state. IsValid treats only 0 as not erased and any other value as
            /// erased.
            /// </summary>
            public const int ERASED_OFF = 0;
        }

        // smallest length or size taken as non zero
        public const double LORRIRA0001 = 0.0001;

        #endregion kind


#region members

        protected int m_Layer;
        protected int m_LType;
        protected int m_Color;
        protected int m_Width;
        /// <summary>
        /// Set by SetColor(Color) and left alone by SetColor(int). When set, m_r, m_g and m_b are
        /// the colour that MatchParameters and ApplyCurrentSettings carry.
        /// </summary>
        protected bool m_UseRGB;
        protected int m_r;
        protected int m_g;
        protected int m_b;
        /// <summary>
        /// Control points. GetPoint and SetPoint build a new Point2D on each read and write.
        /// </summary>
        protected Point2DArray m_Points;
        /// <summary>
        /// Erase level: 0 means live and any other value means erased. MarkErased and SetErase both
        /// write it.
        /// </summary>
        protected int m_Erase;
        /// <summary>
        /// SetSelected stores it as 0 or 1. Any value above 0 reads as selected.
        /// </summary>
        protected int m_Selected;

        protected int m_UndoLevel;
        protected int m_UndoGroup;
        protected int m_RedoGroup;

#region bounds
		
        /// <summary>
        /// Cache that GetBounds fills while it is invalid. Point edits call ResetBounds so it is
        /// rebuilt on the next request.
        /// </summary>
        protected BRect2D m_Bounds;

#endregion bounds


        /// <summary>
        /// Integer slots padded with zeros on demand. Slot 5 keeps flag bits in its low byte and a
        /// value in the bits above.
        /// </summary>
        protected List<int> m_XData;


        protected int m_Handle;

#endregion members




        // constructors

        public Entity() // constructor
        {
            // Defaults: layer 1, colour index 1, and linetype 0, which HasVectorLinetype treats as
            // no vector linetype.
            m_Layer = 1;
            m_LType = 0;
            m_Color = 1;
            m_Width = 0;
            m_UseRGB = false;
            m_r = m_g = m_b = 0;
            m_Erase = 0;
            m_Selected = 0;

            m_UndoLevel = 0;
            m_UndoGroup = 0;
            m_RedoGroup = 0;

            m_Bounds = new BRect2D();
            m_Points = new Point2DArray();

            // Capacity only. The list starts empty and XDataInitIfNecessary adds the six slots on
            // first access.
            m_XData = new List<int>(6);

            m_Handle = 0;
        }

        #region virtual

        public abstract void Draw(ref Graphics G, ref DBase DB, ref Pipeline PL, Matrix M);

        public abstract BRect2D ComputeBounds(ref DBase DB, Matrix M);

        public abstract Entity Clone(Matrix M);

        public abstract Point2DArray GeneratePoints(ref DBase DB, double dt);

        public virtual double GetArea(ref DBase DB)
        {
            return 0;
        }

        public virtual bool IsEntityPoint(Point2D dp)
        {
            // Any control point within 0.0001 of dp counts, the same size as LORRIRA0001.
            for (int j = GetPointCount(), i = 0; i < j; i++)
            {
                if (Math2D.Dist(dp, GetPoint(i)) < 0.0001)
                {
                    return true;
                }
            }

            return false;
        }

        public virtual bool IsNotch()
        {
            return false;
        }

        // Get entity kind
        public abstract int GetKind();

        #endregion virtual

        public string ReportPoints()
        {
            string report = "";

            // Each line holds the point index, x and y separated by spaces, using the current
            // culture's default number format.
            for (int j = GetPointCount(), i = 0; i < j; i++)
            {
                Point2D pt = GetPoint(i);
                string sx = pt.x.ToString();
                string sy = pt.y.ToString();
                string S = i.ToString() + " " + sx + " " + sy + "\n";
                report = report + S;
            }

            return report;
        }
        public int GetHandle() { return m_Handle; }
        public void SetHandle(int h) { m_Handle = h; }
        public void RemovePoint(int index)
        {
            var j = GetPointCount();
            // Out-of-range indexes are ignored. A removal resets the cached bounds.
            if (index >= 0 && index < j)
            {
                m_Points.RemoveAt(index);
                ResetBounds();
            }
        }


        public bool HasBoundary(ref DBase DB, double bufferSpace, bool RestrictedByLayers)
        {
            // True only when an override of GetBoundary returns an entity. The base version
            // returns null, so the base answer is false.
            if (GetBoundary(ref DB, bufferSpace, RestrictedByLayers) == null)
            {
                return false;
            }

            return true;
        }



        public virtual void SetEntityFillFlag(bool b)
        {
            // this is overridden if it applies for a particular entity type.
        }

        public virtual bool GetEntityFillFlag()
        {
            return false;
        }

        public virtual int GetNearPointSnapPoints
        (
            ref DBase DB,
            out Point2DArray A
        )
        {
            // Snap candidates are copies of the control points. Returns how many were added.
            A = new Point2DArray();
            for (int j = GetPointCount(), i = 0; i < j; i++)
            {
                Point2D P = GetPoint(i);
                A.Add(P);
            }
            return A.Count;
        }

        public virtual bool Break(
            out Entity pE0,
            out Entity pE1,
            double t)
        {
            // Default: the entity cannot be split, and both parts are null.
            pE0 = null;
            pE1 = null;
            return false;
        }

        public virtual bool Eval(ref Point2D dp, double t)
        {
            // Default for entities without a parametric form: a zero point and false. This makes
            // the ranged GeneratePoints return an empty list and false.
            dp.x = 0;
            dp.y = 0;
            return false;
        }

        public virtual bool FirstDerivativeEval(ref Point2D p, double t)
        {
            // Tangent at t. Returning false tells EvalOffset and EvalDropPointParameter that no
            // tangent is available.
            p.x = 0;
            p.y = 0;
            return false;
        }

        /*
            Please notice tEnd.
        */
        public virtual bool GeneratePoints(
            out Point2DArray P, 
            double tStart, 
            double tEndIn, 
            double dT)
        {
            // Samples Eval at tStart, tStart+dT, and so on, while t stays below tEndIn - dT, then
            // adds one sample at exactly tEndIn. The end point therefore comes from the exact
            // parameter rather than an accumulated sum. With tStart 0, tEndIn 1 and dT 0.25, the
            // loop stops before 0.75, giving samples at 0, 0.25, 0.5 and 1.
            bool ok = true;
            P = new Point2DArray();

            double t = tStart;
            double tEnd = tEndIn - dT; // This is VERY IMPORTANT! ******
            Point2D p = new Point2D();

            for (; t < tEnd; t += dT)
            {
                if (Eval(ref p, t))
                {
                    P.Add(p);
                }
                else
                {
                    ok = false;
                }
            }

            // compute tEnd.
            if (ok)
            {
                // The final sample is only attempted if every earlier Eval succeeded.
                if (Eval(ref p, tEndIn))
                {
                    P.Add(p);
                }
                else
                {
                    ok = false;
                }
            }

            if (!ok)
            {
                // Any failed Eval leaves P empty, so callers get either the full sample set or
                // nothing.
                P.Clear();
            }

            return ok;
        }

        public virtual Entity GetBoundary(ref DBase DB, double bufferSpace, bool RestrictedWithLayers)
        {
            return null;
        }

        public virtual void ComputeUsedDefs(
            ref DBase DB,
            ref HashSet<string> A)
        {		
        }

        public virtual void ApplyMatrix(Matrix M)
        {		
            // Goes through the virtual GetPoint and SetPoint, so subclasses that override them are
            // transformed through their own accessors. Bounds are reset once more at the end.
            for (int j = GetPointCount(), i = 0; i < j; i++)
            {
                Point2D pt = GetPoint(i);
                Point2D ptt = pt * M;
                SetPoint(i, ptt);
            }

            ResetBounds();
        }

        public Entity Clone()
        {
            // Passes a default-constructed Matrix to the abstract Clone(Matrix).
            Matrix M = new Matrix();
            return Clone(M);
        }

        private void XDataInitIfNecessary()
        {
            // Pads with zeros up to six slots so indexes 0 to 5 exist. Lists that are already
            // longer are left alone.
            while (m_XData.Count < 6)
            {
                int zero = 0;
                m_XData.Add(zero);
            }
        }


        public bool GetDoNotExplode()
        {
            this.XDataInitIfNecessary();
            // Reads true when any of the low four bits of slot 5 is set. The setter below writes
            // bit 0.
            return ((m_XData[5] & 0xf) == 0 ? false : true);
        }
        public void SetDoNotExplode(bool b)
        {
            this.XDataInitIfNecessary();
            int i = m_XData[5];
            int j = (b ? 1 : 0);
            // Clears bit 0 by shifting right and back, then ORs in the flag, leaving the other
            // bits unchanged. Example: slot 5 = 0x302 with b true gives 0x303.
            int x = ((i >> 1) << 1) | j;
            m_XData[5] = x;
        }



        public int GetXDataRaw(int i)
        {
            this.XDataInitIfNecessary();

            // Returns the stored slot unchanged, including slot 5's flag byte. Indexes outside 0
            // to 5 give 0.
            if (i >= 0 && i <= 5)
            {
                return m_XData[i];
            }

            return 0;
        }
        public int GetXData(int i)
        {
            this.XDataInitIfNecessary();

            if (i >= 0 && i <= 5)
            {
                int x = m_XData[i];

                // Slot 5 hides its flag byte, so 0x703 reads as 7. Indexes above 5 read as 0 even
                // if SetXData stored a value there.
                if (i == 5)
                {
                    x >>= 8;
                }

                return x;
            }

            return 0;
        }
        public void SetXDataRaw(int i, int x)
        {
            this.XDataInitIfNecessary();

            // Writes the whole slot, flag byte included. Indexes outside 0 to 5 are ignored.
            if (i >= 0 && i <= 5)
            {
                m_XData[i] = x;
            }
        }
        public void SetXData(int i, int x)
        {
            this.XDataInitIfNecessary();

            if (i >= 0)
            {
                // Unlike the other accessors, this grows the list past six slots for larger
                // indexes. Negative indexes are ignored.
                while (m_XData.Count <= i)
                {
                    int zero = 0;
                    m_XData.Add(zero);
                }

                // Slot 5 stores the value shifted left 8 bits, above the preserved low byte. Slot
                // 5 = 0x03 with x = 7 gives 0x703, which GetXData reads back as 7.
                if (i == 5)
                {
                    var save = m_XData[5] & 255; // keep bits that are set.
                    int y = x;
                    y <<= 8;
                    y |= save;
                    m_XData[5] = y;
                    return;
                }

                m_XData[i] = x;
            }
        }

        public virtual void GetConstructionPoints(ref Point2DArray P)
        {
            // Appends to P without clearing it first.
            for (int j = GetPointCount(), i = 0; i < j; i++)
            {
                Point2D pt = GetPoint(i);
                P.Add(pt);
            }
        }

        public virtual double GetAngle()
        {
            return 0;
        }

        public virtual void GetReferencePoint(ref Point2DArray P)
        {
        }

        public virtual double GetLength()
        {
            return 0;
        }







        public double DistanceToPoint(ref DBase DB, Point2D p)
        {
            // Same as the three-argument form with a default-constructed Matrix.
            Matrix M = new Matrix();

            return DistanceToPoint(ref DB, p, M);
        }

        public virtual double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            // Samples the entity at step 0.05 and moves the samples by M. It starts from the
            // distance to the first sample, then lowers it to any shorter perpendicular drop onto
            // a chord between neighbouring samples that Math2D.DropPointToLine accepts. With no
            // samples the result is double.MaxValue.
            double dt = 0.05;
            Point2DArray A = GeneratePoints(ref DB, dt);
            double d = double.MaxValue;
            int n = A.Count;
            if (n > 0)
            {
                // The starting distance is taken to the first sample after M is applied, like
                // the transformed samples used by the chords below.
                d = (A[0] * M).Distance(p);

                for (int i = 0; i < n; i++)
                {
                    A[i] = A[i] * M;
                }
            }

            for (int i = 0; i < n - 1; i++)
            {
                Point2D A0 = A[i];
                Point2D A1 = A[i + 1];
                Point2D px = new Point2D();

                if (Math2D.DropPointToLine(out px, A0, A1, p))
                {
                    var delta = px.Distance(p);

                    if (delta < d)
                    {
                        d = delta;
                    }
                }
            }

            return d;
        }

        private bool DropPointToEntity(
            Point2D drop,
            double tStart,
            double tEnd,
            double dt,
            ref Point2D dpPointOn,
            ref double tPointOn)
        {
            // A step near zero would never advance t, so the scan is refused.
            if (Math.Abs(dt) < 1.0e-8)
            {
                return false;
            }

            bool found = false;
            // Scans chords from t to t+dt and keeps the nearest foot of perpendicular that lies on
            // its chord within 1e-4. It maps that foot back to a parameter as t + dt times
            // dt_fraction: a fraction of 0.3 on the chord starting at t = 0.4 with dt = 0.2 gives
            // tPointOn = 0.46. dpPointOn is not written here.
            double close = 1.0e+36;

            for (var t = tStart; t < tEnd; t += dt)
            {
                var pt = new Point2D(0, 0);
                var ptz = new Point2D(0, 0);
                Eval(ref pt, t);
                Eval(ref ptz, t + dt);
                var ptxsect = new Point2D(0, 0);

                if (Math2D.DropPointToLineNoBetweenTest(out ptxsect, pt, ptz, drop))
                {
					if (Math2D.ColinearBetween(pt, ptz, ptxsect, 1.0E-4))
					{
                    var dist = Math2D.Dist(ptxsect, drop);

                        if (dist < close)
                        {
                            Point2D P = new Point2D();
                            double dt_fraction = 0;
                            Math2D.DropPerpToLineWitht(out P, pt, ptz, drop, out dt_fraction);
                            close = (double)dist;
                            tPointOn = t + (dt * dt_fraction);

                            found = true;
                        }
                    }
                }
            }

            return found;
        }

        private double EvalDropPointParameter(Point2D drop, double t)
        {
            // Cosine between the unit tangent at t and the unit vector from the curve point to
            // drop; it is 0 where the drop meets the curve at a right angle. Returns 1e36 when no
            // tangent is available, which callers read as failure.
            Point2D pt = new Point2D();
            Eval(ref pt, t);
            Point2D Tpt = new Point2D();

            if (FirstDerivativeEval(ref Tpt, t))
            {
                Point2D ndp = Math2D.Normalize(drop - pt);
                Point2D Tdp = Math2D.Normalize(Tpt);
                return Math2D.DotProduct(ndp, Tdp);
            }

            return 1.0e+36;
        }

        public virtual bool DropPointToEntity(
            ref Point2D dpCP,
            ref double tCP,
            Point2D drop)
        {
            // Coarse pass: five chords over the whole range 0 to 1, so dt = 0.2.
            int divs = 5;
            tCP = 0;
            dpCP = new Point2D(0, 0);
            double epsilon = 0.001;

            Point2D dpTmp = new Point2D(0, 0);
            double tTmp = 0;
            double tStart = 0;
            double tEnd = 1;
            double dt = (tEnd - tStart) / divs;
            double tPointOn = 0;

            if (DropPointToEntity(drop, tStart, tEnd, dt, ref dpTmp, ref tPointOn))
            {
                double eval = Math.Abs(EvalDropPointParameter(drop, tPointOn));

                // No tangent, or a parameter outside 0 to 1, ends the search with false.
                if (eval >= 1.0e+36 || tPointOn < 0 || tPointOn > 1)
                {
                    return false;
                }

                bool overrun = false;

                // Each refinement round rescans a window of one previous dt on each side of the
                // last hit, clamped to 0..1, again in five chords. This repeats until the cosine
                // is at most 0.001. Unclamped windows shrink dt to 2/5 per round (0.2, 0.08,
                // 0.032), and a hit at t = 0.43 gives the window 0.23 to 0.63.
                while (eval > epsilon && !overrun)
                {
                    tStart = tPointOn - dt;

                    if (tStart < 0)
                    {
                        tStart = 0;
                    }

                    tEnd = tPointOn + dt;

                    if (tEnd > 1)
                    {
                        tEnd = 1;
                    }

                    dt = (tEnd - tStart) / divs;

                    if (DropPointToEntity(drop, tStart, tEnd, dt, ref dpTmp, ref tPointOn))
                    {
                        eval = Math.Abs(EvalDropPointParameter(drop, tPointOn));
                    }
                    else
                    {
                        DropPointToEntity(drop, tStart, tEnd, dt, ref dpTmp, ref tPointOn);
                        // When the rescan finds nothing, eval is forced to 0 so the loop ends and
                        // keeps the last found parameter.
                        eval = 0;
                    }

                    if (eval >= epsilon)
                    {
                        // Still not converged with a tiny step, or with the parameter pinned at an
                        // end, counts as overrun and gives false.
                        if (Math.Abs(dt) < .000001 || (tPointOn <= 0) || (tPointOn >= 1))
                        {
                            overrun = true;
                        }
                    }
                }

                if (overrun)
                {
                    return false;
                }

                // On success, returns the curve point evaluated at the refined parameter.
                Eval(ref dpCP, tPointOn);
                tCP = tPointOn;

                return true;
            }

            DropPointToEntity(drop, tStart, tEnd, dt, ref dpTmp, ref tPointOn);//should be same as before.

            return false;
        }



        public bool InPointRange(int Index)
        {
            return (Index >= 0) && (Index < GetPointCount());
        }

        public virtual int GetPointCount()
        {
            return m_Points.Count;
        }
 
        public virtual Point2D GetPoint(int i)
        {
            // Returns a copy, and (0, 0) for an out-of-range index rather than throwing.
            // GetLastPoint on an empty entity therefore gives (0, 0).
            var n = m_Points.Count;

            if (i >= 0 && i < n)
            {
                return new Point2D(m_Points[i]);
            }

            return new Point2D(0, 0);
        }

        public virtual void SetPoint(int i, Point2D dp)
        {
            // Writing past the end pads with (0, 0) points up to index i. Each write resets the
            // cached bounds.
            while (i >= m_Points.Count)
            {
                m_Points.Add(new Point2D(0, 0));
            }

            m_Points[i] = new Point2D(dp.x, dp.y);
            ResetBounds();
        }

        public bool GetUseRGB()
        {
            return m_UseRGB;
        }
        public void GetRGB(out int r, out int g, out int b)
        {
            r = m_r;
            g = m_g;
            b = m_b;
        }

        public virtual void SetColor(Color c)
        {
            // Switches to RGB mode while keeping the colour index m_Color.
            SetUseRGB(true);
            m_r = c.R;
            m_g = c.G;
            m_b = c.B;
        }

        public virtual void SetColor(int c)
        {
            // Changes only the index and leaves m_UseRGB as it was.
            m_Color = c;
        }

        public virtual void SetLType(int index)
        {
            m_LType = index;
        }

        public virtual void SetWidth(int w)
        {
            m_Width = w;
        }

        public virtual void SetUseRGB(bool b)
        {
            m_UseRGB = b;
        }

        public virtual void SetRGB(int r, int g, int b)
        {
            m_r = r;
            m_g = g;
            m_b = b;
        }

        public virtual void SetRGB(int rgb)
        {
            // BitConverter gives bytes in host order. On little-endian hosts red is the lowest
            // byte, so 0x00332211 gives r 0x11, g 0x22 and b 0x33. The top byte is ignored and
            // m_UseRGB is not changed.
            byte[] bytes = System.BitConverter.GetBytes(rgb);
            m_r = bytes[0];
            m_g = bytes[1];
            m_b = bytes[2];
        }

        public virtual void ResetBounds()
        {
            m_Bounds.Reset();
        }

        public virtual Point2D GetCenter()
        {
            return GetPoint(0);
        }

        public virtual void AssignBaseProperties(Entity e)
        {
            // Copies style only. Points, erase, selection, undo state and handle are untouched.
            m_Layer = e.m_Layer;
            m_LType = e.m_LType;
            m_Color = e.m_Color;
            m_Width = e.m_Width;
            m_UseRGB = e.m_UseRGB;
            m_r = e.m_r;
            m_g = e.m_g;
            m_b = e.m_b;

            // Copies through GetXData and SetXData, so slot 5 takes only the source's value part
            // and this entity keeps its own flag byte. Slots past 5 read as 0 and are written as
            // 0. A source that never touched its extra data has an empty list, so nothing is
            // copied.
            for (int j = e.m_XData.Count, i = 0; i < j; i++)
            {
                this.SetXData(i, e.GetXData(i));
            }
        }

        // LAS files.
        public virtual void ReadLASEntityData(ref BinaryReader binReader, int size)
        {
            // Consumes size bytes and drops them. This keeps the reader at the start of the next
            // record when an entity has no extra data of its own to parse.
            byte[] rest = new byte[size];
            rest = binReader.ReadBytes(size);
        }

        public virtual void WriteLASEntityData(ref BinaryWriter binWriter)
        {
            // if an entity does not have extra data to save this function is not overridden 
            //		it just says "I have no additional data".  If it has additional data, this
            //		function is overridden, the size is computed, and that size is written first.
            //		this allows older version reading programs to skip over the extra data fields if
            //		necessary.
			// Writes a size of 0
			
            int writeSize = 0;
            binWriter.Write(writeSize);
        }

        public virtual BRect2D GetBounds(ref DBase DB)
        {
            // Computes with a default-constructed Matrix only while the cache is invalid. Later
            // calls return the cached rectangle until ResetBounds.
            if (!m_Bounds.IsValid())
            {
                var M = new Matrix();
                m_Bounds = this.ComputeBounds(ref DB, M);
            }

            return m_Bounds;
        }

#region member_not_class member access has been removed.

        public int GetColor()
        {
            return m_Color;
        }
        public int GetLayer()
        {
            return m_Layer;
        }
        public void SetLayer(int Layer)
        {
            m_Layer = Layer;
        }

        public bool HasVectorLinetype()
        {
            // Index 0 means no vector linetype. DrawWithLinetype looks up linetype LType - 1.
            return m_LType > 0;
        }

        public int GetLType()
        {
            return m_LType;
        }

        public int GetWidth()
        {
            return m_Width;
        }

        public int GetUndoLevel()
        {
            return m_UndoLevel;
        }
        public void SetUndoLevel(int Level)
        {
            m_UndoLevel = Level;
        }

        public int GetUndoGroup()
        {
            return m_UndoGroup;
        }
        public void SetUndoGroup(int Level)
        {
            m_UndoGroup = Level;
        }

        public int GetRedoGroup()
        {
            return m_RedoGroup;
        }
        public void SetRedoGroup(int Level)
        {
            m_RedoGroup = Level;
        }

        public void MarkErased(int Erase)
        {
            // Same effect as SetErase.
            m_Erase = Erase;
        }
		//  This is only when the drawing is written to LAS. 
        // And this is called on the union the database and undo/redo levels.
        // not this on the memory database. These tests check the database erase flag.
		//
        public bool IsErased()
        {
            return (m_Erase == 0) ? false : true;
        }
        public bool IsValid()
        {
            // Exact complement of IsErased.
            return (m_Erase == 0) ? true : false;
        }

        public int GetEraseLevel()
        {
            return m_Erase;
        }
        public int GetErase()
        {
            return m_Erase;
        }

        public void SetErase(int Erase)
        {
            m_Erase = Erase;
        }

        public bool IsSelected()
        {
            return (m_Selected > 0) ? true : false;
        }
        public bool GetSelected()
        {
            return (m_Selected > 0) ? true : false;
        }

        public void SetSelected(bool Selected)
        {
            if (Selected)
            {
                m_Selected = 1;
            }
            else
            {
                m_Selected = 0;
            }
        }

        public virtual Point2D GetFirstPoint()
        {
            return GetPoint(0);
        }
        public virtual Point2D GetLastPoint()
        {
            // With no points this asks for index -1, which GetPoint answers with (0, 0).
            int Last = GetPointCount() - 1;
            return GetPoint(Last);
        }

        public virtual void SetFirstPoint(Point2D dp)
        {
            SetPoint(0, dp);
        }

        public virtual void SetLastPoint(Point2D dp)
        {
            int Last = GetPointCount() - 1;
            SetPoint(Last, dp);
        }

        public virtual void ReversePoints()
        {
            m_Points.Reverse();
        }

        public virtual bool InsideRect(ref DBase DB, ref BRect2D rect)
        {
            // Tests only the samples at step 0.05. An entity with no samples counts as inside.
            double dt = 0.05;
            Point2DArray A = GeneratePoints(ref DB, dt);

            for (int n = A.Count, i = 0; i < n; i++)
            {
                Point2D P = A[i];

                if (!rect.Inside(P))
                {
                    return false;
                }
            }

            return true;
        }

        public virtual bool IntersectRect(ref DBase DB, ref BRect2D rect)
        {
            // True as soon as one sample lies inside rect. A crossing with no sample inside reads
            // as false.
            double dt = 0.05;
            Point2DArray A = GeneratePoints(ref DB, dt);

            for (int n = A.Count, i = 0; i < n; i++)
            {
                if (rect.Inside(A[i]))
                {
                    return true;
                }
            }

            return false;
        }

        public virtual bool TransformPointsInsideRect(ref DBase DB, ref BRect2D rect, ref Matrix M)
        {
            // Moves only the control points inside rect and leaves the rest, so the entity is
            // stretched rather than moved. True when at least one point moved.
            bool result = false;

            for (int i = 0; i < GetPointCount(); i++)
            {
                Point2D P = GetPoint(i);

                if (rect.Inside(P))
                {
                    SetPoint(i, P * M);
                    result = true;
                }
            }

            return result;
        }

        public virtual bool TransformPointsEqualToPoint(ref DBase DB, Point2D thePoint, ref Matrix M)
        {
            // Same as above, but selects the points equal to thePoint under Point2D.Equal.
            bool result = false;

            for (int i = 0; i < GetPointCount(); i++)
            {
                Point2D P = GetPoint(i);

                if (P.Equal(thePoint))
                {
                    SetPoint(i, P * M);
                    result = true;
                }
            }

            return result;
        }

        public virtual bool Explode(ref DBase DB, out EntList List, Matrix M)
        {
            // Default: not explodable, with an empty output list.
            List = new EntList();
            return false;
        }

        // Entity Pasteboard.
        public virtual void MatchParameters(ref DBase DB)
        {
            // Copies this entity's style into the drawing's current settings. The RGB flag is
            // cleared first and set again, with the colour, only when this entity uses RGB.
            DB.m_Vars.m_Layer = GetLayer();
            DB.m_Vars.m_Color = GetColor();
            DB.m_Vars.m_LType = GetLType();
            DB.m_Vars.m_Width = GetWidth();
            DB.m_Vars.m_UseRGB = false;

            if (m_UseRGB)
            {
                DB.m_Vars.m_UseRGB = true;
                DB.m_Vars.m_Red = this.m_r;
                DB.m_Vars.m_Green = this.m_g;
                DB.m_Vars.m_Blue = this.m_b;
            }
        }

        // Entity Copy.
        public virtual void MatchParameters(Entity e)
        {
            AssignBaseProperties(e);
        }

        public virtual void ApplyCurrentSettings(ref DBase DB)
        {
            // Reverse of MatchParameters(DB). Layer, colour index, linetype and width go through
            // the virtual setters, while the RGB fields are written directly, so no
            // SetColor(Color) override is involved.
            SetLayer(DB.m_Vars.m_Layer);
            SetColor(DB.m_Vars.m_Color);
            SetLType(DB.m_Vars.m_LType);
            SetWidth(DB.m_Vars.m_Width);

            this.m_UseRGB = false;

            if (DB.m_Vars.m_UseRGB)
            {
                this.m_UseRGB = true;
                this.m_r = DB.m_Vars.m_Red;
                this.m_g = DB.m_Vars.m_Green;
                this.m_b = DB.m_Vars.m_Blue;
            }
        }

        public virtual double GetStep(ref Graphics G, ref Pipeline PL, Matrix M)
        {
            // Picks a parameter step from the entity's size on screen: s1 = length × matrix x
            // scale × view scale / dpi, and step = 1 / (6 s1), clamped to 0.01..0.1. Example:
            // length 10, scale 1, view scale 96 and 96 dpi give s1 = 10 and step ≈ 0.0167. A zero
            // length makes the step infinite, and the clamp returns 0.1.
            double length = GetLength();
            double scale = M.GetScale().x;
            double masterScale = PL.GetViewScale();
            double dpiX = G.DpiX;
            double s1 = length * scale * masterScale / dpiX;
            double stepDiv = 6;
            double step = 1.0 / (stepDiv * s1);

            if (step < 0.01)
            {
                step = .01;
            }

            if (step > 0.1)
            {
                step = .1;
            }

            return step;
        }

#endregion member_not_class member access

        // Most entity's objects that are translated and can then compute this.
        public bool EvalOffset(ref Point2D p, double t, double Offset)
        {
            // Offsets along the normal: the tangent (x, y) is turned to (-y, x), normalized,
            // scaled by Offset and added to the curve point. False when no tangent is available or
            // the normal has zero length.
            Point2D Tp = new Point2D();

            if (FirstDerivativeEval(ref Tp, t))
            {
                Point2D mp = new Point2D();
                Eval(ref mp, t);

                Point2D Np = new Point2D();
                Np.x = -Tp.y;
                Np.y = Tp.x;
                Np = Math2D.Normalize(Np);

                if (Math2D.Dist(Np) > 0)
                {
                    p = mp + (Np * Offset);
                    return true;
                }

                return false;
            }

            return false;
        }

        public static void OutputLine(ref Pen thePen, ref Graphics graphics, ref Pipeline PL, Point2D p0, Point2D p1)
        {
            // Maps both world points through the pipeline and draws one pen segment in screen
            // pixels.
            Point p0s = PL.WorldToScreen(p0);
            Point p1s = PL.WorldToScreen(p1);
            graphics.DrawLine(thePen, p0s.X, p0s.Y, p1s.X, p1s.Y);
        }


        public static void DrawWithLinetype
        (
            ref Entity e,
            ref Graphics graphics,
            ref DBase DB,
            ref Pipeline PL,
            Matrix M,
            Point2D p0, 
            Point2D p1
        )
        {
            // Wraps a single segment as a two-point polyline.
            Point2DArray points = new Point2DArray();
            points.Add(p0);
            points.Add(p1);
            DrawWithLinetype(ref e, ref graphics, ref DB, ref PL, M, ref points);
        }

        public static void DrawWithLinetype
        (
            ref Entity e, 
            ref Graphics graphics, 
            ref DBase DB, 
            ref Pipeline PL, 
            Matrix Min,
            ref Point2DArray Gin
        )
        {
            // Works on a transformed copy, so Gin itself is not modified.
            Point2DArray G = new Point2DArray();
            for (int i = 0; i < Gin.Count; i++)
            {
                var p = Gin[i] * Min;
                G.Add(p);
            }
            
            Pen thePen = DB.m_PenMgr.GetPen(ref e);
            bool drawit = true;
            double[] da = new double[16];
            bool worldsize = true;
            // LType 0 gives -1 here. Any index outside the linetype table skips the whole body, so
            // nothing at all is drawn.
            int index = e.GetLType() - 1;

            if (index >= 0 && index < DB.m_Linetypes.Count)
            {
                LinetypeDef LT = (LinetypeDef)DB.m_Linetypes[index];
                int n = (int)LT.m_n;

                for (int i = 0; i < n; i++)
                {
                    da[i] = LT.m_Dashes[i];
                }

                int Count = G.GetCount();

                // A polyline needs at least two points.
                if (Count < 2)
                {
                    return;
                }

                // A linetype with no dash entries draws the polyline solid.
                if (n == 0)
                {
                    for (var j = 0; j < Count - 1; j++)
                    {
                        OutputLine(ref thePen, ref graphics, ref PL, G[j], G[j + 1]);
                    }

                    return;
                }

                // Adjust
                double dpiX = graphics.DpiX;
                double dpiY = graphics.DpiY;
                double maxDPI = (double)Math.Max(dpiX, dpiY);

                if (maxDPI <= 0)
                {
                    maxDPI = 1;
                }

                // scale = view scale / largest dpi. Dash lengths are divided by it, and so is the
                // tick length pad1 = 0.01 when scale is non-zero, so a larger view scale makes
                // them shorter in world units.
                var scale = PL.GetViewScale() / maxDPI;

                Point2D P = new Point2D();
                Point2D Q = new Point2D();
                Point2D R = new Point2D();

                double pad1 = 0.0100;

                if (scale != 0)
                {
                    pad1 = pad1 / scale;
                }

                double[] da2 = new double[16];
                double LenTot = 0;

                for (var j = 0; j < n; j++)
                {
                    if (worldsize)
                    {
                        double t = (double)da[j] / scale;
                        da2[j] = t;
                        LenTot += Math.Abs(da2[j]);
                    }
                    else
                    {
                        da2[j] = da[j];
                        LenTot += Math.Abs(da2[j]);
                    }
                }

                if (!worldsize)
                {
                    // Auto-pattern on/off scale values
                    // Autopattern requires that the linetype fit in, 1 time at least,
                    // If not a solid line is drawn

                    if (!(Math.Abs(scale) <= 0.0001) && LenTot * scale < 0.01)
                    {
                        // don't draw linetype
                        for (var j = 0; j < Count - 1; j++)
                        {
                            OutputLine(ref thePen, ref graphics, ref PL, G[j], G[j + 1]);
                        }
                        return;
                    }
                }

                // A pattern that starts with a dot turns off end centring.
                if (da2[0] == 0) // Is 1st element a point?
                {
                    drawit = false;
                }

                double TotalLength = 0;

                for (var j = 0; j < Count - 1; j++)
                {
                    TotalLength += Math2D.Dist(G[j], G[j + 1]);
                }

                double past = 0;
                int m = 0;
                bool vis;

                vis = false;
                m = 0;

                // Pattern entries: positive is a drawn dash, negative a gap, and zero a dot drawn
                // as a short tick of length pad1.
                if (da2[m] > 0)
                {
                    vis = true;
                }

                double da_segment = 0;
                double startlen = 0.0;
                bool qend = false;

                double pad2 = 1.0E-4;
                da_segment = Math.Abs(da2[m]);
                double halfmask = 0;

                // If the pattern opens with a dot, m moves to the first non-zero entry, wrapping
                // to 0.
                if( da2[m] == 0 )
                {
                  do
                  {
                    if( m + 1 < n )
                      m++;
                    else
                      m = 0;
                  }
                  while( da2[m] == 0.0 );
                }

                if (drawit)
                {
                    // Centres the pattern: the whole repeats that fit are kept and half the
                    // leftover goes to each end. Example: total length 10 and pattern length 3
                    // give 9 and a halfmask of 0.5.
                    double drawn_len = (double)((int)(TotalLength / LenTot)) * LenTot;

                    halfmask = (TotalLength - drawn_len) * 0.5;
                }


                // ptget walks the transformed polyline. Each GetPoint call yields a next point d
                // from c for the requested distance and returns false once the walk cannot
                // continue. The loops add the distance actually travelled, so shorter steps are
                // followed by requests for the remainder.
                LinetypePointGet ptget = new LinetypePointGet(ref G);
                Point2D c = new Point2D(G[0]);//this is a start we should use.
                Point2D d = new Point2D(G[0]);
                Point2D op = new Point2D(G[0]);
                ptget.GetPoint(out c);

                long loopCounter = 0;
                bool Quit = false;

                if (halfmask > 0)
                {
                    double sum = 0;

                    // The leading half of the leftover is drawn solid, then the first pattern
                    // segment is halved to keep the pattern centred.
                    while (!Quit && (Math.Abs(halfmask - sum) > pad2) && ptget.GetPoint(c, Math.Abs(halfmask - sum), out d))
                    {
                        sum += Math2D.Dist(c, d);
                        OutputLine(ref thePen, ref graphics, ref PL, c, d);
                        c = d;

                        // Guards against a walk that never finishes. Passing 1000 steps here
                        // abandons the whole draw.
                        if (loopCounter++ > 1000)
                        {
                            Quit = true;
                        }
                    }

                    da_segment = 0.5 * da_segment;
                }

                if (Quit)
                {
                    return;
                }

                Quit = false;
                loopCounter = 0;

                // Asks for the rest of the current segment plus 0.0001, so the end-of-segment test
                // below still fires despite rounding.
                while (!Quit && ptget.GetPoint(c, (da_segment - startlen + 0.0001), out d))
                {
                    if (loopCounter > 1000)
                    {
                        Quit = true;
                    }
                    else
                    {
                        loopCounter++;
                    }

                    double dist = Math2D.Dist(c, d);
                    startlen += dist;
                    past += dist;

                    if (vis)
                    {
                        OutputLine(ref thePen, ref graphics, ref PL, c, d);
                        op = d;
                        qend = false;
                    }

                    // When a segment is used up, moves to the next entry. For each zero entry
                    // passed, it draws a tick of length pad1 in the direction of the last step.
                    if (startlen > da_segment - 0.0001)
                    {
                        m = (m + 1 < n) ? m + 1 : 0;

                        if (da2[m] == 0)
                        {
                            do
                            {
                                if (m + 1 < n)
                                {
                                    m++;
                                }
                                else
                                {
                                    m = 0;
                                }
                                P.x = d.x - c.x;
                                P.y = d.y - c.y;
                                Point2D T = Math2D.Normalize(P);
                                P.x = (d.x) + (pad1 * T.x);//make a point in the direction of the segment.
                                P.y = (d.y) + (pad1 * T.y);
                                OutputLine(ref thePen, ref graphics, ref PL, d, P);
                                op = d;
                                qend = true;
                            }
                            while (da2[m] == 0.0);
                        }

                        da_segment = Math.Abs(da2[m]);
                        startlen = 0.0;
                        vis = (da2[m] > 0) ? true : false;
                    }

                    c = d;
                }

                // Ending inside a drawn dash needs no end treatment; otherwise the end is closed
                // off below.
                if (vis)
                {
                    return;
                }

                if (halfmask > 0)
                {
                    // When the pattern was centred, an ending dot gets a tick along the last
                    // polyline segment. Otherwise a solid piece joins the last drawn point to the
                    // final vertex.
                    if (qend)
                    {
                        P.x = G[Count - 1].x - G[Count - 2].x;
                        P.y = G[Count - 1].y - G[Count - 2].y;

                        Point2D W = Math2D.Normalize(P);

                        if (Math2D.Point2DEqual(W, Math2D.NULL_Point2D(), 0.0001))
                        {
                            W = new Point2D(1, 0);
                        }

                        if (!Math2D.Point2DEqual(W, Math2D.NULL_Point2D(), 0.0001))
                        {
                            Q = G[Count - 1];
                            R.x = Q.x + (pad1 * W.x);
                            R.y = Q.y + (pad1 * W.y);
                            OutputLine(ref thePen, ref graphics, ref PL, Q, R);
                            return;
                        }
                    }
                    else
                    {
                        OutputLine(ref thePen, ref graphics, ref PL, op, G[Count - 1]);
                        return;
                    }
                }
                else
                {
                    P.x = G[Count - 1].x - G[Count - 2].x;
                    P.y = G[Count - 1].y - G[Count - 2].y;
                    Point2D W = Math2D.Normalize(P);
                    // Reversing the last segment's direction puts this end tick on the line,
                    // pointing back from the final vertex.
                    W.x *= -1.0; //mirror the direction
                    W.y *= -1.0;

                    if (Math2D.Point2DEqual(W, Math2D.NULL_Point2D(), 0.0001))
                    {
                        W = new Point2D(1, 0);
                    }

                    d = G[Count - 1];
                    Q = d;
                    R.x = (d.x) + (pad1 * W.x);
                    R.y = (d.y) + (pad1 * W.y);
                    OutputLine(ref thePen, ref graphics, ref PL, Q, R);
                }
            }
        }
    }
}
