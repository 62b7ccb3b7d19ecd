/*
 * Places a named symbol definition, held in the database, at one insertion point, with its own X
 * and Y scale and angle kept in a SymbolSettings. Drawing, bounds, hit distance, snapping,
 * exploding and boundary building all fetch the definition's entity list by that name. Each builds
 * one transform through ComputeMatrix from the insertion point, scales, angle and the list's base
 * point, then applies it to every member that passes LayerOK. A boundary polyline is cached per
 * buffer distance, and every change to the point or the settings goes through ResetBounds so the
 * cache is rebuilt. LAS output writes a byte-size prefix followed by the record, and reading seeks
 * past the record using that size.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace lorrira
{

    /// <summary>
    /// Insert entity whose geometry lives in the symbol definition, not in the entity itself, so
    /// every geometric query must look the definition up in DBase by name.
    /// </summary>
    [Serializable]
    class Insert2D : Entity
    {
        /// <summary>
        /// Name, X scale, Y scale and angle of the insert; the name is the key passed to
        /// DB.GetSymEntList and DB.m_SymDefs.GetDef.
        /// </summary>
        private SymbolSettings m_SS;

        /// <summary>
        /// Buffer distance that m_pBoundary was built for; GetBoundary compares the requested
        /// buffer against it exactly.
        /// </summary>
        private Double m_BufferSpace;
        /// <summary>
        /// Cached boundary entity from ComputeBoundary; it may stay null when computation produced
        /// nothing.
        /// </summary>
        private Entity m_pBoundary;
        /// <summary>
        /// Set after a computation runs, so a null result for the same buffer is returned again
        /// without recomputing.
        /// </summary>
        private Boolean m_BoundaryComputeAlreadyAttempted;
        /// <summary>
        /// When true, and the database fill display is on, Draw fills the area inside the boundary.
        /// </summary>
        private Boolean m_EntityFillFlag;

        /// <summary>
        /// Starts with exactly one point, because every method reads the insertion point as
        /// GetPoint(0).
        /// </summary>
        public Insert2D()
            : base()
        {
            m_Layer = 1;
            m_Color = 1;
            m_Points.Add(new Point2D());
            m_SS = new SymbolSettings();
            m_BufferSpace = 0.0;
            m_pBoundary = null;
            m_BoundaryComputeAlreadyAttempted = false;
            m_EntityFillFlag = false;
        }

        /// <summary>
        /// Splits the definition's entities into connected runs and returns the largest area
        /// enclosed by any run. It returns 0 when the name is not found or no run qualifies.
        /// </summary>
        public override double GetArea(ref DBase DB)
        {
            double dArea = 0.0;

            // Find boundary entities in list.
            // Determine the one enclosing the largest area.

            EntList pEntList = null;

            if (DB.GetSymEntList(out pEntList, m_SS.m_Name))
            {
                Entity pBestPL = null;
                EntList pFoundEntities = new EntList();
                GeomUtils.CloneEntities(ref pFoundEntities, ref pEntList);

                List<Int32> ChoppedListCounts = new List<int>();
                Int32 iLastBreak = 0;
                EntList pEntitiesOut = new EntList();
                // Sorts the copies into pEntitiesOut; ChoppedListCounts gets one entry per run,
                // giving how many consecutive entities in pEntitiesOut belong to it, joined within
                // 0.0001.
                GeomUtils.SortEntities(ref pFoundEntities, ref pEntitiesOut, ref ChoppedListCounts, 0.0001);

                Int32 iTotalChoppedLists = ChoppedListCounts.Count;

                for (Int32 i = 0; i < iTotalChoppedLists; i++)
                {
                    EntList pSubList = new EntList();
                    Int32 iChop = ChoppedListCounts[i];
                    if (iChop >= 2)
                    {
                        for (Int32 j = 0; j < iChop; j++)
                        {
                            // Runs are addressed by offset: with counts [3, 4], the first run uses
                            // indexes 0 to 2 and the second uses 3 to 6, once iLastBreak is 3.
                            Entity pe = pEntitiesOut[j + iLastBreak];

                            // Only entities of kind 1 or 8 on layer 1 or 18 take part in the area;
                            // a run needs at least two of them to be measured.
                            if (pe.GetKind() == 1 || pe.GetKind() == 8)
                            {
                                Int32 iLayer = pe.GetLayer();

                                if (iLayer == 1 || iLayer == 18)
                                {
                                    pe.GetLength();
                                    pe.ReportPoints();
                                    pSubList.Add(pe);
                                }
                            }
                        }

                        if (pSubList.Count >= 2)
                        {
                            Double dSubArea = GeomUtils.ComputeTotalArea(ref DB, ref pSubList);

                            // Keeps only the largest run; a tie with the current best does not
                            // replace it.
                            if (dSubArea > dArea)
                            {
                                pBestPL = GeomUtils.ArrayOfEntitiesToPolyline(ref DB, ref pSubList);
                                dArea = dSubArea;
                            }
                        }
                    }

                    // The offset advances for every run, including runs of fewer than two entities
                    // that were skipped, so later runs still index correctly.
                    iLastBreak += iChop;
                }

                // Reset the best one to have color 12.
                if (pBestPL != null)
                {
                    pBestPL.SetColor(12);
                }

            }

            return dArea;
        }

        public override void SetEntityFillFlag(Boolean b)
        {
            m_EntityFillFlag = b;
        }

        public override Boolean GetEntityFillFlag()
        {
            return m_EntityFillFlag;
        }

        /// <summary>
        /// Besides the base bounds, clears the boundary cache and the attempted flag, so the next
        /// GetBoundary call always recomputes.
        /// </summary>
        public override void ResetBounds()
        {
            m_Bounds.Reset();
            m_BufferSpace = 0.0;
            m_pBoundary = null;
            m_BoundaryComputeAlreadyAttempted = false;
        }

        public SymbolSettings GetSymbolSettings()
        {
            return m_SS;
        }

        public void SetSymbolSettings(SymbolSettings ss)
        {
            // Stores a new SymbolSettings built from ss rather than ss itself, then drops cached
            // bounds and boundary.
            m_SS = new SymbolSettings(ss);
            ResetBounds();
        }

        public override Int32 GetKind()
        {
            return 14;
        }

        /// <summary>
        /// Creates a new insert with the same base properties, name, scales, angle and point, then
        /// runs ApplyMatrix(M) on it. The clone's point and settings therefore carry M.
        /// </summary>
        public override Entity Clone(Matrix M)
        {
            Insert2D pMB = new Insert2D();
            pMB.AssignBaseProperties(this);

            pMB.SetName(m_SS.m_Name);
            pMB.SetScaleX(m_SS.m_ScaleX);
            pMB.SetScaleY(m_SS.m_ScaleY);
            pMB.SetAngle(m_SS.m_Angle);

            // The point is copied before ApplyMatrix so that the insertion point is moved by M
            // together with the settings.
            pMB.SetPoint(0, GetPoint(0));

            pMB.ApplyMatrix(M);

            return pMB;

        }

        /// <summary>
        /// True only for layers 4, 80, 82 and 83.
        /// </summary>
        public override Boolean IsNotch()
        {
            Int32 iLayer = GetLayer();

            if (iLayer == 4) return true;
            if (iLayer == 80) return true;
            if (iLayer == 80) return true;
            if (iLayer == 82) return true;
            if (iLayer == 83) return true;

            return false;
        }

        public override void ApplyMatrix(Matrix M)
        {
            // Should only be applied when exploding.
            // Since code is here, just in case.

            // Point must be transformed directly so the apparent
            // location of the Symbol in the world doesn't change.

            for (Int32 i = 0; i < GetPointCount(); i++)
            {
                SetPoint(i, GetPoint(i) * M);
            }

            // Now the settings, which hold the transformations of the SubEntities.

            // Get the angle of the matrix.
            // Get the scale of the matrix.
            // Apply these to the operations.
            // (Do this in the as a symbol insert rather than as a copy of all the entities.)

            Double angMat = M.GetAngle();
            Point2D pScale = M.GetScale();
            Double angso = m_SS.m_Angle;

            // The matrix scale multiplies the stored scale, so a stored 2 under a matrix scale of
            // 3 becomes 6.
            m_SS.m_ScaleX *= pScale.x; m_SS.m_ScaleY *= pScale.y;

            Boolean negMat = false;
            // A negative product of the two scales means the matrix mirrors: (-1, 1) gives -1 and
            // counts as mirrored, while (-1, -1) gives 1 and is treated as a rotation.
            if (pScale.x * pScale.y < 0.0) negMat = true;

            // When mirrored, the old angle is reflected: an old angle of 30 under a matrix angle
            // of 90 gives 60, whereas without mirroring it would give 120.
            if (negMat)
            {
                m_SS.m_Angle = angMat - angso;
            }
            else
            {
                m_SS.m_Angle += angMat;
            }

            // The insert's geometry changed, so cached bounds and boundary must be rebuilt.
            ResetBounds();

        }

        /// <summary>
        /// Like each setter below, it clears the cached bounds and boundary, because they were
        /// derived from the old settings.
        /// </summary>
        public void SetAngle(Double a)
        {
            m_SS.m_Angle = a;
            ResetBounds();
        }

        public override Double GetAngle()
        {
            return m_SS.m_Angle;
        }

        public void SetScaleX(Double sx)
        {
            m_SS.m_ScaleX = sx;
            ResetBounds();
        }

        public Double GetScaleX()
        {
            return m_SS.m_ScaleX;
        }

        public void SetScaleY(Double sy)
        {
            m_SS.m_ScaleY = sy;
            ResetBounds();
        }

        public Double GetScaleY()
        {
            return m_SS.m_ScaleY;
        }

        public String GetName()
        {
            return m_SS.m_Name;
        }

        public void SetName(String s)
        {
            m_SS.m_Name = s;
            ResetBounds();
        }

        /// <summary>
        /// H maps definition coordinates to placed coordinates using the definition's base point,
        /// insertion point, scales and angle. Points are multiplied as p * matrix, so H * M applies
        /// H first and the caller's M second.
        /// </summary>
        private void ComputeMatrix(out Matrix mOut, Matrix M, Point2D dpBase)
        {
            Matrix H = new Matrix();
            H.ConcatSymbolTransformation(GetPoint(0), m_SS.m_ScaleX, m_SS.m_ScaleY, m_SS.m_Angle, dpBase);

            mOut = new Matrix();
            mOut = H * M;

        }

        /// <summary>
        /// Filtering happens only when DB.m_LayerDisplayInSymDefs is set; otherwise every member
        /// passes regardless of its layer.
        /// </summary>
        private Boolean LayerOK(ref DBase DB, ref Entity e)
        {
            Boolean bRetVal = true;

            if (DB.m_LayerDisplayInSymDefs)
            {
                bRetVal = DB.LayerOK(e.GetLayer());
            }

            return bRetVal;
        }

        /// <summary>
        /// Counts as intersecting as soon as the insertion point lies inside rect; only otherwise
        /// does it defer to the base test.
        /// </summary>
        public override Boolean IntersectRect(ref DBase DB, ref BRect2D rect)
        {

            Point2D p = GetPoint(0);

            if (rect.Inside(p))
            {
                return true;
            }
            else
            {
                return base.IntersectRect(ref DB, ref rect);
            }

        }

        /// <summary>
        /// Counts as fully inside when the insertion point alone lies inside rect, even if the
        /// drawn members extend past it.
        /// </summary>
        public override Boolean InsideRect(ref DBase DB, ref BRect2D rect)
        {
            Point2D p = GetPoint(0);

            if (rect.Inside(p))
            {
                return true;
            }
            else
            {
                return base.InsideRect(ref DB, ref rect);
            }
        }

        /// <summary>
        /// Draws each visible member through the combined matrix, then optionally fills the
        /// boundary with the insert's colour.
        /// </summary>
        public override void Draw(ref Graphics G, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            // Operate off model.

            Entity pEntity = this;
            Boolean b = IsSelected();

            // Locks the pen manager's selection state for all members; the existing comment below
            // explains why it is released afterwards.
            DB.m_PenMgr.SelectionLock(b);

            // Temporarily, perhaps permanently anyway -- only insert entities.
            // Have entities determine for themselves if they need to be
            // drawn in the insert.

            EntList pEntList = null;

            if (DB.GetSymEntList(out pEntList, m_SS.m_Name))
            {
                Point2D ptBase = pEntList.GetBase();
                Matrix MM = new Matrix();
                ComputeMatrix(out MM, M, ptBase);

                Entity pe = null;
                if (pEntList.First(out pe))
                {
                    do
                    {

                        // Each definition entity gets the insert's selected state before drawing,
                        // so it draws as selected exactly when this insert is.
                        if (b)
                        {
                            pe.SetSelected(true);
                        }
                        else
                        {
                            pe.SetSelected(false);
                        }

                        if ( LayerOK(ref DB, ref pe))
                        { 
                            pe.Draw(ref G, ref DB, ref PL, MM);
                        }

                    }
                    while (pEntList.Next(out pe));
                }

                // Fill.
                Boolean bDrawIt = false;

                // Filling needs both this insert's flag and the database-wide DB.m_fillDisplay.
                if (m_EntityFillFlag && ( DB.m_fillDisplay ) )
                {
                    bDrawIt = true;
                }

                if (bDrawIt)
                {
                    Boolean bRestrictedByLayers = false;

                    // Uses a zero buffer and no layer restriction; GetBoundary returns the cached
                    // result when one exists for buffer 0.
                    Entity borderentity = GetBoundary(ref DB, 0.0, bRestrictedByLayers);

                    if (borderentity != null)
                    {
                        Point2DArray borderpoints = new Point2DArray();
                        // Approximates the boundary as points generated with step 0.025.
                        borderpoints = borderentity.GeneratePoints(ref DB, 0.025);

                        var shape = new GraphicsPath();
                        Int32 iTotalBorderpoints = borderpoints.GetCount();

                        shape.StartFigure();
                        // Joins each point to the next, so n points give n - 1 segments;
                        // CloseFigure then adds the closing edge. With fewer than two points no
                        // segment is added.
                        for (Int32 i = 0; i < iTotalBorderpoints - 1; i++)
                        {
                            Point2D dpA = borderpoints[i];
                            Point2D dpB = borderpoints[i + 1];

                            // ComputeBoundary already applied the symbol's own transformation, so
                            // only the caller's M is applied here, followed by the world-to-screen
                            // mapping.
                            Point pA = PL.WorldToScreen(dpA * M);
                            Point pB = PL.WorldToScreen(dpB * M);

                            shape.AddLine(pA, pB);
                        }

                        shape.CloseFigure();

                        // The brush takes the pen manager's colour for this insert; brush and path
                        // are disposed after the fill.
                        SolidBrush sb = new SolidBrush(DB.m_PenMgr.GetColor(ref pEntity));

                        G.FillPath(sb, shape);
                        sb.Dispose();
                        shape.Dispose();
                    }

                }
                

            }

            // Need to do this to avoid persistence (of value) and limitation (on colors) and stopping drawing.

            DB.m_PenMgr.SelectionLock(false);

        }

        /// <summary>
        /// Adds this symbol's name, then recurses into every member of the definition, so names of
        /// nested inserts are collected too; the HashSet keeps each name once.
        /// </summary>
        public override void ComputeUsedDefs(ref DBase DB, ref HashSet<String> A)
        {
            String sSymName = GetName();
            A.Add(sSymName);

            EntList pEntList = null;

            if (DB.GetSymEntList(out pEntList, sSymName))
            {
                // Recursion ...
                Int32 iNumberEntities = pEntList.Count;
                for (Int32 k = 0; k < iNumberEntities; k++)
                {
                    pEntList.Get(k).ComputeUsedDefs(ref DB, ref A);
                }
            }

            return;
        }

        /// <summary>
        /// Returns the union of the member bounds under the combined matrix, skipping members that
        /// fail LayerOK.
        /// </summary>
        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {

            BRect2D Bout = new BRect2D();
            EntList pEntList = null;

            if (DB.GetSymEntList(out pEntList, m_SS.m_Name))
            {
                Point2D ptBase = pEntList.GetBase();
                Matrix MM = new Matrix();
                ComputeMatrix(out MM, M, ptBase);

                Entity pe = null;

                if (pEntList.First(out pe))
                {
                    do
                    {
                        if (LayerOK(ref DB, ref pe))
                        {
                            BRect2D Btmp = new BRect2D();
                            Btmp = pe.ComputeBounds(ref DB, MM);
                            Bout = Bout + Btmp;
                        }
                    }
                    while (pEntList.Next(out pe));
                }

            }
            else
            {
                // With no definition found, the bounds shrink to just the transformed insertion
                // point.
                Point2D p = GetPoint(0) * M;
                Bout = Bout + p;
            }

            return Bout;
        }

        /// <summary>
        /// Returns the smallest member distance, but a point inside the insert's bounds is given a
        /// distance just under the search tolerance. This lets a click anywhere over the insert
        /// select it.
        /// </summary>
        public override Double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {

            Double d = Double.MaxValue;

            // . Get boundary
            // . Add tolerance.
            // . If point is inside, accept.
            // . If not, go to base class.

            Boolean bCheckPoint = false;

            if (GetBounds(ref DB).Inside(p))
            {
                bCheckPoint = true;
            }

            if (bCheckPoint)
            {
                // Converts the pixel search tolerance to world units and subtracts 0.0001, so the
                // value stays slightly below that tolerance.
                d = DB.m_Pipeline.ScreenToWorld(DB.GetPixelSearchTolerance()) - 0.0001;
            }

            EntList pEntList = null;

            if (DB.GetSymEntList(out pEntList, m_SS.m_Name))
            {
                Point2D ptBase = pEntList.GetBase();
                Matrix MM = new Matrix();
                ComputeMatrix(out MM, M, ptBase);

                Entity pe = null;

                if (pEntList.First(out pe))
                {
                    do
                    {
                        if (LayerOK(ref DB, ref pe))
                        {
                            Double dd = pe.DistanceToPoint(ref DB, p, MM);
                            // Any member closer than the current value replaces it, so a real
                            // nearby edge still wins over the bounds-based value.
                            if (dd < d)
                            {
                                d = dd;
                            }
                        }
                    }
                    while (pEntList.Next(out pe));
                }
            }

            return d;

        }

        /// <summary>
        /// Ignores dt and returns the four bound corners in the order LL, LR, UL, UR.
        /// </summary>
        public override Point2DArray GeneratePoints(ref DBase DB, Double dt)
        {
            Point2DArray A = new Point2DArray();

            BRect2D b = GetBounds(ref DB);
            A.Add(b.LL());
            A.Add(b.LR());
            A.Add(b.UL());
            A.Add(b.UR());

            return A;
        }

        /// <summary>
        /// The insertion point is the only reference point.
        /// </summary>
        public override void GetReferencePoint(ref Point2DArray P)
        {
            Point2D p = GetPoint(0);
            P.Add(p);
        }

        public override void GetConstructionPoints(ref Point2DArray P)
        {

        }

        /// <summary>
        /// Record layout: 8 initialised chars, a 33-char name field, 7 initialised chars, then X
        /// scale, Y scale and angle as doubles, and two Int32 zeros. ReadLASEntityData skips 8 and
        /// 7 bytes, so these char fields must encode to one byte per char.
        /// </summary>
        private void WriteLASEntityDataCore(ref BinaryWriter binWriter)
        {
            char[] sfltmp = new char[8];

            LASFormat.InitChars(8, ref sfltmp);
            binWriter.Write(sfltmp);

            String s = GetName();

            // An empty name is replaced by "_TEMPSYM" and logged. A name of 33 or more characters
            // is only logged here, and is still passed to StringToChars with field width 33.
            if (s.Length == 0) { s = "_TEMPSYM"; LASFormat.LogIt("Correcting zero length symbol name"); }
            if (s.Length >= 33)
            {
                LASFormat.LogIt("Symbol name length longer than 32: " + s);
            }

            System.Char[] vsl = new System.Char[33];

            LASFormat.InitChars(33, ref vsl);
            LASFormat.StringToChars(33, ref vsl, s);
            binWriter.Write(vsl);

            char[] ilftmp = new char[7];

            LASFormat.InitChars(7, ref ilftmp);
            binWriter.Write(ilftmp);

            Double ds;
            Double da;
            Double dt;
            Int32 i1s;
            Int32 i2s;

            ds = GetScaleX(); da = GetScaleY(); dt = GetAngle();
            // Both trailing integers are always written as 0; the reader reads one Int32 and skips
            // the next 4 bytes.
            i1s = 0; i2s = 0;

            binWriter.Write(ds);
            binWriter.Write(da);
            binWriter.Write(dt);
            binWriter.Write(i1s);
            binWriter.Write(i2s);


            return;

        }

        /// <summary>
        /// Writes the record once into a throwaway MemoryStream to measure its byte length, writes
        /// that length as an Int32 prefix, then writes the record for real. Both passes must
        /// produce identical bytes for the prefix to be right.
        /// </summary>
        public override void WriteLASEntityData(ref BinaryWriter binWriter)
        {
            BinaryWriter bwsizer = new BinaryWriter(new MemoryStream());
            WriteLASEntityDataCore(ref bwsizer);
            Int32 iSize = (Int32)bwsizer.BaseStream.Length;

            binWriter.Write(iSize);

            WriteLASEntityDataCore(ref binWriter);
        }

        /// <summary>
        /// size is the record length that came from the prefix. Reading starts at Pos1 and ends by
        /// seeking to Pos1 + size, so the stream lands at the record's end however many bytes the
        /// fields used.
        /// </summary>
        public override void ReadLASEntityData(ref BinaryReader binReader, Int32 size)
        {
            Int64 Pos1 = binReader.BaseStream.Position;

            binReader.ReadBytes(8);

            Char[] vsltmp = new Char[33]; vsltmp = binReader.ReadChars(33);
            // Takes name characters until the first zero char or until all 33 are read, appending
            // each one to m_SS.m_Name.
            for (Int32 i = 0; i < 33; i++)
            {
                if (vsltmp[i] == 0)
                {
                    break;
                }
                else
                {
                    m_SS.m_Name += vsltmp[i];
                }
            }

            binReader.ReadBytes(7);

            m_SS.m_ScaleX = binReader.ReadDouble();
            m_SS.m_ScaleY = binReader.ReadDouble();
            m_SS.m_Angle = binReader.ReadDouble();
            binReader.ReadInt32();
            binReader.ReadBytes(4);

            // For example, a record of 70 bytes starting at position 1000 leaves the stream at
            // 1070.
            Int64 Pos2 = Pos1 + size;
            binReader.BaseStream.Seek(Pos2, SeekOrigin.Begin);

        }

        /// <summary>
        /// Exploding is allowed when DB.m_Sys.m_ForceExplode is set. Otherwise it is refused only
        /// when the definition exists, has at least one entity and its first entity reports
        /// GetDoNotExplode. A missing or empty definition allows it.
        /// </summary>
        private Boolean IsOkayToExplode(ref DBase DB)
        {
            Boolean b = true;

            if (DB.m_Sys.m_ForceExplode)
            {
                b = true;
            }
            else
            {
                EntList pListDefinition = null;
                DB.m_SymDefs.GetDef(out pListDefinition, GetName());
                if (pListDefinition != null)
                {
                    if (pListDefinition.Count >= 1)
                    {
                        if ( pListDefinition[0].GetDoNotExplode() )
                        {
                            b = false;
                        }
                        else
                        {
                            b = true;
                        }
                    }
                }
            }

            return b;
        }    

        /// <summary>
        /// Fills List with clones of the visible members under the combined matrix. It returns
        /// false only when exploding is refused; a missing definition still returns true with an
        /// empty list.
        /// </summary>
        public override Boolean Explode(ref DBase DB, out EntList List, Matrix M)
        {
            List = new EntList();

            // Units tolerance is required for manual exploding.
            // Merge is not automatic.

            if (IsOkayToExplode(ref DB))
            {
                EntList pList = null;

                if (DB.GetSymEntList(out pList, m_SS.m_Name))
                {
                    Entity pe = null;
                    Point2D ptBase = pList.GetBase();
                    Matrix MM = new Matrix();
                    ComputeMatrix(out MM, M, ptBase);

                    if (pList.First(out pe))
                    {
                        do
                        {
                            if (LayerOK(ref DB, ref pe))
                            {
                                Entity pecl = pe.Clone(MM);
                                List.Add(ref pecl);
                            }
                        }
                        while (pList.Next(out pe));
                    }

                }

                return true;
            }
            else
            {
                return false;
            }

        }

        /// <summary>
        /// Collects the insertion point, if this insert's own layer passes LayerOK, plus every
        /// defining point of each visible member, and returns the total count.
        /// </summary>
        public override Int32 GetNearPointSnapPoints(ref DBase DB, out Point2DArray A)
        {
            A = new Point2DArray();
            Entity NP = this;

            if ( LayerOK(ref DB, ref NP) )
            {
                Point2D p = GetPoint(0);   // Only one point.
                A.Add(p);
            }
 
            // No caller matrix is passed in here; a newly constructed Matrix serves as the outer
            // transform for ComputeMatrix.
            Matrix M = new Matrix();
            EntList pEntList = null;

            if (DB.GetSymEntList(out pEntList, m_SS.m_Name))
            {
                Point2D ptBase = pEntList.GetBase();
                Matrix MM = new Matrix();
                ComputeMatrix(out MM, M, ptBase);

                Entity pe = null;

                if (pEntList.First(out pe))
                {
                    do
                    {

                        // Only valid points are those of the entities that can be seen.
                        // (Should not have to test since GetNearPointSnapPoints is level on layer.)

                        if (LayerOK(ref DB, ref pe))
                        {
                            Int32 i;
                            Int32 j = pe.GetPointCount();

                            for (i = 0; i < j; i++)
                            {
                                Point2D p = pe.GetPoint(i);
                                // Member points are stored in definition coordinates, so each is
                                // mapped through the combined matrix before being offered for
                                // snapping.
                                p = p * MM;
                                A.Add(p);
                            }

                        }

                    }
                    while (pEntList.Next(out pe));
                }

            }

            return A.Count;
        }

        /// <summary>
        /// The cache key is the buffer value only; RestrictedByLayers is used only when a
        /// computation actually runs.
        /// </summary>
        public override Entity GetBoundary(ref DBase DB, Double bufferSpace, Boolean RestrictedByLayers)
        {
            if (m_pBoundary != null && bufferSpace == m_BufferSpace)
            {
                return m_pBoundary;
            }

            // Recomputes when nothing was attempted yet or the buffer changed. A null result for
            // an unchanged buffer is returned without retrying.
            if (!m_BoundaryComputeAlreadyAttempted || bufferSpace != m_BufferSpace)
            {
                m_BufferSpace = bufferSpace;
                m_pBoundary = ComputeBoundary(ref DB, bufferSpace, RestrictedByLayers);
                m_BoundaryComputeAlreadyAttempted = true;
            }

            return m_pBoundary;
        }

        /// <summary>
        /// Clones the definition's members under the symbol transformation and turns them into one
        /// closed polyline, optionally offset by the buffer. It returns null when the symbol is
        /// missing or the members do not form a qualifying shape.
        /// </summary>
        private Entity ComputeBoundary(ref DBase DB, Double bufferSpace, Boolean RestrictedByLayers)
        {
            // The sign of the buffer is dropped, so -2 offsets like 2; GetBoundary still caches
            // the two values separately.
            bufferSpace = Math.Abs(bufferSpace);

            Entity PLOut = null;

            EntList pEntList = null;

            if (DB.GetSymEntList(out pEntList, m_SS.m_Name))
            {
                Matrix M = new Matrix();
                Point2D ptBase = pEntList.GetBase();
                Matrix MM = new Matrix();
                ComputeMatrix(out MM, M, ptBase);

                BRect2D bout = new BRect2D();

                EntList newList = new EntList();
                Int32 iNumberEntities = pEntList.GetCount();
                
                // When restricted, only entities of kind 1 or 8 on layer 1 or 18 are used,
                // matching the filter in GetArea.
                if (RestrictedByLayers)
                {

                    for (Int32 i = 0; i < iNumberEntities; i++)
                    {
                        Entity e = pEntList[i];
                        Int32 kind = e.GetKind();

                        if ( kind == 1 || kind == 8 )
                        {
                            Int32 iLayer = e.GetLayer();
                            if (iLayer == 1 || iLayer == 18)
                            {
                                Entity newE = e.Clone(MM);

                                newList.Add(ref newE);
                                bout = bout + newE.GetBounds(ref DB);
                            }
                        }
                    }
                }
                else
                {
                    for (Int32 i = 0; i < iNumberEntities; i++)
                    {
                        Entity e = pEntList[i];

                        Entity newE = e.Clone(MM);

                        newList.Add(ref newE);
                        bout = bout + newE.GetBounds(ref DB);
                    }
                }

                // A single entity yields a boundary only if it is of kind 3; any other single kind
                // leaves the result null.
                if (newList.GetCount() == 1)
                {
                    Entity Ent = newList[0];

                    if (Ent.GetKind() == 3)
                    {
                        PLOut = GeomUtils.ArrayOfEntitiesToPolyline(ref DB, ref newList);
                    }
                }
                else if (newList.GetCount() >= 2)
                {
                    // Orders the entities into a chain from a start point, joined within 0.0001;
                    // when this fails the result stays null.
                    if (GeomUtils.FindStartPointAndSortEntities(ref newList, 0.0001))
                    {
                        Int32 iInnerListCount = newList.GetCount();
                        if (iInnerListCount >= 1)
                        {
                            Entity firstEntity = newList[0];

                            // Make sure we are closed. Should have been enforced in any case.

                            if (Math2D.Dist(newList[iInnerListCount - 1].GetLastPoint(), firstEntity.GetFirstPoint()) < 0.01)
                            {

                                if (bufferSpace == 0.0)
                                {
                                    PLOut = GeomUtils.ArrayOfEntitiesToPolyline(ref DB, ref newList);
                                }
                                else
                                {
                                    Boolean bMergePointsOnPerimiter = false;
                                    EntList FinalList;
                                    Double dOld;

                                    // Offsets the closed chain by bufferSpace with perimeter point
                                    // merging turned off; when the offset fails, the result stays
                                    // null.
                                    if (GeomUtils.OffsetIntersectEntities(out dOld, ref DB, out FinalList, ref newList, bufferSpace, bMergePointsOnPerimiter))
                                    {
                                        PLOut = GeomUtils.ArrayOfEntitiesToPolyline(ref DB, ref FinalList);
                                    }
                                }

                            }

                        }
                    }
                }
            }

            return PLOut;
        }
    }
}
