/*
 * Stores a polyline's vertices and renders it through a cached list of simpler entities.
 * ComputeEntityList turns each pair of neighbouring vertices into a Bezier2D when the curve-fit
 * bit is set, or into a Line2D otherwise. Draw, ComputeBounds, both DistanceToPoint versions and
 * GeneratePoints build that cache on first use and then loop over it. ResetBounds throws the cache
 * away, and each style setter calls it so the pieces, which copy this entity's parameters, are
 * rebuilt. The binary LAS read and write keep only the poly flag from a fixed 80-byte record.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO;

//using AcadLayoutPathEditor;

namespace lorrira
{
    [Serializable]
    class Polyline2D : Entity
    {
        /// <summary>
        /// This is the bit in m_PolyFlag that makes ComputeEntityList build Bezier pieces; the
        /// other bits are only seen by GetIsLinear's comparison with 0.
        /// </summary>
        public const int AD_PLINE_CURVEFIT = 2;
        /// <summary>
        /// Cached sub-entities; null means they must be rebuilt from the current vertices before
        /// use.
        /// </summary>
        private EntList m_el;

        // collection of pline options
        // 0 = linear
        // 1 = closed
        // 2 = curve-fit, bezier matching vertexes
        // 4 = spline-fit
        public short m_PolyFlag;

        // constructor
        public Polyline2D()
        {
            m_el = null;
            // New polylines start curve-fit, so they draw as Beziers until the flag is changed.
            m_PolyFlag = (short)AD_PLINE_CURVEFIT;
        }

        // since polyline can be rendered as a matching multi-bezier array
        // and this is done and saved, any time these props are set, we must
        // redo the bezier multi-curve
        public override void SetColor(int c)
        {
            // The pieces copied this entity's color when they were built, so the cache must be
            // dropped; the other style setters below do the same for their property.
            base.SetColor(c);
            ResetBounds();
        }
        public override void SetLType(int index)
        {
            base.SetLType(index);
            ResetBounds();
        }
        public override void SetWidth(int w)
        {
            base.SetWidth(w);
            ResetBounds();
        }
        public override void SetUseRGB(bool b)
        {
            base.SetUseRGB(b);
            ResetBounds();
        }
        public override void SetRGB(int r, int g, int b)
        {
            base.SetRGB(r, g, b);
            ResetBounds();
        }
        public override void SetRGB(int rgb)
        {
            base.SetRGB(rgb);
            ResetBounds();
        }


        /// <summary>
        /// True clears all flags, which makes the polyline linear and also clears the closed bit;
        /// false sets the curve-fit bit and keeps the other flags.
        /// </summary>
        public void SetIsLinear(bool b)
        {
            if (b)
                m_PolyFlag = 0;
            else
                m_PolyFlag |= (short)AD_PLINE_CURVEFIT;
        }
        public bool GetIsLinear()
        {
            // Returns true only when the flag is exactly 0, so a flag of 1 (closed alone) reads as
            // not linear.
            return (m_PolyFlag == 0);
        }

        public short GetPolyFlag()
        {
            return m_PolyFlag;
        }
        public void SetPolyFlag(short f)
        {
            m_PolyFlag = f;
        }

        // virtuals
        public override int GetKind()
        {
            return (int)Typ.POLY2D;
        }

        // the specific clone call
        public override Entity Clone(Matrix M)
        {
            Polyline2D pL = new Polyline2D();

            // The clone starts with a null cache, so it builds its own pieces from its transformed
            // vertices when first used.
            pL.MatchParameters(this);
            pL.m_PolyFlag = this.m_PolyFlag;

            int n = this.GetPointCount();
            for (int i = 0; i < n; i++)
            {
                Point2D P = this.GetPoint(i) * M;
                pL.SetPoint(i, P);
            }

            return pL;
        }

        /// <summary>
        /// Clears pEL and refills it. n vertices give n-1 pieces, so fewer than two vertices leave
        /// the list empty.
        /// </summary>
        public void ComputeEntityList(ref EntList pEL)
        {
            pEL.Clear();

            int n = GetPointCount();
            if ((m_PolyFlag & AD_PLINE_CURVEFIT) != 0)
            {
                // create new so GetCubicTangentVector will work
                Point2DArray A = new Point2DArray();
                for (int j = 0; j < n; j++)
                {
                    A.Add(this.GetPoint(j));
                }

                // compute tangents
                int c = A.GetCount();
                Point2DArray T = new Point2DArray();

                for (int i = 0; i < c; i++)
                {
                    // Segment i-1 ends on -T[i] and segment i starts on T[i], so the handles at an
                    // inner vertex are collinear and adjoining Beziers meet smoothly.
                    Point2D Vec = GeomUtils.ComputeCubicTangentVector(ref A, i);
                    T.Add(Vec);
                }

                // convert polyline into array of beziers using these tangents
                for (int i = 1; i < c; i++)
                {
                    Point2D A0 = A[i - 1];
                    Point2D A1 = A[i];
                    Point2D T0 = T[i - 1];
                    Point2D T1 = T[i];

                    double Len = 0.25 * Math2D.Dist(A0, A1);

                    Point2D I = A0 + T0 * Len;
                    // Negating the end tangent points the second handle back into the segment.
                    Point2D J = A1 + -T1 * Len;

                    // create bezier out of all this
                    Entity E = new Bezier2D();
                    E.SetPoint(0, A0);
                    E.SetPoint(1, I);
                    E.SetPoint(2, J);
                    E.SetPoint(3, A1);
                    // Each piece takes this polyline's drawing parameters, which is why the style
                    // setters drop the cache.
                    E.MatchParameters(this);
                    pEL.Add(ref E);
                }
            }
            else
            {
                for (int i = 1; i < n; i++)
                {
                    Point2D A0 = this.GetPoint(i - 1);
                    Point2D A1 = this.GetPoint(i);

                    Entity E = new Line2D();
                    E.SetPoint(0, A0);
                    E.SetPoint(1, A1);
                    E.MatchParameters(this);
                    pEL.Add(ref E);
                }
            }
        }

        public override void Draw(ref Graphics G, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            if (m_el == null)
            {
                m_el = new EntList();
                ComputeEntityList(ref m_el);
            }

            // Pieces are separate entities, so the polyline's selection state is pushed onto each
            // one before it is drawn.
            bool s = IsSelected();
            Entity e = null;
            if (m_el.First(out e))
            {
                do
                {
                    // we need to check our selected status
                    if (s)
                        e.SetSelected(true);
                    else
                        e.SetSelected(false);

                    e.Draw(ref G, ref DB, ref PL, M);
                }
                while (m_el.Next(out e));
            }
        }


        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            // return bounding of all pieces
            BRect2D BB = new BRect2D();

            if (m_el == null)
            {
                m_el = new EntList();
                ComputeEntityList(ref m_el);
            }

            Entity e = null;
            if (m_el.First(out e))
            {
                do
                {
                    BB += e.ComputeBounds(ref DB, M);
                }
                while (m_el.Next(out e));
            }

            return BB;
        }

        /// <summary>
        /// Returns Double.MaxValue and a null pEClosest when there are no pieces. Ties keep the
        /// earlier piece because the test is strict, and the piece handed back is a Clone of the
        /// cached one, not the cached entity itself.
        /// </summary>
        public double DistanceToPoint(ref DBase DB, Point2D p, Matrix M, out Entity pEClosest)
        {
            pEClosest = null;
            double Mindist = Double.MaxValue;

            if (m_el == null)
            {
                m_el = new EntList();
                ComputeEntityList(ref m_el);
            }

            Entity e = null;
            if (m_el.First(out e))
            {
                do
                {
                    double Dist = e.DistanceToPoint(ref DB, p, M);
                    if (Dist < Mindist)
                    {
                        Mindist = Dist;
                        pEClosest = e.Clone();
                    }
                }
                while (m_el.Next(out e));
            }

            return Mindist;
        }

        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            double Mindist = Double.MaxValue;

            if (m_el == null)
            {
                m_el = new EntList();
                ComputeEntityList(ref m_el);
            }

            Entity e = null;
            if (m_el.First(out e))
            {
                do
                {
                    double Dist = e.DistanceToPoint(ref DB, p, M);
                    if (Dist < Mindist)
                    {
                        Mindist = Dist;
                    }
                }
                while (m_el.Next(out e));
            }

            return Mindist;
        }


        /// <summary>
        /// Nulling m_el here is what makes every cached user rebuild the pieces on its next call.
        /// </summary>
        public override void ResetBounds()
        {
            m_Bounds.Reset();
            m_el = null;
        }

        /// <summary>
        /// Joins each piece's generated points in piece order, passing dt through to every piece.
        /// </summary>
        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            Point2DArray A = new Point2DArray();

            if (m_el == null)
            {
                m_el = new EntList();
                ComputeEntityList(ref m_el);
            }

            Entity e = null;
            if (m_el.First(out e))
            {
                do
                {
                    // genertae points for this entity
                    Point2DArray T = e.GeneratePoints(ref DB, dt);

                    // add it to the poly-line array
                    for (int i = 0; i < T.Count; i++)
                    {
                        A.Add(T[i]);
                    }
                }
                while (m_el.Next(out e));
            }

            return A;
        }

        // las entity IO
        public override void ReadLASEntityData(ref BinaryReader binReader, int size)
        {
            // The record's start position is kept so the final seek can land on the next record.
            long section1 = binReader.BaseStream.Position;

            binReader.ReadDouble();
            binReader.ReadDouble();
            binReader.ReadDouble();
            binReader.ReadInt16();
            binReader.ReadInt16();
            binReader.ReadInt16();
            binReader.ReadInt16();
            binReader.ReadInt16();

            short SL = binReader.ReadInt16();
            // Only the sixth 16-bit value is kept; every other field is read and dropped.
            m_PolyFlag = SL;

            binReader.ReadInt32();
            binReader.ReadDouble();
            binReader.ReadDouble();
            binReader.ReadDouble();
            binReader.ReadDouble();
            binReader.ReadInt32();
            binReader.ReadBytes(4);

            long section2 = section1 + (size);
            // Seeking to start plus size, rather than trusting the bytes read, leaves the stream
            // after this record even if size differs from the 80 bytes consumed above.
            binReader.BaseStream.Seek(section2, SeekOrigin.Begin);
        }

        /// <summary>
        /// Writes the same 80-byte layout the reader walks: 3 doubles, 6 shorts with the flag last,
        /// an int, 4 doubles and 2 ints. Every value is zero except the flag.
        /// </summary>
        private void WriteLASEntityDataCore(ref BinaryWriter binWriter)
        {
            double D = 0;
            binWriter.Write(D);
            binWriter.Write(D);
            binWriter.Write(D);

            short s = 0;
            binWriter.Write(s);
            binWriter.Write(s);
            binWriter.Write(s);
            binWriter.Write(s);
            binWriter.Write(s);

            s = m_PolyFlag;
            binWriter.Write(s);
            int I = 0;
            binWriter.Write(I);

            D = 0;
            binWriter.Write(D);
            binWriter.Write(D);
            binWriter.Write(D);
            binWriter.Write(D);

            I = 0;
            binWriter.Write(I);
            I = 0;
            binWriter.Write(I);
        }

        /// <summary>
        /// The core is written once into a MemoryStream only to measure it (80 bytes). That length
        /// goes out as an int prefix, and then the core is written again to the real stream.
        /// </summary>
        public override void WriteLASEntityData(ref BinaryWriter binWriter)
        {
            // a dummy binwriter that will accept data without errors
            BinaryWriter dummyBW = new BinaryWriter(new MemoryStream());
            WriteLASEntityDataCore(ref dummyBW);

            // now I know the size
            int SS = (int)dummyBW.BaseStream.Length;
            // write the entity size into the file
            binWriter.Write(SS);

            // now write and forget
            WriteLASEntityDataCore(ref binWriter);
        }
    }
}
