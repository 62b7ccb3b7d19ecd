/*
 * Provides the plane-geometry editing operations as helpers over Entity objects (lines, arcs,
 * circles, parabolas, symbols) held in a DBase or EntList. A typical path starts from the
 * selection: entities are gathered without duplicates and ordered into end-to-end chains by
 * SortEntities and ChainLinkEntities. A chain then goes either to ComputeTotalArea for its area or
 * to OffsetIntersectEntities, which offsets each neighbouring pair with a ComputeOffsetIntersect*
 * routine, stitches the pieces and trims crossings. Other groups trim, extend, break, fillet and
 * chamfer entities, intersect them in closed form or by iterative subdivision, measure Bézier
 * curves and test points against polygons. Many routines change the entities they receive in place
 * through ReversePoints and SetPoint, so sorting and offsetting can alter the direction of shared
 * entities.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;

namespace lorrira
{
    /// <summary>
    /// Holds no fields, and every member except the private OffsetParabola is static. All working
    /// state lives in the DBase, EntList and Entity arguments, and several routines mutate those
    /// arguments.
    /// </summary>
    public class GeomUtils
    {
        /// <summary>
        /// Names the solver that ComputeIntersection picks for a pair of entity kinds. Kinds are
        /// matched in either order, so LINE_CIRCLE also covers a circle or arc given first with a
        /// line second.
        /// </summary>
        private enum IntersectionType
        {
            /// <summary>
            /// Default value: any kind pair with no closed-form branch, such as arc with parabola,
            /// falls through to the subdivision search in ComputeIterativeIntersection.
            /// </summary>
            ITERATIVE,
            LINE_LINE,
            LINE_CIRCLE,
            CIRCLE_CIRCLE,
            LINE_PARABOLA
        }

        /// <summary>
        /// Decides orientation with the trapezoid sum Σ(x2 − x1)(y2 + y1) over every edge,
        /// including the wrap-around edge from the last vertex to the first, so the list need not
        /// repeat its first point. Example: (0,0),(0,1),(1,1),(1,0) gives edge terms 0, 2, 0, 0, a
        /// sum of 2 &gt; 0, so the result is true. A zero sum, for example from fewer than three
        /// distinct points, returns false.
        /// </summary>
        public static bool IsClockwise(List<Point2D> verticesIn)
        {
            // Points within 0.001 of any earlier point are dropped, not only adjacent ones, so a
            // closing vertex repeated at the end is removed before the sum.
            List<Point2D> vertices = RemoveDuplicates(verticesIn);
            double sum = 0.0;
            for (int i = 0; i < vertices.Count; ++i)
            {
                Point2D v1 = vertices[i];
                Point2D v2 = vertices[(i + 1) % vertices.Count];
                sum += (v2.x - v1.x) * (v2.y + v1.y);
            }
            return sum > 0.0;

        }
        /// <summary>
        /// Keeps the first point of every group that Point2D.Equal judges to be within epsilon, and
        /// preserves input order. Each new point is compared with every kept point, so the cost
        /// grows with the square of the count.
        /// </summary>
        private static List<Point2D> RemoveDuplicates(List<Point2D> points, double epsilon = 0.001)
        {
            List<Point2D> uniquePoints = new List<Point2D>();
            foreach (Point2D p1 in points)
            {
                bool foundDuplicate = false;
                foreach (Point2D p2 in uniquePoints)
                {
                    if (p1.Equal(p2, epsilon))
                    {
                        foundDuplicate = true;
                        break;
                    }
                }
                if (!foundDuplicate)
                    uniquePoints.Add(p1);
            }
            return uniquePoints;
        }
        /// <summary>
        /// Reports the area enclosed by the current selection, but only when its lines and arcs
        /// form exactly one end-to-end chain. Entities are gathered in selection order. Any entity
        /// that matches an already gathered one point for point within PARALLEL_EPS is skipped, as
        /// is any arc whose GetArcData fails; other kinds are ignored. SortEntities then reorders
        /// the entities and may reverse some in place. Zero chains, several chains, or a chain of
        /// fewer than two entities give 0.
        /// </summary>
        public static double ComputeAreaFromSelected(ref DBase DB)
        {
            double area = 0.0;
            int cnt = DB.GetCount();
            Entity ent = null;
            EntList tmpList = new EntList();



            if (DB.FirstSelected(out ent))
            {
                do
                {
                    // The duplicate test compares kind and every point in order, so the same line
                    // drawn in the opposite direction is not treated as a duplicate.
                    if (EntityInArray(ref ent, ref tmpList, Constant.PARALLEL_EPS) == false)
                    {
                        if (ent.GetKind() == Constant.kM_ARC)
                        {
                            Point2D center;
                            double start = 0.0;
                            double span = 0.0;
                            double radius = 0.0;
                            // Only arcs whose three points yield arc data take part; the center,
                            // angles and radius read here are not used afterwards.
                            if (((Arc2D)ent).GetArcData(out center, out start, out span, out radius))
                            {
                                tmpList.Add(ent);
                            }
                        }
                        else if (ent.GetKind() == Constant.kM_LINE)
                        {
                            tmpList.Add(ent);
                        }
                    }
                } while (DB.NextSelected(out ent));
            }

            // chainCounts receives the length of each chain found, in the order the entities now
            // appear in sortedSelected.
            List<int> chainCounts = new List<int>();
            EntList sortedSelected = new EntList();
            SortEntities(ref tmpList, ref sortedSelected, ref chainCounts, Constant.PARALLEL_EPS);
            // More than one chain means the selection is not a single outline, so the area stays
            // 0.
            if (chainCounts.Count == 1)
            {
                EntList selectedObjs = new EntList();
                int cc = chainCounts[0];
                // A lone entity cannot enclose anything; selectedObjs then stays empty and
                // ComputeTotalArea returns 0 for it.
                if (cc >= 2)
                {
                    for (int i = 0; i < cc; ++i)
                    {
                        Entity e = sortedSelected[i];
                        double d = e.GetLength();
                        string p = e.ReportPoints();
                        selectedObjs.Add(e);
                    }
                }
                // ComputeTotalArea closes the ring itself when the chain's last end does not sit
                // on its first start.
                area = ComputeTotalArea(ref DB, ref selectedObjs);
            }
            return area;
        }
        /// <summary>
        /// Builds an offset copy of a parabola by offsetting only three parameter samples (t = 0,
        /// 0.5 and 1) and fitting a quadratic through them. Between those samples the result can
        /// depart from a true constant-distance curve. Any other kind returns null. Neither the
        /// clone p2 nor the distances d0..d2 measured after the fit affect the returned entity.
        /// </summary>
        private Entity OffsetParabola(Entity pEntityToOffset, double offsetDistance)
        {

            if (pEntityToOffset.GetKind() == Constant.kM_PARABOLA)
            {
                Entity p2 = pEntityToOffset.Clone();

                Point2D P0 = new Point2D();
                Point2D P1 = new Point2D();
                Point2D PM = new Point2D();
                // EvalOffset places each sample offsetDistance away from the curve at the given
                // parameter; these three points fix the new quadratic.
                pEntityToOffset.EvalOffset(ref P0, 0.0, offsetDistance);
                pEntityToOffset.EvalOffset(ref P1, 1.0, offsetDistance);
                pEntityToOffset.EvalOffset(ref PM, 0.5, offsetDistance);

                Point2D Cp0 = P0;
                // Power-basis fit B(t) = Cp2·t² + Cp1·t + Cp0 through B(0) = P0, B(1) = P1 and
                // B(0.5) = PM. Substituting Cp2 = P1 − P0 − Cp1 into B(0.5) = Cp2/4 + Cp1/2 + P0
                // solves to Cp1 = 4·PM − P1 − 3·P0.
                Point2D Cp1 = (4.0 * PM) - P1 - (3.0 * P0);
                // Follows from B(1) = Cp0 + Cp1 + Cp2 = P1. Example: samples (0,0), (2,0) and
                // midpoint (1,1) give Cp1 = (4,4) − (2,0) = (2,4) and Cp2 = (2,0) − (2,4) =
                // (0,−4). Then B(0.5) = (0,−1) + (1,2) = (1,1), as required.
                Point2D Cp2 = P1 - Cp0 - Cp1;

                Point2D newP0 = new Point2D();
                Point2D newP1 = new Point2D();
                Point2D newPM = new Point2D();
                // Converts the power-basis coefficients back into the three defining points, which
                // are stored in slots 0, 2 and 1 below.
                Parabola2D.ComputeParabolaPointsFromParameters(ref newP0, ref newP1, ref newPM, Cp2, Cp1, Cp0);


                Entity pNew = pEntityToOffset.Clone();
                pNew.SetPoint(0, newP0);
                pNew.SetPoint(1, newP1);
                pNew.SetPoint(2, newPM);
                Point2D c0 = new Point2D();
                Point2D c1 = new Point2D();
                Point2D c2 = new Point2D();
                pNew.Eval(ref c0, 0);
                pNew.Eval(ref c1, 1);
                pNew.Eval(ref c2, 0.5);
                double d0 = Math2D.Dist(P0, c0);
                double d1 = Math2D.Dist(P1, c1);
                double d2 = Math2D.Dist(PM, c2);
                double dist = d0 + d1 + d1;

                return pNew;
            }

            return null;
        }
        /// <summary>
        /// Adds one offset copy of a line, circle or arc to A and returns true when a copy was
        /// made. Without fixedOffsetDistance, the distance is measured from pick to the entity. For
        /// each kind, candidates on both sides are built first, the pick is dropped onto each, and
        /// the candidate nearer pick is kept. If either drop fails, nothing is added. For parabolas
        /// only the distance is computed and no copy is produced, so the result is false.
        /// </summary>
        public static bool ComputeOffsetEntity(ref DBase DB,
                                               ref EntList A,
                                               Entity pEntityToOffset,
                                               bool fixedOffsetDistance,
                                               double offsetDistance,
                                               Point2D pick)
        {
            // ASSUMPTIONS:
            // 0 entity to be offset may have:
            //    Arcs, circles, lines and polylines
            // 1 Any and all entities are NOT 'clockwise' like they are in CEn
            //   ALL are counter clockwise, reverse order, from CEn

            Entity pENew = null;
            bool retOff = false;
            pENew = null;
            if (pEntityToOffset.GetKind() == Constant.kM_PARABOLA)
            {
                if (fixedOffsetDistance == false)
                {
                    Point2D NP = new Point2D();    // new point on parabola from offset
                    Matrix offMat = new Matrix();  // none                    
                    // Only the local offsetDistance changes here; pENew stays null for this kind,
                    // so nothing reaches A.
                    offsetDistance = pEntityToOffset.DistanceToPoint(ref DB, pick, offMat);
                }

            }
            else if (pEntityToOffset.GetKind() == Constant.kM_LINE)
            {
                // With a free distance, the offset equals the distance from pick to its foot on
                // the line; if no foot is found, the passed distance is kept.
                if (fixedOffsetDistance == false)
                {
                    Point2D p0 = new Point2D();
                    if (Math2D.DropPointToLine(out p0,
                                          pEntityToOffset.GetPoint(0),
                                          pEntityToOffset.GetPoint(1),
                                          pick))
                    {
                        offsetDistance = Math2D.Dist(p0, pick);
                    }
                }
                //
                // these four points create two lines separated by
                // the offset distance
                //										
                Point2D p0to90, p1to90, p0to270, p1to270;
                // Each point sits offsetDistance from one end, turned a quarter turn from the
                // direction toward the other end. Turning +π/2 at point 0 and −π/2 at point 1 puts
                // both on the same side, which gives a parallel line. The negated distance in the
                // next pair mirrors that line to the other side.
                p0to90 = Math2D.PolarPointFromBacksight(pEntityToOffset.GetPoint(0),
                                                   pEntityToOffset.GetPoint(1),
                                                   offsetDistance,
                                                   Math.PI / 2.0);
                p1to90 = Math2D.PolarPointFromBacksight(pEntityToOffset.GetPoint(1),
                                                   pEntityToOffset.GetPoint(0),
                                                   offsetDistance,
                                                   -Math.PI / 2.0);
                p0to270 = Math2D.PolarPointFromBacksight(pEntityToOffset.GetPoint(0),
                                                      pEntityToOffset.GetPoint(1),
                                                      -offsetDistance,
                                                      Math.PI / 2.0);
                p1to270 = Math2D.PolarPointFromBacksight(pEntityToOffset.GetPoint(1),
                                                      pEntityToOffset.GetPoint(0),
                                                      -offsetDistance,
                                                      -Math.PI / 2.0);
                //
                // see if PICK point intersects either of these lines
                //
                Point2D point90 = new Point2D();
                Point2D point270 = new Point2D();
                // Example: line (0,0)–(10,0), offset 2, pick (5,1.5). One candidate lies at y = 2
                // and the other at y = −2, with pick distances 0.5 and 3.5, so the y = 2 copy
                // wins. Equal distances go to the second candidate.
                if (Math2D.DropPointToLine(out point90, p0to90, p1to90, pick) &&
                    Math2D.DropPointToLine(out point270, p0to270, p1to270, pick))
                {
                    retOff = true;
                    pENew = pEntityToOffset.Clone();

                    double d90 = Math2D.Dist(point90, pick);
                    double d270 = Math2D.Dist(point270, pick);
                    if (d90 < d270)
                    {
                        pENew.SetPoint(0, p0to90);
                        pENew.SetPoint(1, p1to90);
                    }
                    else
                    {
                        pENew.SetPoint(0, p0to270);
                        pENew.SetPoint(1, p1to270);
                    }
                }
            }
            else if (pEntityToOffset.GetKind() == Constant.kM_CIRCLE)
            {
                // Point 0 is the center and point 1 a point on the rim; their distance is the
                // radius both candidates start from.
                double radius = Math2D.Dist(pEntityToOffset.GetPoint(0),
                                       pEntityToOffset.GetPoint(1));
                if (fixedOffsetDistance == false)
                {
                    Point2D point = new Point2D();
                    if (Math2D.DropPointToCircle(out point,
                                            pEntityToOffset.GetPoint(0),
                                            pEntityToOffset.GetPoint(1),
                                            pick))

                    {
                        // With a free distance, the offset is the gap between pick and its nearest
                        // point on the circle.
                        offsetDistance = Math2D.Dist(point, pick);
                    }
                }

                Point2D c0 = pEntityToOffset.GetPoint(0);
                // Both candidates keep the original center. Their rim points lie on the ray from
                // the center through the original rim point, at radius + offset and radius −
                // offset. Example: center (0,0), rim (5,0) and pick (7,0) give offset 2 and
                // candidate radii 7 and 3. The pick distances are 0 and 4, so the larger circle is
                // kept.
                Point2D c1 = Math2D.PolarPointFromBacksight(c0, pEntityToOffset.GetPoint(1), radius + offsetDistance, 0.0);
                Point2D c2 = pEntityToOffset.GetPoint(0);
                Point2D c3 = Math2D.PolarPointFromBacksight(c2, pEntityToOffset.GetPoint(1), radius - offsetDistance, 0.0);
                Point2D point0 = new Point2D();
                Point2D point270 = new Point2D();
                if (Math2D.DropPointToCircle(out point0, c0, c1, pick) &&
                    Math2D.DropPointToCircle(out point270, c2, c3, pick))
                {
                    retOff = true;
                    pENew = pEntityToOffset.Clone();

                    double d1 = Math2D.Dist(point0, pick);
                    double d2 = Math2D.Dist(point270, pick);
                    if (d1 < d2)
                    {
                        pENew.SetPoint(0, c0);
                        pENew.SetPoint(1, c1);
                    }
                    else
                    {
                        pENew.SetPoint(0, c2);
                        pENew.SetPoint(1, c3);
                    }
                }
            }
            else if (pEntityToOffset.GetKind() == Constant.kM_ARC)
            {
                //
                // center is ORIGINAL center
                //                
                Point2D acpOriginal = new Point2D();
                // Arc points are start (0), a middle point (1) and end (2); the center is computed
                // from all three.
                Point2D p0 = pEntityToOffset.GetPoint(0);
                Point2D p1 = pEntityToOffset.GetPoint(1);
                Point2D p2 = pEntityToOffset.GetPoint(2);
                double origArcRadius = 0.0;
                if (Math2D.ArcCenter(out acpOriginal, p0, p1, p2))
                {
                    origArcRadius = Math2D.Dist(acpOriginal, p0);
                }
                if (fixedOffsetDistance == false)
                {
                    Point2D point0To90 = new Point2D();
                    // The free distance is measured to the full circle through the middle point,
                    // so a pick beyond the arc's ends still gives its radial gap.
                    if (Math2D.DropPointToCircle(out point0To90, acpOriginal, p1, pick))
                    {
                        offsetDistance = Math2D.Dist(point0To90, pick);
                    }
                }
                //
                // these six points create two arcs
                // offset by the offset distance from original arc
                // centered on the original arc center point
                //
                Point2D start0, middle0, end0, start1, middle1, end1;
                // left side
                start0 = Math2D.PolarPointFromBacksight(acpOriginal,
                                                   p0,
                                                   origArcRadius + offsetDistance,
                                                   0);
                // Each of the three arc points moves along the ray from the original center
                // through it. The …0 set lands at radius + offset and the …1 set at radius −
                // offset, so both candidates stay concentric with the original and cover the same
                // angles.
                middle0 = Math2D.PolarPointFromBacksight(acpOriginal,
                                                    p1,
                                                    origArcRadius + offsetDistance,
                                                    0);
                end0 = Math2D.PolarPointFromBacksight(acpOriginal,
                                                 p2,
                                                 origArcRadius + offsetDistance,
                                                 0);

                // right side
                start1 = Math2D.PolarPointFromBacksight(acpOriginal,
                                                   p0,
                                                   origArcRadius - offsetDistance,
                                                   0);
                middle1 = Math2D.PolarPointFromBacksight(acpOriginal,
                                                    p1,
                                                    origArcRadius - offsetDistance,
                                                    0);
                end1 = Math2D.PolarPointFromBacksight(acpOriginal,
                                                 p2,
                                                 origArcRadius - offsetDistance,
                                                 0);

                //
                // check that the new six points have a valid ARC 
                // center
                //
                Point2D acp0 = new Point2D();
                Point2D acp1 = new Point2D();
                // Both candidate triples must still define a circle; if either fails, no copy is
                // made.
                if (Math2D.ArcCenter(out acp0,
                                    start0, middle0, end0) &&
                    Math2D.ArcCenter(out acp1,
                                    start1, middle1, end1))
                {
                    {
                        Point2D IP1 = new Point2D();
                        Point2D IP2 = new Point2D();

                        // The pick is dropped onto each candidate's full circle and the nearer
                        // candidate is kept, the same rule used for lines and circles.
                        if (Math2D.DropPointToCircle(out IP1, acp0, middle0, pick) &&
                            Math2D.DropPointToCircle(out IP2, acp1, middle1, pick))
                        {
                            retOff = true;
                            pENew = pEntityToOffset.Clone();


                            double d1 = Math2D.Dist(IP1, pick);
                            double d2 = Math2D.Dist(IP2, pick);
                            if (d1 < d2)
                            {
                                pENew.SetPoint(0, start0);
                                pENew.SetPoint(1, middle0);
                                pENew.SetPoint(2, end0);
                            }
                            else
                            {
                                pENew.SetPoint(0, start1);
                                pENew.SetPoint(1, middle1);
                                pENew.SetPoint(2, end1);
                            }
                        }
                    }
                }
            }
            // A receives the copy only when one of the branches above has chosen a candidate.
            if (pENew != null)
            {
                A.Add(pENew);
            }
            return retOff;
        }
        /// <summary>
        /// Performs one step of de Casteljau subdivision at t = 0.5. Row 0 of Vtemp holds the
        /// control points, and each later row holds midpoints of neighbours in the row above, so
        /// row i has DEGREE + 1 − i meaningful entries. Left collects the first entry of each row
        /// and Right the last, which gives the two halves of the same curve. V, Left and Right must
        /// each hold DEGREE + 1 points.
        /// </summary>
        private static void bezsplit(ref Point2D[] V, ref Point2D[] Left, ref Point2D[] Right)
        {
            // Fresh points fill every cell first, so the midpoint rows can be written one
            // component at a time; row 0 is then replaced by the entries of V.
            Point2D[,] Vtemp = new Point2D[Constant.DEGREE + 1, Constant.DEGREE + 1];
            int i = 0;
            int j = 0;
            for (i = 0; i <= Constant.DEGREE; ++i)
            {
                for (j = 0; j <= Constant.DEGREE; ++j)
                {
                    Vtemp[i, j] = new Point2D(0, 0);
                }
            }
            /* Copy control points	*/
            for (j = 0; j <= Constant.DEGREE; ++j)
            {
                Vtemp[0, j] = V[j];
            }

            /* Triangle computation	*/
            for (i = 1; i <= Constant.DEGREE; ++i)
            {
                for (j = 0; j <= Constant.DEGREE - i; ++j)
                {
                    Vtemp[i, j].x = 0.5 * Vtemp[i - 1, j].x + 0.5 * Vtemp[i - 1, j + 1].x;
                    Vtemp[i, j].y = 0.5 * Vtemp[i - 1, j].y + 0.5 * Vtemp[i - 1, j + 1].y;
                }
            }
            for (j = 0; j <= Constant.DEGREE; ++j)
            {
                Left[j] = Vtemp[j, 0];
            }
            for (j = 0; j <= Constant.DEGREE; ++j)
            {
                // Right is the diagonal Vtemp[DEGREE − j, j]. For a cubic it takes the single
                // point of row 3 (the curve point at t = 0.5), then row 2 index 1, then row 1
                // index 2, and finally V[3].
                Right[j] = Vtemp[Constant.DEGREE - j, j];
            }
        }
        /// <summary>
        /// Measures length adaptively. A Bézier's control polygon is never shorter than the curve
        /// and its chord never longer, so when the two differ by at most error the polygon length
        /// is accepted. Otherwise the curve is halved and each half is measured the same way.
        /// Example: control points (0,0),(1,0),(2,0),(3,0) give polygon 3 and chord 3, so 3 is
        /// added with no split.
        /// </summary>
        private static void addifclose(ref Point2D[] V, ref double length, double error)
        {
            double chord = 0;
            double cont_net = 0;
            for (int i = 0; i <= Constant.DEGREE - 1; i++)
            {
                cont_net += Math2D.Dist(V[i], V[i + 1]);
            }
            chord = Math2D.Dist(V[0], V[Constant.DEGREE]);
            if (cont_net - chord > error)
            {
                // The four explicit slots match a cubic, the degree BezierLength supplies;
                // bezsplit then overwrites every slot.
                Point2D[] Left = new Point2D[Constant.DEGREE + 1];
                Left[0] = new Point2D(0, 0);
                Left[1] = new Point2D(0, 0);
                Left[2] = new Point2D(0, 0);
                Left[3] = new Point2D(0, 0);
                Point2D[] Right = new Point2D[Constant.DEGREE + 1];

                Right[0] = new Point2D(0, 0);
                Right[1] = new Point2D(0, 0);
                Right[2] = new Point2D(0, 0);
                Right[3] = new Point2D(0, 0);
                bezsplit(ref V, ref Left, ref Right);
                // Each half is checked on its own; recursion stops once a piece is flat enough,
                // and the running total is carried through length.
                addifclose(ref Left, ref length, error);
                addifclose(ref Right, ref length, error);
            }
            else
            {
                length = length + cont_net;
            }
        }
        /// <summary>
        /// Starts the running total at zero and lets addifclose accumulate the length of every
        /// accepted piece.
        /// </summary>
        private static double arclen(ref Point2D[] V, double error)
        {
            double length = 0.0;
            addifclose(ref V, ref length, error);
            return length;
        }
        /// <summary>
        /// Returns the arc length of the cubic Bézier with control points p1..p4, found by
        /// recursive halving in addifclose. Each accepted piece has a polygon-minus-chord gap of at
        /// most 0.001.
        /// </summary>
        public static double BezierLength(Point2D p1, Point2D p2, Point2D p3, Point2D p4)
        {
            Point2D[] V = new Point2D[4];

            V[0] = p1;
            V[1] = p2;
            V[2] = p3;
            V[3] = p4;
            double error = 0.001;
            return arclen(ref V, error);
        }
        /// <summary>
        /// Computes the length of an open polyline by summing the distances between consecutive
        /// points, with no closing edge; fewer than two points give 0.
        /// </summary>
        public static double ComputeLength(ref Point2DArray P)
        {
            double dLength = 0.0;
            int iSides = P.Count;
            for (int i = 0; i < iSides - 1; ++i)
            {
                dLength += Math2D.Dist(P[i], P[i + 1]);
            }
            return dLength;
        }
        /// <summary>
        /// Places NumCopies copies of every Source entity into Target, evenly spaced along the
        /// segment from Down to Now. Copy j (counting from 0) is translated by (j + 1)·|Now −
        /// Down|/NumCopies in that direction, so the last copy sits at the full displacement.
        /// Example: Down (0,0), Now (10,0) and NumCopies 2 give translations (5,0) and (10,0). An
        /// empty Source adds nothing.
        /// </summary>
        public static void ComputeCopiedEntities(ref EntList Target,
                                                ref EntList Source,
                                                Point2D Down,
                                                Point2D Now,
                                                Int64 NumCopies)
        {
            int cnt = Source.Count;
            if (cnt > 0)
            {
                double total = Math2D.Dist(Down, Now);
                double anAngle = Math2D.StdAngle(Down, Now);
                double deltaDist = total / NumCopies;
                double incrementalDist = deltaDist;
                for (int j = 0; j < NumCopies; ++j)
                {
                    Matrix submat = new Matrix();
                    // The translation is a point incrementalDist from Down along the Down→Now
                    // angle, minus Down, which leaves a pure offset vector.
                    Point2D p = Math2D.PolarPoint(Down, incrementalDist, anAngle) - Down;
                    submat.ConcatTranslation(p);
                    for (int i = 0; i < cnt; ++i)
                    {
                        // The translation matrix is passed to Clone, and only the clone is added
                        // to Target.
                        Entity theNewEnt = Source.Get(i).Clone(submat);
                        Target.Add(ref theNewEnt);
                    }
                    incrementalDist += deltaDist;
                }
            }
        }
        /// <summary>
        /// Treats each entity's point list as a polygon and reports true as soon as any vertex of
        /// one lies inside the other, testing one way and then the other. Edges that cross without
        /// either polygon holding a vertex of the other are not found. A list of fewer than three
        /// points is never treated as containing anything.
        /// </summary>
        public static bool PolylinesIntersect(ref Entity pE0, ref Entity pE1)
        {
            bool ret = false;
            // this doesn't check for crossovers, which would require 
            // re-building true polylines of the query and seeing if 
            // the set of line segments intersected
            int p0NumPoints = pE0.GetPointCount();
            Point2DArray p0PointArray = new Point2DArray();
            for (int i = 0; i < p0NumPoints; ++i)
            {
                p0PointArray.Add(pE0.GetPoint(i));
            }

            int p1NumPoints = pE1.GetPointCount();
            Point2DArray p1PointArray = new Point2DArray();
            for (int i = 0; i < p1NumPoints; ++i)
            {
                p1PointArray.Add(pE1.GetPoint(i));
            }

            for (int i = 0; i < p0NumPoints; ++i)
            {
                if (PointInsidePolygon(ref p1PointArray, p0PointArray[i]))
                {
                    ret = true;
                    break;
                }
            }
            if (ret == false)
            {
                for (int i = 0; i < p1NumPoints; ++i)
                {
                    if (PointInsidePolygon(ref p0PointArray, p1PointArray[i]))
                    {
                        ret = true;
                        break;
                    }
                }
            }

            return ret;

        }

        /// <summary>
        /// Reports whether pE, grown by bufferSpace, touches any entity of A grown the same way.
        /// Each entity's bounds are reset, recomputed and compared as grown rectangles. When the
        /// rectangles overlap and both entities have a boundary outline, PolylinesIntersect
        /// decides. When either entity lacks an outline, rectangle overlap alone counts. Every
        /// entry of A is visited; there is no early exit.
        /// </summary>
        public static bool SymbolOverlaps(ref DBase DB,
                                     ref EntList A,
                                     ref Entity pE,
                                     double bufferSpace)
        {
            bool ret = false;
            // Raised before any bounds are computed and lowered before returning, so every
            // GetBounds, GetBoundary and HasBoundary call in this method runs with the flag set.
            DB.m_RefPointOnlyForTextBoundsCompute = true;
            // first get this bounds
            pE.ResetBounds();
            // pE's bounds are reset and recomputed on every call, which matters because
            // NonOverlapSymbols moves pE between calls.
            BRect2D bound = new BRect2D(pE.GetBounds(ref DB));

            // grow the bounds by the buffer space
            bound.GrowByDistance(bufferSpace);

            bool clip_yn = true;
            // boundaryOut is built whether or not validBoundary turns out true; it is used only
            // when both entities report a boundary.
            Entity boundaryOut = pE.GetBoundary(ref DB, bufferSpace, clip_yn);
            bool validBoundary = pE.HasBoundary(ref DB, bufferSpace, clip_yn);

            // first get all the bounds in A that overlap
            Int32 cnt = A.GetCount();
            for (int j = 0; j < cnt; ++j)
            {
                A[j].ResetBounds();
                BRect2D theOtherBound = new BRect2D(A[j].GetBounds(ref DB));
                theOtherBound.GrowByDistance(bufferSpace);
                bool boundsOverlap = bound.Intersect(ref theOtherBound);
                // The precise outline test replaces the rectangle test only when both entities
                // have outlines.
                if (boundsOverlap && validBoundary && A[j].HasBoundary(ref DB, bufferSpace, clip_yn))
                {
                    Entity otherPBB = A[j].GetBoundary(ref DB, bufferSpace, clip_yn);
                    if (PolylinesIntersect(ref boundaryOut, ref otherPBB))
                    {
                        ret = true;
                    }
                }
                else if (boundsOverlap)
                {
                    // Without outlines on both sides, overlapping grown rectangles are enough to
                    // report contact.
                    ret = true;
                }
            }
            DB.m_RefPointOnlyForTextBoundsCompute = false;
            return ret;
        }
        /// <summary>
        /// Moves symbols only by changing each symbol's insertion point (point 0); no other entity
        /// is moved. Each placed symbol joins resultSet, and every later symbol is tested against
        /// all of resultSet, not only the previous symbol. When there are no symbols, nothing
        /// changes.
        /// </summary>
        public static void NonOverlapSymbols(ref DBase DB, double bufferSpace)
        {
            // The origin is the corner of what is neither symbol nor text (a marker's fabric
            // outline); a drawing of pieces only takes the drawing's minimum corner.
            BRect2D frame = new BRect2D();

            EntList thePoints = new EntList();
            EntList resultSet = new EntList();

            Entity pE = null;
            if (DB.FirstValid(out pE))
            {
                do
                {
                    //
                    // -- Symbols (inserts of blocks) are the objects moved
                    if (pE.GetKind() == Entity.KIND_SYMBOL)
                    {
                        thePoints.Add(ref pE);
                    }
                    else if (pE.GetKind() != Entity.KIND_TEXT)
                    {
                        // Text and symbols are left out of frame, so neither shifts the row's
                        // corner.
                        frame += pE.GetBounds(ref DB);
                    }
                } while (DB.NextValid(out pE));
            }
            Int32 numPoints = thePoints.GetCount();
            if (numPoints <= 0)
            {
                return;
            }
            // The first symbol's lower-left corner goes to the origin; the row starts there.
            Point2D topLeft = (frame.IsValid() ? frame : DB.GetBounds()).Min();
            MoveSymbolCorner(ref DB, thePoints[0], topLeft);
            resultSet.Add(thePoints[0]);
            // The step is a third of the buffer; 0.2 is used when that comes to less than 0.0001,
            // for example with a zero buffer. Example: bufferSpace 0.6 gives steps of 0.2.
            double incrementalMove = bufferSpace / 3.0;
            if (incrementalMove < 0.0001)
            {
                incrementalMove = 0.2;
            }
            for (int j = 1; j < numPoints; ++j)
            {
                pE = thePoints[j];
                // Each symbol starts at the last placed symbol's left edge, on the drawing's
                // bottom edge, and only moves in +x. Symbols end up in a row in DB order.
                MoveSymbolCorner(ref DB, pE, new Point2D(resultSet[resultSet.GetCount() - 1].GetBounds(ref DB).Min().x, topLeft.y));
                //
                // move incrementally and check for overlap
                //
                while (SymbolOverlaps(ref DB, ref resultSet, ref pE, bufferSpace))
                {
                    // Each pass moves the insertion point right by one step; SymbolOverlaps resets
                    // pE's bounds on its next call, so the new position is what gets tested.
                    Point2D pt = pE.GetPoint(0);
                    pt.x += incrementalMove;
                    pE.SetPoint(0, pt);
                }
                resultSet.Add(pE);
            }

        }
        /// <summary>Moves the symbol so that the lower-left corner of its bounds lies at corner.</summary>
        private static void MoveSymbolCorner(ref DBase DB, Entity pE, Point2D corner)
        {
            pE.ResetBounds();
            // Moves point 0 by the gap between corner and the bounds' minimum. Example: point 0 at
            // (5,5), bounds minimum (2,3) and corner (0,0) give a new point 0 of (3,2).
            // ResetBounds comes first so the minimum reflects the current position.
            pE.SetPoint(0, pE.GetPoint(0) + corner - pE.GetBounds(ref DB).Min());
        }
        /// <summary>
        /// Flattens A into one linear Polyline2D. A single circle is sampled through GeneratePoints
        /// with 0.01. A single entity of any other kind, or an empty list, gives null. With two or
        /// more entities, lines add both endpoints and everything else is sampled with 0.05, all in
        /// list order. Consecutive entities that share an endpoint therefore contribute that point
        /// twice.
        /// </summary>
        public static Entity ArrayOfEntitiesToPolyline(ref DBase DB, ref EntList A)
        {
            Entity pE = null;
            //
            // concatenate all of the points in the entity list into
            // a single polyline entity.  consider line segments instead of
            // line strings...
            //
            Int32 cnt = A.GetCount();
            if (cnt == 1)
            {
                if (A[0].GetKind() == Constant.kM_CIRCLE)
                {
                    pE = new Polyline2D();
                    ((Polyline2D)pE).SetIsLinear(true);
                    Point2DArray circlePoints = A[0].GeneratePoints(ref DB, 0.01);
                    Int32 s = circlePoints.GetCount();
                    for (int j = 0; j < s; ++j)
                    {
                        pE.SetPoint(j, circlePoints[j]);
                    }
                }
            }
            else if (cnt >= 2)
            {
                pE = new Polyline2D();
                ((Polyline2D)pE).SetIsLinear(true);
                int pointCounter = 0;
                for (int i = 0; i < cnt; ++i)
                {
                    // Lines contribute their two endpoints directly, with no sampling.
                    if (A[i].GetKind() == Constant.kM_LINE)
                    {
                        pE.SetPoint(pointCounter, A[i].GetPoint(0));
                        pointCounter++;
                        pE.SetPoint(pointCounter, A[i].GetPoint(1));
                        pointCounter++;
                    }
                    else
                    {
                        Point2DArray pntArr = A[i].GeneratePoints(ref DB, 0.05);
                        Int32 s = pntArr.GetCount();
                        for (int j = 0; j < s; ++j)
                        {
                            pE.SetPoint(pointCounter, pntArr[j]);
                            pointCounter++;
                        }
                    }
                }
            }
            return pE;
        }
        /// <summary>
        /// Appends points of the cubic Bézier p0..p3 to P, evaluated in power form at t = 0, step,
        /// 2·step, … while t ≤ 1. Accumulated rounding decides whether t = 1 is reached: step 0.25
        /// hits it exactly, while other steps may stop just short, so the last point can fall
        /// slightly before p3. step must be positive for the loop to end.
        /// </summary>
        public static void ComputeBezierPoints(ref Point2DArray P, Point2D p0, Point2D p1, Point2D p2, Point2D p3, double step)
        {
            Point2D Cp1 = p0 * 3;
            Point2D Cp2 = p1 * 3;
            Point2D Cp3 = p2 * 3;
            // https://en.wikipedia.org/wiki/B%C3%A9zier_curve
            Point2D P3 = -p0 + Cp2 - Cp3 + p3;
            // Power-basis coefficients of the cubic: t³ term −p0 + 3p1 − 3p2 + p3, t² term 3p0 −
            // 6p1 + 3p2, t term 3p1 − 3p0, constant p0. Example: p0..p3 = (0,0),(1,0),(2,0),(3,0)
            // give zero t³ and t² terms and a t term of (3,0), so B(t) = (3t, 0).
            Point2D P2 = Cp1 - (6.0 * p1) + Cp3;
            Point2D P1 = Cp2 - Cp1;
            Point2D P0 = p0;
            double x = 0.0;
            while (x <= 1.0)
            {
                double x2 = x * x;
                Point2D x3x2 = P3 * x * x2;
                Point2D x2x2 = P2 * x2;
                Point2D xx1 = P1 * x;
                Point2D bez = x3x2 + x2x2 + xx1 + P0;
                P.Add(bez);
                x += step;
            }
        }
        // https://en.wikipedia.org/wiki/Numerical_differentiation        
        //
        // Savitzky and Golay derived five-point, nine-point, and
        // fifteen-point quintic and cubic smoothing formulas for either
        // first or second derivatives assuming equal spacing.
        //
        // Abramowitz and Stegun provide a similarly table of central
        // difference coefficients for fourth-, sixth-, and tenth-order 
        // approximations to the first derivative (but only for even spacing)
        //
        public static Point2D ComputeCubicTangentVector(ref Point2DArray A, int i)
        {
            // Estimates the unit tangent at interior point i of a sampled curve from symmetric
            // differences A[i+h] − A[i−h], for h = 1..q. q is min(i, m − 1 − i), the neighbours
            // available on the nearer side, capped at 7, and row q − 1 of the table supplies each
            // weight. Endpoints (i = 0 or m − 1) and out-of-range i return (0,0). Example: i = 1
            // in ten points gives q = 1 and weight 0.25 on A[2] − A[0], so after normalizing the
            // tangent is that direction.
            int m = A.GetCount();
            Point2D ret = new Point2D(0, 0);
            if (i >= 1 && i <= m - 2)
            {
                int n = 7;
                double[,] table = new double[,]{
                {0.25,         0,         0,         0,        0,      0,      0 },
                {0.2677,     -0.0667,       0,        0,        0, 	  0,      0 },
                {0.2679,	 -0.0714,     0.0179,       0,        0,      0,      0 },
                {0.2679,	 -0.0718,	  0.0191,   -0.0048,      0,      0,      0 },
                {0.2679,	 -0.0718,	  0.0192,   -0.0051,	0.0013,	    0,      0 },
                {0.2679,	 -0.0718,	  0.0192,   -0.0052,	0.0014,	-0.0003,    0 },
                {0.2679,	 -0.0718,	  0.0192,   -0.0052,	0.0014,	-0.0004,	0.0001} };

                ret = new Point2D(0, 0);

                int kk = 0;
                int jj = i;
                int ii = m - i - 1;
                int q = Math.Min(jj, ii);
                if (q > n)
                {
                    q = n;
                }
                kk = q - 1;
                for (int h = 1; h <= q; ++h)
                {
                    Point2D z = A[i + h] - A[i - h];
                    int hh = h - 1;
                    // True for every q from 1 to 7, so it only keeps the table index within its
                    // seven rows and columns.
                    if (kk >= 0 && kk <= 6 && hh >= 0 && hh <= 6)
                    {
                        double tab = table[kk, hh];
                        ret += (z * tab);
                    }
                }
                // Only the direction is returned; Normalize discards the weighted sum's length.
                ret = Math2D.Normalize(ret);
            }
            return ret;
        }
        /// <summary>
        /// Searches linearly for any stored point within 1e-5 of thePoint.
        /// </summary>
        public static bool PointInArray(ref Point2DArray P, Point2D thePoint)
        {
            int pcnt = P.GetSize();
            for (int i = 0; i < pcnt; ++i)
            {
                if (Math2D.Dist(P[i], thePoint) < 1e-05)
                {
                    return true;
                }
            }
            return false;
        }

        //
        // account for 1 or many intersections
        //
        private static Int32 LineSegmentIntersectsHorizontal(Point2D p0, Point2D p1, double dY, ref Point2D dpI0, ref Point2D dpI1)
        {
            // Results hold the number of intersections found...
            if (((p0.y <= dY) && (dY <= p1.y)) || ((p1.y <= dY) && (dY <= p0.y)))
            {
                // The range test above admits only segments whose y span covers dY, inclusive at
                // both ends. A horizontal segment then crosses only by lying on the line; both
                // endpoints are reported with a count of 2, the only case that returns 2.
                if (p0.y == p1.y)
                {
                    if (p0.y == dY)
                    {
                        dpI0 = p0;
                        dpI1 = p1;
                        return 2;
                    }
                    else
                    {
                        return 0;
                    }
                }
                else if ((p0.y == dY) || (p1.y == dY))
                {
                    // A segment touching the line at one end reports that endpoint in both
                    // outputs, with a count of 1.
                    if (p0.y == dY)
                    {
                        dpI0 = p0;
                        dpI1 = p0;
                        return 1;
                    }
                    else
                    {
                        dpI0 = p1;
                        dpI1 = p1;
                        return 1;
                    }
                }
                else
                {
                    double deltaP0toP1_x = p1.x - p0.x;
                    double deltaP0toP1_y = p1.y - p0.y;
                    if (deltaP0toP1_y == 0.0)
                    {
                        return 0;
                    }
                    // Interpolation parameter of dY along the segment. Example: p0 (0,0), p1 (4,4)
                    // and dY = 1 give dt = 0.25 and the crossing (1,1).
                    double dt = (dY - p0.y) / deltaP0toP1_y;
                    dpI0.x = dt * deltaP0toP1_x + p0.x;
                    dpI0.y = dY;
                    dpI1 = dpI0;

                    // The crossing must also lie within the segment's x range; otherwise 0 is
                    // returned.
                    if (((p0.x <= dpI0.x) && (dpI0.x <= p1.x)) || ((p1.x <= dpI0.x) && (dpI0.x <= p0.x)))
                    {
                        return 1;
                    }
                    else
                    {
                        return 0;
                    }
                }
            }
            else
            {
                return 0;
            }
        }
        /// <summary>
        /// Tests containment with a horizontal scan line through pick, using at least three points
        /// with an implied closing edge. Each edge's crossings with y = pick.y are collected,
        /// except crossings within 1e-5 of a polygon vertex, which are dropped. The crossings are
        /// sorted by x, and pick is inside when it falls between crossings 0–1, 2–3 and so on. An
        /// odd number of crossings is reported as inside.
        /// </summary>
        public static bool PointInsidePolygon(ref Point2DArray P, Point2D pick)
        {
            bool ret = false;
            int s = P.GetSize();
            if (s >= 3)
            {
                BRect2D boundsP = new BRect2D();
                int cnt = P.GetCount();
                for (int i = 0; i < cnt; ++i)
                {
                    boundsP += P[i];
                }
                // Points outside the polygon's bounding rectangle are rejected before any edge
                // work.
                if (boundsP.Inside(pick))
                {
                    Point2DArray cutPoints = new Point2DArray();
                    for (int i = 0; i < s; ++i)
                    {
                        Point2D P0 = new Point2D();
                        Point2D P1 = new Point2D();
                        P0 = new Point2D(P[i]);
                        // The last edge wraps from the final point back to P[0].
                        if (i + 1 >= s)
                        {
                            P1 = new Point2D(P[0]);
                        }
                        else
                        {
                            P1 = new Point2D(P[i + 1]);
                        }
                        double tempLen = Math2D.Dist(P0, P1);
                        Point2D[] temp = new Point2D[2];
                        temp[0] = new Point2D();
                        temp[1] = new Point2D();

                        Int32 tempRes = LineSegmentIntersectsHorizontal(P0, P1, pick.y, ref temp[0], ref temp[1]);
                        if (tempRes == 2)
                        {
                            // A horizontal edge lying on the scan line ends the test with true at
                            // once.
                            if (P0.y == P1.y)
                            {
                                return true;
                            }
                        }
                        for (int j = 0; j < tempRes; ++j)
                        {
                            // Crossings at polygon vertices are skipped, so a scan line through a
                            // corner adds nothing from either adjoining edge.
                            if (PointInArray(ref P, temp[j]) == false)
                            {
                                cutPoints.Add(temp[j]);
                            }
                        }
                    }
                    Int32 cutPointsCount = cutPoints.GetSize();
                    if (cutPointsCount > 0)
                    {
                        cutPoints.SortAscendingX();
                        // Example: square (0,0),(4,0),(4,4),(0,4) with pick (2,2). The vertical
                        // edges give crossings at x = 4 and x = 0, sorted to 0 and 4, and 0 ≤ 2 ≤
                        // 4, so pick is inside.
                        if ((cutPointsCount % 2) == 0)
                        {
                            for (int i = 0; i < cutPointsCount && ret == false; i += 2)
                            {
                                if (cutPoints[i].x <= pick.x && pick.x <= cutPoints[i + 1].x)
                                {
                                    ret = true;
                                }
                            }
                        }
                        else
                        {
                            ret = true;
                        }
                    }
                }
            }
            return ret;
        }
        /// <summary>
        /// Builds seam allowance outlines for the selected lines and arcs and adds them to DB.
        /// Entities are gathered and chained as in ComputeAreaFromSelected, but here every chain of
        /// at least two entities is offset by OffsetIntersectEntities. Each resulting entity takes
        /// the seam allowance color, layer, line type and width from DB.m_Vars. The return value is
        /// the area reported for the last chain offset (0 if that chain failed), or 0 when no chain
        /// had two entities.
        /// </summary>
        public static double CreateSeamAllowanceFromSelected(ref DBase DB,
                                                             double offset,
                                                             bool miter)
        {
            double area = 0.0;
            int cnt = DB.GetCount();

            Entity ent = null;
            EntList tmpList = new EntList();

            if (DB.FirstSelected(out ent))
            {
                do
                {
                    if (EntityInArray(ref ent, ref tmpList, Constant.PARALLEL_EPS) == false)
                    {
                        if (ent.GetKind() == Constant.kM_ARC)
                        {
                            Point2D center;
                            double start = 0.0;
                            double span = 0.0;
                            double radius = 0.0;
                            if (((Arc2D)ent).GetArcData(out center, out start, out span, out radius))
                            {
                                tmpList.Add(ent);
                            }
                        }
                        else if (ent.GetKind() == Constant.kM_LINE)
                        {
                            tmpList.Add(ent);
                        }
                    }
                } while (DB.NextSelected(out ent));
            }

            List<int> chainCounts = new List<int>();
            EntList sortedSelected = new EntList();
            SortEntities(ref tmpList, ref sortedSelected, ref chainCounts, Constant.PARALLEL_EPS);

            Int32 ccCount = chainCounts.Count;
            
            // Running index of the current chain's first entity within sortedSelected.
            Int32 startPoint = 0;
            for (int j = 0; j < ccCount; ++j)
            {
                EntList selectedObjs = new EntList();
                int cc = chainCounts[j];
                if (cc >= 2)
                {
                    for (int i = 0; i < cc; ++i)
                    {
                        Entity e = sortedSelected[ i + startPoint];
                        double d = e.GetLength();
                        string p = e.ReportPoints();
                        selectedObjs.Add(e);
                    }
                    
                    EntList newEnts = new EntList();
                    if (OffsetIntersectEntities(out area, ref DB, out newEnts, ref selectedObjs, offset, miter))
                    {
                        for (int i = 0; i < newEnts.GetCount(); ++i)
                        {
                            Entity e = newEnts.Get(i);
                            e.SetColor(DB.m_Vars.m_SeamAlowanceColor);
                            e.SetLayer(DB.m_Vars.m_SeamAllowanceLayer);
                            e.SetLType(DB.m_Vars.m_SeamAllowanceLineType);
                            e.SetWidth(DB.m_Vars.m_SeamAllowanceLineWidth);
                            DB.Add(ref e);
                        }
                        newEnts.Clear();
                    }

                }
                // Advanced for every chain, including chains too short to offset, so the next
                // chain's entities are read from the right position.
                startPoint += cc;                
            }
            return area;
        }
        //
        // not like the arc/line intersecitons since they can share endpoints
        // since GAP and OVERLAP are being cleared up
        //
        private static int StrictEntityIntersectEntity(ref Entity pE1, ref Entity pE2, ref Point2DArray ints)
        {
            //
            // this makes sure that the endpoints are gap and overlap free
            //
            Point2D spe1 = pE1.GetFirstPoint();
            // Intersection points are appended to ints and the result is ints.Count, so callers
            // pass an empty array. Touching ends count as connections, not intersections: if any
            // end of one entity is within LONG_PARALLEL_EPS of any end of the other, 0 comes back
            // at once.
            Point2D epe1 = pE1.GetLastPoint();
            Point2D spe2 = pE2.GetFirstPoint();
            Point2D epe2 = pE2.GetLastPoint();
            double d0 = Math2D.Dist(spe1, spe2);
            double d1 = Math2D.Dist(spe1, epe2);
            double d2 = Math2D.Dist(epe1, spe2);
            double d3 = Math2D.Dist(epe1, epe2);

            if (d0 < Constant.LONG_PARALLEL_EPS)
            {
                return 0;
            }
            else if (d1 < Constant.LONG_PARALLEL_EPS)
            {
                return 0;
            }
            else if (d2 < Constant.LONG_PARALLEL_EPS)
            {
                return 0;
            }
            else if (d3 < Constant.LONG_PARALLEL_EPS)
            {
                return 0;
            }
            else
            {
                // Line–line: the lines' infinite intersection is kept only when it lies on both
                // segments within PARALLEL_EPS.
                if (pE1.GetKind() == Constant.kM_LINE && pE2.GetKind() == Constant.kM_LINE)
                {
                    double abscissa1 = 0.0;
                    double abscissa2 = 0.0;
                    Point2D thePoint = new Point2D();
                    if (Math2D.LineIntersect(out thePoint,
                                        pE1.GetPoint(0),
                                        pE1.GetPoint(1),
                                        pE2.GetPoint(0),
                                        pE2.GetPoint(1),
                                        out abscissa1,
                                        out abscissa2))
                    {
                        if (Math2D.ColinearBetween(pE1.GetPoint(0),
                                              pE1.GetPoint(1),
                                              thePoint,
                                              Constant.PARALLEL_EPS) &&
                           Math2D.ColinearBetween(pE2.GetPoint(0),
                                                 pE2.GetPoint(1),
                                                 thePoint,
                                                 Constant.PARALLEL_EPS))
                        {
                            ints.Add(thePoint);
                        }
                    }
                    return ints.Count;

                }
                else if (pE1.GetKind() == Constant.kM_ARC && pE2.GetKind() == Constant.kM_ARC)
                {
                    Point2D arcP0 = new Point2D();     // center
                    Point2D arcP1 = new Point2D();     // center 
                    double s1 = 0.0;
                    double s2 = 0.0;
                    double r1 = 0.0;
                    double s3 = 0.0;
                    double s4 = 0.0;
                    double r2 = 0.0;
                    if (((Arc2D)pE1).GetArcData(out arcP0, out s1, out s2, out r1) &&
                      ((Arc2D)pE2).GetArcData(out arcP1, out s3, out s4, out r2))
                    {
                        Point2D[] intPoints = new Point2D[Constant.PointArrayElements];
                        // Arc–arc: the full circles are intersected first, each taken as the
                        // circle around the arc center through point 0. A candidate is kept only
                        // if PointOnArc accepts it for both arcs.
                        if (Math2D.CircleCircleIntersect(out intPoints[0], out intPoints[1],
                                                    arcP0, pE1.GetPoint(0),
                                                    arcP1, pE2.GetPoint(0)))
                        {
                            for (int i = 0; i < Constant.PointArrayElements; ++i)
                            {
                                bool c1 = Math2D.PointOnArc(arcP0,
                                                       pE1.GetPoint(0), pE1.GetPoint(1), pE1.GetPoint(2), intPoints[i]);
                                bool c2 = Math2D.PointOnArc(arcP1,
                                                       pE2.GetPoint(0), pE2.GetPoint(1), pE2.GetPoint(2), intPoints[i]);
                                if (c1 && c2)
                                {
                                    ints.Add(intPoints[i]);
                                }
                            }
                        }
                    }
                    return ints.Count;
                }
                else if (pE1.GetKind() == Constant.kM_LINE && pE2.GetKind() == Constant.kM_ARC)
                {
                    //
                    // where does the line intersect the arc?
                    //
                    Point2D lineP0 = new Point2D();     // transformed      
                    Point2D lineP1 = new Point2D();     // transformed      
                    Point2D arcP = new Point2D();       // transformed
                    Point2D[] intPoints = new Point2D[Constant.PointArrayElements];
                    lineP0 = pE1.GetPoint(0);
                    lineP1 = pE1.GetPoint(1);
                    double s1 = 0.0;
                    double s2 = 0.0;
                    double r1 = 0.0;
                    // Line–arc: the same pattern with the infinite line against the arc's circle;
                    // each point must lie both on the segment and on the arc.
                    if (((Arc2D)pE2).GetArcData(out arcP, out s1, out s2, out r1))
                    {
                        if (Math2D.LineCircleIntersect(out intPoints[0], out intPoints[1],
                                                  lineP0, lineP1, arcP, pE2.GetPoint(0)))
                        {
                            for (int i = 0; i < Constant.PointArrayElements; ++i)
                            {
                                bool c1 = Math2D.ColinearBetween(lineP0, lineP1, intPoints[i], Constant.PARALLEL_EPS);
                                bool c2 = Math2D.PointOnArc(arcP,
                                                       pE2.GetPoint(0), pE2.GetPoint(1), pE2.GetPoint(2), intPoints[i]);
                                if (c1 && c2)
                                {
                                    ints.Add(intPoints[i]);
                                }
                            }
                        }
                    }
                    return ints.Count;
                }
                else if (pE1.GetKind() == Constant.kM_ARC && pE2.GetKind() == Constant.kM_LINE)
                {
                    //
                    // where does the line intersect the arc?
                    //
                    Point2D lineP0 = new Point2D();     // transformed    
                    Point2D lineP1 = new Point2D();     // transformed  
                    Point2D arcP = new Point2D();       // transformed
                    Point2D[] intPoints = new Point2D[Constant.PointArrayElements];
                    lineP0 = pE2.GetPoint(0);
                    lineP1 = pE2.GetPoint(1);
                    double s1 = 0.0;
                    double s2 = 0.0;
                    double r1 = 0.0;
                    // Arc–line mirrors the previous branch, with the roles of pE1 and pE2
                    // exchanged.
                    if (((Arc2D)pE1).GetArcData(out arcP, out s1, out s2, out r1))
                    {
                        if (Math2D.LineCircleIntersect(out intPoints[0], out intPoints[1],
                                                  lineP0, lineP1, arcP, pE1.GetPoint(0)))
                        {
                            for (int i = 0; i < Constant.PointArrayElements; ++i)
                            {
                                bool c1 = Math2D.PointOnArc(arcP,
                                                       pE1.GetPoint(0), pE1.GetPoint(1), pE1.GetPoint(2), intPoints[i]);
                                bool c2 = Math2D.ColinearBetween(lineP0, lineP1, intPoints[i], Constant.PARALLEL_EPS);
                                if (c1 && c2)
                                {
                                    ints.Add(intPoints[i]);
                                }
                            }
                        }
                    }
                    return ints.Count;
                }
                else
                {
                    // Any other kind pair, such as circles or parabolas, adds nothing.
                    return ints.Count;
                }
            }
        }
        //
        // in: SHOULD be ARC-ARC-ARC-LINE-LINE-LINE-LINE-ARC-ARC-ARC
        //     such as with angle arcs on polylines
        //
        public static double ComputeTotalArea(ref DBase DB, ref EntList A)
        {
            // Builds one closed point ring from the chain and passes it to Math2D.ComputeArea.
            // Lines add both endpoints, and every other kind is sampled with GeneratePoints at
            // step 0.05. Consecutive entities that share an endpoint therefore contribute that
            // point twice in a row. An empty list gives 0.
            double area = 0.0;
            double Likeness = Constant.LONG_PARALLEL_EPS;
            if (A.Count > 0)
            {
                Point2DArray P = new Point2DArray();
                bool selfClosed = false;
                Int32 cnt = A.Count;
                if (cnt >= 1)
                {
                    Entity fins = A[0];
                    // The ring counts as already closed when the last entity ends within
                    // LONG_PARALLEL_EPS of where the first begins.
                    selfClosed = Math2D.Dist(A[cnt - 1].GetLastPoint(), fins.GetFirstPoint()) < Likeness;
                }

                double step = 0.05; // step should be larger than 'likeness'
                for (int i = 0; i < cnt; ++i)
                {
                    if (A[i].GetKind() == Constant.kM_LINE)
                    {
                        P.Add(A[i].GetFirstPoint());
                        P.Add(A[i].GetLastPoint());
                    }
                    else
                    {
                        Point2DArray pts = A[i].GeneratePoints(ref DB, step);
                        Int32 pctr = pts.Count;
                        for (int j = 0; j < pctr; ++j)
                        {
                            P.Add(pts[j]);
                        }
                    }
                }
                // For an open chain, the first point is repeated to close the ring before the area
                // is computed.
                if (selfClosed == false)
                {
                    P.Add(P[0]);
                }
                area = Math2D.ComputeArea(ref P);
            }
            return area;
        }
        /// <summary>
        /// Finds the first other entity that strictly crosses entity j; ends that merely touch do
        /// not count. Both are cut at the crossing: the earlier entity's end and the later entity's
        /// start move onto the crossing point, so they meet there. Arcs keep their radius through
        /// SetPointAdjustMiddleIfNecessaryKeepExistingRadius. Returns true after the first fix, and
        /// false when no crossing exists or the list is empty.
        /// </summary>
        private static bool CheckAndCleanOneEntityAgainstList(ref EntList input, Int32 j)
        {
            int cnt = input.GetCount();
            if (cnt <= 0)
            {
                return false;
            }

            bool selfClosed = false;
            if (cnt >= 1)
            {
                Entity fins = input[0];
                // Closure is tested with PARALLEL_EPS between the last entity's end and the first
                // entity's start; below, it decides whether the shorter way round the loop passes
                // its seam.
                selfClosed = Math2D.Dist(input[cnt - 1].GetLastPoint(), fins.GetFirstPoint()) < Constant.PARALLEL_EPS;
            }
            Entity pE = input[j];
            for (int i = 0; i < cnt; ++i)
            {
                Entity theOther = input[i];
                if (i != j)
                {
                    Point2DArray ints = new Point2DArray();
                    Int32 intRes = StrictEntityIntersectEntity(ref pE, ref theOther, ref ints);
                    if (intRes > 0)
                    {
                        // Orders the pair so that pE has the lower index. The loop index itself is
                        // swapped here, but the method returns before the loop runs again.
                        if (j > i)
                        {
                            Math2D.Swap(ref i, ref j);
                            Math2D.Swap(ref theOther, ref pE);
                        }

                        //
                        // if self closed then 'j' element must have smallest array distance from
                        // the end of the list, either from near or from far
                        //
                        if (selfClosed)
                        {
                            // m1 counts the entities strictly between the two going forward, and
                            // m2 counts the way round past the list's end. Example: cnt 10, j 0, i
                            // 9 give m1 = 8 and m2 = 0, so the roles swap and entity 9's end meets
                            // entity 0's start across the seam.
                            int m1 = Math.Abs(j - i) - 1;
                            int m2 = Math.Abs(cnt - i - 1) + j;
                            if (m2 < m1)
                            {
                                Math2D.Swap(ref i, ref j);
                                Math2D.Swap(ref theOther, ref pE);
                            }
                        }

                        Point2D ip = new Point2D(ints[0]);
                        if (intRes > 1)
                        {
                            // With two crossings, the one closer in straight distance to pE's
                            // first point is used.
                            ip = Math2D.EuclidianCloser(pE.GetFirstPoint(), ints[0], ints[1]);
                        }
                        //
                        // we assume they are not identical else 'intersections' 
                        // would be LORRIRA_ARC_ARC_OVERLAP
                        //                        
                        if (pE.GetKind() == Constant.kM_ARC)
                        {
                            ((Arc2D)pE).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(2, ip);
                        }
                        else
                        {
                            // The chosen point becomes pE's end and theOther's start, which joins
                            // them there.
                            pE.SetLastPoint(ip);
                        }

                        if (theOther.GetKind() == Constant.kM_ARC)
                        {
                            ((Arc2D)theOther).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(0, ip);
                        }
                        else
                        {
                            theOther.SetFirstPoint(ip);
                        }
                        return true;
                    }
                }
            }
            return false;
        }
        /// <summary>
        /// Makes a single pass in A's order. B starts with A[0] and takes each later entity whose
        /// start is within 0.01 of B's current end; every other entity goes to C. An entity that
        /// would connect only to one appearing later in A still lands in C. B and C are appended
        /// to, not cleared.
        /// </summary>
        private static void ClosedPathStringSort(ref EntList A, ref EntList B, ref EntList C)
        {
            int cnt = A.GetCount();
            if (cnt >= 1)
            {
                B.Add(A[0]);
                for (int i = 1; i < cnt; ++i)
                {
                    int b = B.GetCount() - 1;
                    if (Math2D.Dist(B[b].GetLastPoint(), A[i].GetFirstPoint()) < 0.01)
                    {
                        B.Add(A[i]);
                    }
                    else
                    {
                        C.Add(A[i]);
                    }
                }
            }
        }
        /// <summary>
        /// Replaces to's contents with Clone copies of each entity of from, in the same order.
        /// </summary>
        public static void CloneEntities(ref EntList to, ref EntList from)
        {
            to.Clear();
            Int32 cnt = from.GetCount();
            for (Int32 i = 0; i < cnt; ++i)
            {
                Entity pE = from[i].Clone();
                to.Add(pE);
            }
        }
        /// <summary>
        /// Moves the entity references from from to to, in order, and empties from without copying
        /// any entity. Passing the same list as both arguments leaves it empty, because to is
        /// cleared first.
        /// </summary>
        public static void TransferEntities(ref EntList to, ref EntList from)
        {
            to.Clear();
            Int32 cnt = from.GetCount();
            for (Int32 i = 0; i < cnt; ++i)
            {
                to.Add(from[i]);
            }
            from.Clear();
        }
        /// <summary>
        /// Equal means same kind, same point count, and each point within Epsilon of the point at
        /// the same index. The comparison depends on order, so a reversed copy does not match.
        /// </summary>
        public static bool EntitiesAreEqual(ref Entity pE0, ref Entity pE1,
                                     double Epsilon)
        {
            if (pE0.GetKind() != pE1.GetKind())
            {
                return false;
            }
            if (pE0.GetPointCount() != pE1.GetPointCount())
            {
                return false;
            }

            Int32 pcnt = pE0.GetPointCount();
            for (Int32 i = 0; i < pcnt; ++i)
            {
                double d = Math2D.Dist(pE0.GetPoint(i), pE1.GetPoint(i));
                if (d > Epsilon)
                {
                    return false;
                }
            }
            return true;
        }
        /// <summary>
        /// Scans linearly with EntitiesAreEqual and returns true on the first match.
        /// </summary>
        public static bool EntityInArray(ref Entity pE, ref EntList Objs, double Epsilon)
        {
            Int32 cnt = Objs.GetCount();
            for (Int32 i = 0; i < cnt; ++i)
            {
                Entity other = Objs.Get(i);

                //
                // compare entities
                // 
                if (EntitiesAreEqual(ref pE, ref other, Epsilon))
                {
                    return true;
                }

            }
            return false;
        }
        /// <summary>
        /// Looks beyond startHere for the entity whose nearer end is closest to Objs[startHere]'s
        /// last point, returning its index and, through returnMinDist, that distance. A candidate
        /// whose end is nearer than its start is reversed in place as soon as it is taken, so an
        /// entity can stay reversed even if a later one wins. With no later entities, startHere and
        /// 1.0e+36 come back.
        /// </summary>
        public static Int32 FindClosestEntity(Int32 startHere, ref EntList Objs, out double returnMinDist, double Epsilon)
        {
            returnMinDist = 1.0e+36;
            Int32 r = startHere;
            double d0 = 1.0e+36;
            int cnt = Objs.GetCount();
            Entity xxx1 = Objs.Get(startHere);
            Point2D lastPoint = xxx1.GetPoint(xxx1.GetPointCount() - 1);
            for (int i = startHere + 1; i < cnt; ++i)
            {
                // Checked at the top of the loop, so the first entity to come within Epsilon is
                // kept and no further entity is examined.
                if (d0 <= Epsilon)
                {
                    break;
                }
                Entity entityDown = Objs[i];
                double dist_s = Math2D.Dist(lastPoint, entityDown.GetPoint(0));
                double dist_e = Math2D.Dist(lastPoint, entityDown.GetPoint(entityDown.GetPointCount() - 1));
                // Example: lastPoint (1,0) and a candidate running (2,0)→(1,0) give dist_s 1 and
                // dist_e 0. The candidate is taken and reversed to (1,0)→(2,0), and the distance
                // becomes 0.
                if (dist_s < d0 || dist_e < d0)
                {
                    r = i;
                    d0 = dist_s;
                    if (dist_e < d0)
                    {
                        entityDown.ReversePoints();
                        d0 = dist_e;
                    }
                }
            }
            returnMinDist = d0;
            return r;
        }
        /// <summary>
        /// Orders Objs from startHere on into one end-to-end chain, in place, and returns the index
        /// of the chain's last entity. The start point is the first endpoint whose
        /// GetElementAttemptCount is 1, or the first endpoint added when none is. The entity
        /// touching that point is swapped to startHere and reversed if needed so it begins there.
        /// Each following slot is then filled with the closest later entity while it lies within
        /// Epsilon, and the first gap ends the chain.
        /// </summary>
        public static int ChainLinkEntities(Int32 startHere, ref EntList Objs, double Epsilon)
        {
            Int32 ret = startHere;
            Int32 j = Objs.GetCount();
            TrackingPointSet pointSet = new TrackingPointSet();
            int ss = j;
            for (int i = startHere; i < ss; ++i)
            {
                Entity xxx = Objs.Get(i);
                pointSet.Add(xxx.GetFirstPoint());
                pointSet.Add(xxx.GetLastPoint());
            }

            Int32 pointSetCount = pointSet.GetCount();
            if (pointSetCount > 0)
            {
                Point2D start = pointSet.Get(0);
                for (Int32 i = 0; i < pointSetCount; ++i)
                {
                    if (pointSet.GetElementAttemptCount(i) == 1)
                    {
                        start = pointSet.Get(i);
                        break;
                    }
                }
                //
                // we are going to find the closest pair and create the entities in 
                // the range with the closet first
                //
                Int32 indexOfF = 0;
                // The last entity in the range with an end within Epsilon of start is the one
                // moved to the front.
                for (int i = startHere; i < ss; ++i)
                {
                    double d0 = Math2D.Dist(start, Objs[i].GetFirstPoint());
                    double d1 = Math2D.Dist(start, Objs[i].GetLastPoint());
                    if (d0 < Epsilon || d1 < Epsilon)
                    {
                        indexOfF = i;
                    }
                }
                Entity qq = Objs[startHere];
                Entity rr = Objs[indexOfF];
                Objs[startHere] = rr;
                Objs[indexOfF] = qq;
                // Reversal makes the chain's first entity begin at start rather than end there.
                if (Math2D.Dist(start, Objs[startHere].GetFirstPoint()) > Epsilon)
                {
                    Objs[startHere].ReversePoints();
                }
            }

            for (int i = startHere; i < j - 1; ++i)
            {
                double dist = Constant.PARALLEL_EPS;
                Int32 thisClose = FindClosestEntity(startHere: i, Objs: ref Objs, returnMinDist: out dist, Epsilon);
                // Within Epsilon, the found entity is swapped into slot i + 1 and becomes the
                // chain's new last entity; otherwise the chain ends at ret.
                if (dist < Epsilon)
                {
                    Entity t1 = Objs[i + 1];
                    Entity t2 = Objs[thisClose];
                    Objs[i + 1] = t2;
                    Objs[thisClose] = t1;
                    ret = i + 1;
                }
                else
                {
                    return ret;
                }
            }
            return ret;
        }
        //
        // how many chains are there?
        //
        public static Int32 SortEntities(ref EntList input, ref EntList outputArray, ref List<int> chainCounts,
                                         double Epsilon)
        {
            // Splits input into chains, in order, by repeated ChainLinkEntities. Every entity is
            // appended to outputArray and each chain's length to chainCounts; the result is
            // chainCounts.Count. t0 is a separate list, so input's order stays as it was. Example:
            // five entities forming chains of three and two: the first call ends at index 2 (count
            // 3), the next at index 4 (count 2).
            Int32 cnt = input.GetCount();

            EntList t0 = new EntList();
            for (int i = 0; i < cnt; ++i)
            {
                t0.Add(input[i]);
            }
            Int32 j = t0.GetCount();
            // 
            // out chain counts will have as many element as there are
            // disjointed chains found
            //
            Int32 stepper = 0;
            if (j > 0)
            {
                Int32 end = ChainLinkEntities(startHere: 0, Objs: ref t0, Epsilon);
                Int32 count = end + 1;
                chainCounts.Add(count);
                stepper = end;
                while (end + 1 < cnt)
                {
                    end = ChainLinkEntities(startHere: end + 1, Objs: ref t0, Epsilon);
                    // Each later chain's length is its end index minus the previous chain's end
                    // index.
                    count = end - stepper;
                    chainCounts.Add(count);
                    stepper = end;
                }
            }
            for (int i = 0; i < t0.GetCount(); ++i)
            {
                outputArray.Add(t0[i]);
            }
            return chainCounts.Count;
        }
        /// <summary>
        /// Replaces A's contents with the chain-ordered sequence from SortEntities and returns
        /// true, or returns false when A is empty. Chain boundaries are not reported.
        /// </summary>
        public static bool FindStartPointAndSortEntities(ref EntList A, double Epsilon)
        {
            bool ret = false;
            EntList temp = new EntList();
            List<int> chainCounts = new List<int>();
            SortEntities(ref A, ref temp, ref chainCounts, Epsilon);
            if (chainCounts.Count >= 1)
            {
                A.Clear();
                int cnt = temp.GetCount();
                for (int i = 0; i < cnt; ++i)
                {
                    A.Add(temp[i]);
                }
                ret = true;
            }
            else
            {
                ret = false;
            }

            return ret;
        }
        /// <summary>
        /// Same as the overload above, except that the chain lengths are appended to the caller's
        /// chainCounts, which is not cleared first.
        /// </summary>
        public static bool FindStartPointAndSortEntities(ref EntList A, ref List<int> chainCounts, double Epsilon)
        {
            bool ret = false;
            EntList temp = new EntList();
            SortEntities(ref A, ref temp, ref chainCounts, Epsilon);
            if (chainCounts.Count >= 1)
            {
                A.Clear();
                int cnt = temp.GetCount();
                for (int i = 0; i < cnt; ++i)
                {
                    A.Add(temp[i]);
                }
                ret = true;
            }
            else
            {
                ret = false;
            }

            return ret;
        }
        //
        // assume is ARC then LINE then ARC
        //
        public static void CheckAndCleanIntersectingEntities(ref EntList original)
        {
            // Tidies an offset outline. A is chain-sorted with tolerance 0.001 and only the first
            // chain is kept. Each entity in turn is trimmed against the first other entity it
            // crosses, and if any trim happened the entities are regrouped into connected runs,
            // keeping the longest run. original ends up holding only that chain; entities of any
            // other chain are dropped.
            Int32 j = 0;
            List<int> chainCounts = new List<int>();
            //
            // retOrdered are NOW ordered from 'start point' and sequenced
            //
            if (FindStartPointAndSortEntities(ref original, ref chainCounts, 0.001) &&
                chainCounts.Count >= 1)
            {
                EntList oneChain = new EntList();
                int cc = chainCounts[0];
                for (j = 0; j < cc; ++j)
                {
                    oneChain.Add(original[j]);
                }

                Int32 cns = oneChain.GetCount();
                bool cleaned = false;
                for (j = 0; j < cns; ++j)
                {
                    // Each index gets one trim attempt in this pass; a fix at index j can also
                    // change a later entity, which is then checked with its new ends.
                    if (CheckAndCleanOneEntityAgainstList(ref oneChain, j))
                    {
                        cleaned = true;
                    }
                }

                if (cleaned)
                {
                    //
                    // organize in 'string' order
                    //
                    EntList intermed = new EntList();
                    EntList results0 = new EntList();
                    EntList results1 = new EntList();
                    TransferEntities(ref intermed, ref oneChain);
                    // The first run goes straight into oneChain, and the leftovers in results1 are
                    // run again until none remain.
                    ClosedPathStringSort(ref intermed, ref results0, ref results1);
                    TransferEntities(ref oneChain, ref results0);
                    TransferEntities(ref intermed, ref results1);
                    // Each pass moves at least the first remaining entity into results0, so
                    // intermed shrinks and the loop ends. A later run replaces oneChain only when
                    // it is strictly longer.
                    while (intermed.GetCount() > 0)
                    {
                        results0.Clear();
                        ClosedPathStringSort(ref intermed, ref results0, ref results1);
                        if (results0.GetCount() > oneChain.GetCount())
                        {
                            TransferEntities(ref oneChain, ref results0);
                        }
                        TransferEntities(ref intermed, ref results1);
                    }
                }
                //
                // return largest chain 
                TransferEntities(ref original, ref oneChain);
            }
        }
        //
        // in: start angle + span angle + radius from ARC
        //     offset distance
        //
        // ret: pNew1 and pNew2 are the altered entities
        // pNew3 is potentially added by the mitre approach
        //
        public static bool ComputeOffsetIntersectLineArc(ref DBase DB,
                                                         Entity pE1,
                                                         Entity pE2,
                                                         double angle,
                                                         double dist,
                                                         bool mitre,
                                                         out Entity pNew1,
                                                         out Entity pNew2,
                                                         out Entity pNew3)
        {
            // Offsets a line followed by an arc by dist on the side given by angle, then rejoins
            // them; the line's end must meet the arc's start within 0.0001. pNew1 and pNew2 are
            // clones edited in place. pNew3 is a bridging line, added only in mitre mode when a
            // gap remains. Wrong kinds give null outputs. Ends that do not meet, a missing arc
            // center, or a missed circle give false with unedited clones.
            bool B = false;
            pNew1 = null;
            pNew2 = null;
            pNew3 = null;
            if (pE1.GetKind() != Constant.kM_LINE)
            {
                return false;
            }
            if (pE2.GetKind() != Constant.kM_ARC)
            {
                return false;
            }
            pNew1 = pE1.Clone();
            pNew2 = pE2.Clone();
            //
            // assume the ARC is still CCW with no cast...
            //
            if (Math2D.Dist(pNew1.GetPoint(1), pNew2.GetPoint(0)) < 0.0001)
            {
                Point2D p0L, p1L, p1A, p2A;
                p0L = pNew1.GetPoint(0);
                p1L = pNew1.GetPoint(1);
                p1A = pNew2.GetPoint(1);
                p2A = pNew2.GetPoint(2);
                //
                // get c-pt from original arc
                //
                Point2D acp = new Point2D();
                // The arc center is computed from the line's end, taken as the arc's start,
                // together with the arc's middle and end.
                if (Math2D.ArcCenter(out acp, p1L, p1A, p2A))
                {
                    // The arc is sampled with 0.05. Each sample except the last is moved dist away
                    // at angle from the direction toward the next sample, so with angle ±π/2 each
                    // offset point sits square to a short chord.
                    Point2DArray ArcPolyPoints = pNew2.GeneratePoints(ref DB, 0.05);
                    int sideCount = ArcPolyPoints.Count;
                    Point2DArray ptsArray = new Point2DArray();
                    Point2D p = new Point2D();
                    Point2D q = new Point2D();
                    Point2D r = new Point2D();
                    for (int i = 0; i < sideCount - 1; ++i)
                    {
                        p = ArcPolyPoints[i];
                        q = ArcPolyPoints[i + 1];
                        r = Math2D.PolarPointFromBacksight(p, q, dist, angle);
                        ptsArray.Add(r);
                    }
                    Point2D alastpt = ArcPolyPoints[sideCount-1];
                    int alpt_backoneindex = sideCount - 2;
                    Point2D alpt_backIpt = ArcPolyPoints[alpt_backoneindex];
                    // The last sample has no successor, so it is offset from the nearest earlier
                    // sample at least SHORT_POINT_STEP_DIST away, with the angle negated because
                    // that direction points backward. This avoids taking a direction from a
                    // near-zero final chord.
                    while (alpt_backoneindex > 0 && Math2D.Dist(alastpt, alpt_backIpt) < Constant.SHORT_POINT_STEP_DIST)
                    {
                        alpt_backoneindex -= 1;
                        if (alpt_backoneindex < 0)
                        {
                            alpt_backoneindex = 0;
                        }
                        alpt_backIpt = ArcPolyPoints[alpt_backoneindex];
                    }

                    r = Math2D.PolarPointFromBacksight(alastpt, alpt_backIpt, dist, -angle);
                    ptsArray.Add(r);
                    // The line is offset the same way: newP0 from its start facing its end, and
                    // newP3 from its end facing back with −angle, both on the same side.
                    Point2D newP0 = Math2D.PolarPointFromBacksight(p0L, p1L, dist, angle);
                    Point2D newP3 = Math2D.PolarPointFromBacksight(p1L, p0L, dist, -angle);

                    //
                    // re-compute arc according to original center
                    //
                    int cnt = ptsArray.Count;
                    Point2D newArcStart = ptsArray[0];
                    // The new arc passes through the first, a middle and the last offset point.
                    // cnt / 2 + 1 is a valid index only with at least three offset points.
                    // Example: 9 points give middle index 5.
                    int mid = cnt / 2 + 1;
                    Point2D newArcMiddle = ptsArray[mid];
                    Point2D newArcEnd = ptsArray[cnt - 1];
                    // compute possible endpoints
                    Point2D op1 = new Point2D();
                    Point2D op2 = new Point2D();
                    Point2D op3 = new Point2D();
                    Point2D ip1;
                    // A result of zero means the offset segment does not reach the offset arc, and
                    // the join then depends on mitre.
                    if (Math2D.LineSegmentIntersectArc(acp, newArcStart, newArcMiddle, newArcEnd,
                       newP0, newP3, out op1, out op2) == 0)
                    {
                        //
                        // entities DO NOT intersect
                        //
                        if (mitre)
                        {
                            // Mitre mode keeps both offsets whole. If their ends are more than
                            // PARALLEL_EPS apart, it adds a straight bridge from the line's new
                            // end to the arc's new start, copying pNew1's base properties.
                            pNew1.SetPoint(0, newP0);
                            pNew1.SetPoint(1, newP3);
                            if (Math2D.Dist(newP3, newArcStart) > Constant.PARALLEL_EPS)
                            {
                                // create bridge segment
                                pNew3 = new Line2D();
                                pNew3.AssignBaseProperties(pNew1);
                                pNew3.SetPoint(0, newP3);
                                pNew3.SetPoint(1, newArcStart);
                            }
                            pNew2.SetPoint(0, newArcStart);
                            pNew2.SetPoint(1, newArcMiddle);
                            pNew2.SetPoint(2, newArcEnd);
                            B = true;
                        }
                        else
                        {
                            // Otherwise the infinite offset line meets the offset circle, and both
                            // pieces are cut at the intersection nearer newP3; if the line misses
                            // the circle, false is returned.
                            if (Math2D.LineCircleIntersect(out op1, out op2,
                                newP0, newP3,
                                acp, newArcStart))
                            {
                                ip1 = Math2D.EuclidianCloser(newP3, op1, op2);
                                //
                                // if translation is too far...
                                //
                                pNew1.SetPoint(0, newP0);
                                pNew1.SetPoint(1, ip1);
                                pNew2.SetPoint(0, newArcStart);
                                pNew2.SetPoint(1, newArcMiddle);
                                pNew2.SetPoint(2, newArcEnd);
                                ((Arc2D)pNew2).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(0, ip1);
                                B = true;
                            }
                        }
                    }
                    else
                    {
                        // When the offsets do intersect, the crossing nearer the line's offset end
                        // becomes the shared point.
                        ip1 = Math2D.EuclidianCloser(newP3, op1, op2);
                        // rejoin
                        pNew1.SetPoint(0, newP0);
                        pNew1.SetPoint(1, ip1);
                        pNew2.SetPoint(0, newArcStart);
                        pNew2.SetPoint(1, newArcMiddle);
                        pNew2.SetPoint(2, newArcEnd);
                        pNew2.SetPoint(0, ip1);
                        B = true;
                    }
                }
            }
            return B;
        }
        //
        // like above only the 'virtual line' is determined from the
        // selection point of the original line to the new picked point
        // with some 'distance'
        //
        public static bool ComputeOffsetIntersectLineArc(ref DBase DB,
                                                         Entity pE1,
                                                         Entity pE2,
                                                         Point2D pick2,
                                                         bool fixOffsetDistance,
                                                         double offsetDistance,
                                                         bool mitre,
                                                         out Entity pNew1,
                                                         out Entity pNew2,
                                                         out Entity pNew3)
        {
            // Derives side and distance from a second pick. The pick is dropped square onto the
            // line, and the angle at that foot between the line's end and the pick gives the
            // turning angle. The foot-to-pick length is the distance unless fixOffsetDistance
            // substitutes offsetDistance.
            Point2D startPointOfLine = pE1.GetFirstPoint();
            Point2D endPointOfLine = pE1.GetLastPoint();
            Point2D driftPoint = new Point2D();
            Math2D.DropPerpToLine(out driftPoint, startPointOfLine, endPointOfLine, pick2);
            double drift_angle = Math2D.BacksightAngle(driftPoint, endPointOfLine, pick2);
            double drift_dist = Math2D.Dist(pick2, driftPoint);
            if (fixOffsetDistance)
            {
                drift_dist = offsetDistance;
            }
            return ComputeOffsetIntersectLineArc(ref DB, pE1, pE2, drift_angle, drift_dist, mitre, out pNew1, out pNew2, out pNew3);
        }
        //
        // in: SHOULD be ARC-ARC, although interior polylines are constructed
        // so as to be LINE-ARC-LINE
        //
        // ret: pNew1 and pNew2 are the altered original entities
        //		 pNew3 is optionally used to join them when 'mitre' is true
        //		 else pNew2 is directly joined 
        //
        public static bool ComputeOffsetIntersectArcArc(ref DBase DB,
                                                        Entity pE1,
                                                        Entity pE2,
                                                        double angle,
                                                        double dist,
                                                        bool mitre,
                                                        out Entity pNew1,
                                                        out Entity pNew2,
                                                        out Entity pNew3)
        {
            // Offsets two consecutive arcs by dist on the side given by angle and rejoins them.
            // The clones are first reversed as needed so pNew1's end meets pNew2's start. Both
            // arcs are sampled with 0.1, offset chord by chord, and rebuilt through three offset
            // points each. Arcs that cross are cut at the crossing; otherwise mitre mode bridges
            // with a line and plain mode meets the two full circles. Returns false if the ends
            // cannot be made to meet, a new center is missing, or the circles do not meet.
            bool B = false;
            pNew1 = null;
            pNew2 = null;
            pNew3 = null;
            if (pE1.GetKind() != Constant.kM_ARC)
            {
                return false;
            }
            if (pE2.GetKind() != Constant.kM_ARC)
            {
                return false;
            }
            pNew1 = pE1.Clone();
            pNew2 = pE2.Clone();
            //
            // assume the ARC is still CCW and is first argument is CORRECT
            // need to make sure that 1 is reversed if 2's start point is 
            // at 1's end point
            //
            if (Math2D.Dist(pNew1.GetPoint(2), pNew2.GetPoint(0)) > 0.0001)
            {
                // The three conditional reversals (pNew1, then pNew2, then pNew1 again) try all
                // four end pairings: as given, pNew1 reversed, both reversed, and pNew2 reversed.
                pNew1.ReversePoints();
            }
            if (Math2D.Dist(pNew1.GetPoint(2), pNew2.GetPoint(0)) > 0.0001)
            {
                pNew2.ReversePoints();
            }
            if (Math2D.Dist(pNew1.GetPoint(2), pNew2.GetPoint(0)) > 0.0001)
            {
                pNew1.ReversePoints();
            }
            // Continues only when one of those pairings joins the arcs within 0.0001.
            if (Math2D.Dist(pNew1.GetPoint(2), pNew2.GetPoint(0)) < 0.0001)
            {
                //
                // break entities down into line segment approximated points
                //            
                Point2DArray arc1PolyPoints = pNew1.GeneratePoints(ref DB, 0.1);
                Int32 sideCount1 = arc1PolyPoints.Count;
                Point2DArray arc2PolyPoints = pNew2.GeneratePoints(ref DB, 0.1);
                Int32 sidecount2 = arc2PolyPoints.Count;
                Point2DArray tempArc1Points = new Point2DArray();
                Point2DArray tempArc2Points = new Point2DArray();
                Point2D p = new Point2D();
                Point2D q = new Point2D();
                Point2D r = new Point2D();
                for (int i = 0; i < sideCount1 - 1; ++i)
                {
                    p = arc1PolyPoints[i];
                    q = arc1PolyPoints[i+1];
                    double hop = Math2D.Dist(p, q);
                    // Chords shorter than SHORT_POINT_STEP_DIST are skipped, so duplicate or
                    // near-duplicate samples produce no offset point.
                    if (hop > Constant.SHORT_POINT_STEP_DIST)
                    {
                        r = Math2D.PolarPointFromBacksight(p, q, dist, angle);
                        tempArc1Points.Add(r);
                    }
                }
                
                Point2D arc1lastpt = arc1PolyPoints[sideCount1 - 1];
                int arc1_backoneindex = sideCount1 - 2;
                Point2D arc1_backIpt = arc1PolyPoints[arc1_backoneindex];
                while (arc1_backoneindex > 0 && Math2D.Dist(arc1lastpt, arc1_backIpt) < Constant.SHORT_POINT_STEP_DIST)
                {
                    arc1_backoneindex -= 1;
                    if (arc1_backoneindex < 0)
                    {
                        arc1_backoneindex = 0;
                    }
                    arc1_backIpt = arc1PolyPoints[arc1_backoneindex];
                }
                r = Math2D.PolarPointFromBacksight(arc1lastpt, arc1_backIpt, dist, -angle);
                tempArc1Points.Add(r);

                for (int i = 0; i < sidecount2 - 1; ++i)
                {
                    p = arc2PolyPoints[i];
                    q = arc2PolyPoints[i+1];
                    double hop = Math2D.Dist(p, q);
                    if (hop > Constant.SHORT_POINT_STEP_DIST)
                    {
                        r = Math2D.PolarPointFromBacksight(p, q, dist, angle);
                        tempArc2Points.Add(r);
                    }
                }
                Point2D arc2lastpt = arc2PolyPoints[sidecount2 - 1];
                int arc2_backoneindex = sidecount2 - 2;
                Point2D arc2_backIpt = arc2PolyPoints[arc2_backoneindex];
                while (arc2_backoneindex > 0 && Math2D.Dist(arc2lastpt, arc2_backIpt) < Constant.SHORT_POINT_STEP_DIST)
                {
                    arc2_backoneindex -= 1;
                    if (arc2_backoneindex < 0)
                    {
                        arc2_backoneindex = 0;
                    }
                    arc2_backIpt = arc2PolyPoints[arc2_backoneindex];
                }
                r = Math2D.PolarPointFromBacksight(arc2lastpt, arc2_backIpt, dist, -angle);
                tempArc2Points.Add(r);
                //
                // re-compute arc1 according to original given center
                //
                Int32 cnt1 = tempArc1Points.Count;
                Int32 cnt2 = tempArc2Points.Count;
                
                Point2D newArc1Start = tempArc1Points[0];
                // Middle index cnt / 2 + 1 requires at least three offset points per arc. Example:
                // 7 points give index 4.
                int mid1 = cnt1 / 2 + 1;
                Point2D newArc1Middle = tempArc1Points[mid1];
                Point2D newArc1End = tempArc1Points[cnt1 - 1];
                
                Point2D newArc2Start = tempArc2Points[0];
                int mid2 = cnt2 / 2 + 1;
                Point2D newArc2Middle = tempArc2Points[mid2];
                Point2D newArc2End = tempArc2Points[ cnt2 - 1];
                //
                // compute possible endpoints
                //
                Point2D op1 = new Point2D();
                Point2D op2 = new Point2D();
                Point2D arc1center = new Point2D();
                Point2D arc2center = new Point2D();
                Point2D IP;
                if (Math2D.ArcCenter(out arc1center, newArc1Start, newArc1Middle, newArc1End) &&
                    Math2D.ArcCenter(out arc2center, newArc2Start, newArc2Middle, newArc2End))
                {
                    // This form of ArcIntersectArc receives both new centers; on success, the
                    // crossing nearest arc 1's pre-offset end is chosen.
                    if (Math2D.ArcIntersectArc(out op1, out op2,
                                              arc1center, newArc1Start, newArc1Middle, newArc1End,
                                              arc2center, newArc2Start, newArc2Middle, newArc2End))
                    {
                        //
                        // take the closest point form the original arc 1
                        //
                        IP = Math2D.EuclidianCloser(pNew1.GetPoint(2), op1, op2);
                        //
                        // if translation is too far...
                        //
                        pNew1.SetPoint(0, newArc1Start);
                        // pNew1 still held arc 1's original points when IP was chosen. Only now
                        // are they replaced by the offset arc, whose end is then moved to IP with
                        // its radius kept.
                        pNew1.SetPoint(1, newArc1Middle);
                        pNew1.SetPoint(2, newArc1End);
                        ((Arc2D)pNew1).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(2, IP);

                        pNew2.SetPoint(0, newArc2Start);
                        pNew2.SetPoint(1, newArc2Middle);
                        pNew2.SetPoint(2, newArc2End);
                        ((Arc2D)pNew2).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(0, IP);
                        B = true;
                    }
                    else
                    {
                        bool mitreAdjust = mitre;
                        if (mitreAdjust)
                        {
                            Point2D a1 = new Point2D();
                            Point2D a2 = new Point2D();
                            // If the eight-point form of ArcIntersectArc, without centers, finds a
                            // crossing, the bridge is dropped and the circle join below is used
                            // instead.
                            if (Math2D.ArcIntersectArc(out a1, out a2,
                                newArc1Start, newArc1Middle, newArc1End,
                                newArc2Start, newArc2Middle, newArc2End))
                            {
                                mitreAdjust = false;
                            }
                        }

                        if (mitreAdjust)
                        {                            
                            pNew1.SetPoint(0, newArc1Start);
                            pNew1.SetPoint(1, newArc1Middle);
                            pNew1.SetPoint(2, newArc1End);
                            // The bridge line copies pNew1's base properties and runs from arc 1's
                            // new end to arc 2's new start; it is created only when they are more
                            // than PARALLEL_EPS apart.
                            if (Math2D.Dist(newArc1End, newArc2Start) > Constant.PARALLEL_EPS)
                            {
                                // create bridge segment
                                pNew3 = new Line2D();
                                pNew3.AssignBaseProperties(pNew1);
                                pNew3.SetPoint(0, newArc1End);
                                pNew3.SetPoint(1, newArc2Start);
                            }
                            pNew2.SetPoint(0, newArc2Start);
                            pNew2.SetPoint(1, newArc2Middle);
                            pNew2.SetPoint(2, newArc2End);
                            B = true;
                        }
                        else
                        {
                            // Plain join: the full offset circles are intersected, and both arcs
                            // are cut at the point nearer arc 1's new end, each keeping its
                            // radius.
                            if (Math2D.CircleCircleIntersect(out op1, out op2,
                                                                arc1center, newArc1Start,
                                                                arc2center, newArc2Start))
                            {
                                //
                                // if translation is too far...
                                //
                                IP = Math2D.EuclidianCloser(newArc1End, op1, op2);

                                pNew1.SetPoint(0, newArc1Start);
                                pNew1.SetPoint(1, newArc1Middle);
                                pNew1.SetPoint(2, newArc1End);
                                ((Arc2D)pNew1).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(2, IP);

                                pNew2.SetPoint(0, newArc2Start);
                                pNew2.SetPoint(1, newArc2Middle);
                                pNew2.SetPoint(2, newArc2End);
                                ((Arc2D)pNew2).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(0, IP);
                                B = true;
                            }
                            else
                            {
                                // probably an identical entity
                                B = false;
                            }
                        }
                    }
                }
            }
            return B;
        }
        /// <summary>
        /// Pick form of the arc–arc offset. The pick is dropped onto the chord through arc 1's
        /// first and last points to get the side angle and the distance, and then the angle form is
        /// called.
        /// </summary>
        public static bool ComputeOffsetIntersectArcArc(ref DBase DB,
                                                        Entity pE1,
                                                        Entity pE2,
                                                        Point2D pick2,
                                                        bool fixOffsetDistance,
                                                        double offsetDistance,
                                                        bool mitre,
                                                        out Entity pNew1,
                                                        out Entity pNew2,
                                                        out Entity pNew3)
        {
            Point2D startPointOfLine = pE1.GetFirstPoint();
            Point2D endPointOfLine = pE1.GetLastPoint();
            Point2D driftPoint = new Point2D();
            Math2D.DropPointToLine(out driftPoint, startPointOfLine, endPointOfLine, pick2);
            double drift_angle = Math2D.BacksightAngle(driftPoint, endPointOfLine, pick2);
            double drift_dist = Math2D.Dist(pick2, driftPoint);
            if (fixOffsetDistance)
            {
                drift_dist = offsetDistance;
            }
            return ComputeOffsetIntersectArcArc(ref DB,
                                    pE1,
                                    pE2,
                                    drift_angle,
                                    drift_dist,
                                    mitre,
                                    out pNew1,
                                    out pNew2,
                                    out pNew3);
        }

        //
        // must be ARC-LINE
        //
        public static bool ComputeOffsetIntersectArcLine(ref DBase DB,
                                                         Entity pE1,
                                                         Entity pE2,
                                                         Point2D pick2,
                                                         bool fixOffsetDistance,
                                                         double offsetDistance,
                                                         bool mitre,
                                                         out Entity pNew1,
                                                         out Entity pNew2,
                                                         out Entity pNew3)
        {
            // Public pick form for an arc followed by a line. Side and distance come from dropping
            // pick2 onto the line, and the angle form below does the work.
            pNew1 = null;
            pNew2 = null;
            pNew3 = null;
            if (pE1.GetKind() != Constant.kM_ARC)
            {
                return false;
            }
            if (pE2.GetKind() != Constant.kM_LINE)
            {
                return false;
            }
            Point2D startPointOfLine = pE2.GetFirstPoint();
            Point2D endPointOfLine = pE2.GetLastPoint();
            Point2D driftPoint = new Point2D();
            Math2D.DropPointToLine(out driftPoint, startPointOfLine, endPointOfLine, pick2);
            double drift_angle = Math2D.BacksightAngle(driftPoint, endPointOfLine, pick2);
            double drift_dist = Math2D.Dist(pick2, driftPoint);
            if (fixOffsetDistance)
            {
                drift_dist = offsetDistance;
            }
            return ComputeOffsetIntersectArcLine(ref DB,
                                    pE1,
                                    pE2,
                                    drift_angle,
                                    drift_dist,
                                    mitre,
                                    out pNew1,
                                    out pNew2,
                                    out pNew3);
        }
        /// <summary>
        /// Offsets an arc followed by a line by dist on the angle's side; the arc's end must meet
        /// the line's start within 0.0001. The arc is sampled with 0.05, offset chord by chord and
        /// rebuilt through three offset points, while the line is offset from its two ends. If the
        /// offset segment meets the offset arc, both are cut at the intersection nearest the line's
        /// far end newP3. Otherwise mitre mode keeps both and adds a bridge, and plain mode meets
        /// the infinite line with the offset circle.
        /// </summary>
        private static bool ComputeOffsetIntersectArcLine(ref DBase DB,
                                                          Entity pE1,
                                                          Entity pE2,
                                                          double angle,
                                                          double dist,
                                                          bool mitre,
                                                          out Entity pNew1,
                                                          out Entity pNew2,
                                                          out Entity pNew3)
        {
            pNew1 = null;
            pNew2 = null;
            pNew3 = null;
            //
            // assume the ARC is still CCW and is first argument is CORRECT
            //

            bool B = false;
            if (pE1.GetKind() != Constant.kM_ARC)
            {
                return false;
            }
            if (pE2.GetKind() != Constant.kM_LINE)
            {
                return false;
            }
            pNew1 = pE1.Clone();
            pNew2 = pE2.Clone();
            if (Math2D.Dist(pNew1.GetPoint(2), pNew2.GetPoint(0)) < 0.0001)
            {
                Point2D p0A;
                Point2D p1A;
                Point2D p2A;
                Point2D p1L;
                p0A = pNew1.GetPoint(0);
                p1A = pNew1.GetPoint(1);
                p2A = pNew1.GetPoint(2);
                p1L = pNew2.GetPoint(1);
                //
                // get c-pt from original arc
                //
                Point2D acp = new Point2D();
                if (Math2D.ArcCenter(out acp, p0A, p1A, p2A))
                {
                    Point2DArray ArcPolyPoints = pNew1.GeneratePoints(ref DB, 0.05);
                    int sideCount = ArcPolyPoints.Count;
                    Point2DArray ptsArray = new Point2DArray();
                    Point2D p = new Point2D();
                    Point2D q = new Point2D();
                    Point2D r = new Point2D();
                    for (int i = 0; i < sideCount - 1; ++i)
                    {
                        p = ArcPolyPoints[i];
                        q = ArcPolyPoints[i+1];
                        r = Math2D.PolarPointFromBacksight(p, q, dist, angle);
                        ptsArray.Add(r);
                    }
                    Point2D alastpt = ArcPolyPoints[sideCount - 1];
                    int alpt_backoneindex = sideCount - 2;
                    Point2D alpt_backIpt = ArcPolyPoints[alpt_backoneindex];
                    while (alpt_backoneindex > 0 && Math2D.Dist(alastpt, alpt_backIpt) < Constant.SHORT_POINT_STEP_DIST)
                    {
                        alpt_backoneindex -= 1;
                        if (alpt_backoneindex < 0)
                        {
                            alpt_backoneindex = 0;
                        }
                        alpt_backIpt = ArcPolyPoints[alpt_backoneindex];
                    }

                    r = Math2D.PolarPointFromBacksight(alastpt, alpt_backIpt, dist, -angle);
                    ptsArray.Add(r);
                    // newP0 is offset from the shared corner (arc end, line start) and newP3 from
                    // the line's far end, both on the same side.
                    Point2D newP0 = Math2D.PolarPointFromBacksight(p2A, p1L, dist, angle);
                    Point2D newP3 = Math2D.PolarPointFromBacksight(p1L, p2A, dist, -angle);
                    //
                    // re-compute arc according to original center
                    //
                    int cnt = ptsArray.Count;
                    Point2D newArcStart = ptsArray[0];
                    int mid = cnt / 2 + 1;
                    Point2D newArcMiddle = ptsArray[mid];
                    Point2D newArcEnd = ptsArray[cnt - 1];
                    // compute possible endpoints - to be used if needed
                    Point2D op1 = new Point2D();
                    Point2D op2 = new Point2D();
                    Point2D op3 = new Point2D();
                    Point2D ip1;
                    double r1 = 0.0;
                    double r2 = 0.0;
                    double r3 = 0.0;
                    if (Math2D.LineSegmentIntersectArc(acp, newArcStart, newArcMiddle, newArcEnd,
                       newP0, newP3, out op1, out op2) == 0)
                    {
                        //
                        // entities DO NOT intersect
                        //
                        if (mitre)
                        {
                            pNew1.SetPoint(0, newArcStart);
                            pNew1.SetPoint(1, newArcMiddle);
                            pNew1.SetPoint(2, newArcEnd);

                            pNew2.SetPoint(0, newP0);
                            pNew2.SetPoint(1, newP3);

                            // The bridge runs from the arc's new end to the line's new start and
                            // copies pNew1's base properties.
                            pNew3 = new Line2D();
                            pNew3.AssignBaseProperties(pNew1);
                            pNew3.SetPoint(0, newArcEnd);
                            pNew3.SetPoint(1, newP0);

                            B = true;
                        }
                        else
                        {
                            //
                            // find closest point to original from re-computed line
                            //  
                            if (Math2D.LineCircleIntersect(out op1, out op2,
                                newP0, newP3,
                                acp, newArcStart) &&
                                ((Arc2D)pNew1).GetArcData(out op3, out r1, out r2, out r3))
                            {
                                // Besides the line meeting the circle, GetArcData must succeed;
                                // its outputs are not used afterwards.
                                ip1 = Math2D.EuclidianCloser(newP3, op1, op2);
                                //
                                // if translation is too far...
                                //
                                pNew1.SetPoint(0, newArcStart);
                                pNew1.SetPoint(1, newArcMiddle);
                                pNew1.SetPoint(2, newArcEnd);
                                ((Arc2D)pNew1).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(2, ip1);

                                // The line's start moves to the join, and its end stays at newP3.
                                pNew2.SetPoint(0, ip1);
                                pNew2.SetPoint(1, newP3);
                                B = true;
                            }
                        }
                    }
                    else
                    {
                        // rejoin
                        // use EuclidianCloser to identify the closest intersection
                        Point2D ip2 = Math2D.EuclidianCloser(newP3, op1, op2);

                        // The cut point is the intersection nearer newP3. The arc's end moves onto
                        // it with the radius kept, and the line starts there.
                        if (((Arc2D)pNew1).GetArcData(out op3, out r1, out r2, out r3))
                        {
                            pNew1.SetPoint(0, newArcStart);
                            pNew1.SetPoint(1, newArcMiddle);
                            pNew1.SetPoint(2, newArcEnd);
                            ((Arc2D)pNew1).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(2, ip2);

                            pNew2.SetPoint(0, ip2);
                            pNew2.SetPoint(1, newP3);
                            B = true;
                        }
                    }
                }
            }
            return B;
        }
        /// <summary>
        /// Pick form for two lines. pick2 is dropped onto both lines and the nearer foot becomes
        /// realEndPoint. Its distance to pick2 is the offset unless fixOffsetDistance substitutes
        /// offsetDistance.
        /// </summary>
        public static bool ComputeOffsetIntersectLineLine(Entity pE1,
                                                          Entity pE2,
                                                          Point2D pick2,
                                                          bool fixOffsetDistance,
                                                          double offsetDistance,
                                                          bool mitre,
                                                          out Entity pNew1,
                                                          out Entity pNew2,
                                                          out Entity pNew3)
        {
            //
            // need to get the 'true' angle difference according to the original points
            //
            Point2D l1p0 = pE1.GetFirstPoint();
            Point2D l1p1 = pE1.GetLastPoint();
            Point2D pickp0 = new Point2D();
            Point2D pickp1 = new Point2D();
            Point2D realEndPoint = new Point2D();
            bool drop0 = false;
            bool drop1 = false;
            drop0 = Math2D.DropPointToLine(out pickp0, l1p0, l1p1, pick2);

            l1p0 = pE2.GetFirstPoint();
            l1p1 = pE2.GetLastPoint();
            drop1 = Math2D.DropPointToLine(out pickp1, l1p0, l1p1, pick2);
            if (drop0 && drop1)
            {
                double d0 = Math2D.Dist(pick2, pickp0);
                double d1 = Math2D.Dist(pick2, pickp1);
                if (d0 < d1)
                {
                    realEndPoint = pickp0;
                }
                else
                {
                    realEndPoint = pickp1;
                }
            }
            else if (drop0)
            {
                realEndPoint = pickp0;
            }
            else if (drop1)
            {
                realEndPoint = pickp1;
            }
            // l1p1 was reassigned above, so the angle is measured at realEndPoint between pE2's
            // last point and pick2.
            double drift_angle = Math2D.BacksightAngle(realEndPoint, l1p1, pick2);
            double drift_dist = Math2D.Dist(pick2, realEndPoint);
            if (fixOffsetDistance)
            {
                drift_dist = offsetDistance;
            }

            return ComputeOffsetIntersectLineLine(pE1,
                                    pE2,
                                    drift_angle,
                                    drift_dist,
                                    mitre,
                                    out pNew1,
                                    out pNew2,
                                    out pNew3);
        }
        /// <summary>
        /// Offsets two lines that share an end and rejoins them. The clones are reversed (pNew1,
        /// pNew2, then pNew1 again) until pNew1's end meets pNew2's start within 0.0001; if they
        /// never meet, the result is false. In mitre mode, crossing offset segments are cut at the
        /// crossing; otherwise both are kept whole, with a bridge across any gap. In plain mode the
        /// infinite offset lines are joined at their intersection, and parallel lines stay
        /// separate. Both modes return true once the ends met.
        /// </summary>
        private static bool ComputeOffsetIntersectLineLine(Entity pE1,
                                                           Entity pE2,
                                                           double angle,
                                                           double dist,
                                                           bool mitre,
                                                           out Entity pNew1,
                                                           out Entity pNew2,
                                                           out Entity pNew3)
        {
            pNew1 = null;
            pNew2 = null;
            pNew3 = null;
            if (pE1.GetKind() != Constant.kM_LINE)
            {
                return false;
            }
            if (pE2.GetKind() != Constant.kM_LINE)
            {
                return false;
            }

            pNew1 = pE1.Clone();
            pNew2 = pE2.Clone();
            if (Math2D.Dist(pNew1.GetPoint(1), pNew2.GetPoint(0)) > 0.0001)
            {
                pNew1.ReversePoints();
            }
            if (Math2D.Dist(pNew1.GetPoint(1), pNew2.GetPoint(0)) > 0.0001)
            {
                pNew2.ReversePoints();
            }
            if (Math2D.Dist(pNew1.GetPoint(1), pNew2.GetPoint(0)) > 0.0001)
            {
                pNew1.ReversePoints();
            }
            if (Math2D.Dist(pNew1.GetPoint(1), pNew2.GetPoint(0)) < 0.0001)
            {
                Point2D p0, p1, p10;
                p0 = pNew1.GetPoint(0);
                p1 = pNew1.GetPoint(1);
                p10 = pNew2.GetPoint(1);
                Point2D newp0, newp0top3, newp1, newp1top4;
                // Example, offset 1 from (0,0)–(10,0) and (10,0)–(10,10). On the inside,
                // (0,1)–(10,1) and (9,0)–(9,10) cross at (9,1), so both are cut there. On the
                // outside, (0,−1)–(10,−1) and (11,0)–(11,10) do not cross: mitre mode bridges
                // (10,−1) to (11,0), and plain mode joins them at (11,−1).
                newp0 = Math2D.PolarPointFromBacksight(p0, p1, dist, angle);
                newp0top3 = Math2D.PolarPointFromBacksight(p1, p0, dist, -angle);
                newp1 = Math2D.PolarPointFromBacksight(p1, p10, dist, angle);
                newp1top4 = Math2D.PolarPointFromBacksight(p10, p1, dist, -angle);
                Point2D ip = new Point2D();
                if (mitre)
                {
                    if (Math2D.LineSegmentIntersectLineSegment(out ip, newp0, newp0top3, newp1, newp1top4))
                    {
                        // clear intersection, use it
                        pNew1.SetPoint(0, newp0);
                        pNew1.SetPoint(1, ip);
                        pNew2.SetPoint(0, ip);
                        pNew2.SetPoint(1, newp1top4);
                    }

                    else
                    {
                        // create bridge
                        pNew1.SetPoint(0, newp0);
                        // The bridge is a clone of pNew1, added only when the offset ends are more
                        // than PARALLEL_EPS apart.
                        pNew1.SetPoint(1, newp0top3);
                        pNew2.SetPoint(0, newp1);
                        pNew2.SetPoint(1, newp1top4);
                        if (Math2D.Dist(newp0top3, newp1) > Constant.PARALLEL_EPS)
                        {
                            // create bridge segment
                            pNew3 = pNew1.Clone();
                            pNew3.AssignBaseProperties(pNew1);
                            pNew3.SetPoint(0, newp0top3);
                            pNew3.SetPoint(1, newp1);
                        }
                    }
                    return true;
                }
                else
                {
                    double abscissa0 = 0.0;
                    double abscissa1 = 0.0;
                    // LineIntersect works on the infinite lines, so a corner reached only by
                    // extension is still joined.
                    if (Math2D.LineIntersect(out ip, newp0, newp0top3, newp1, newp1top4, out abscissa0, out abscissa1))
                    {
                        // clear intersection, use it
                        pNew1.SetPoint(0, newp0);
                        pNew1.SetPoint(1, ip);
                        pNew2.SetPoint(0, ip);
                        pNew2.SetPoint(1, newp1top4);
                    }
                    else
                    {
                        // create bridge
                        pNew1.SetPoint(0, newp0);
                        pNew1.SetPoint(1, newp0top3);
                        pNew2.SetPoint(0, newp1);
                        pNew2.SetPoint(1, newp1top4);
                    }
                    return true;
                }

            }
            else
            {
                // probably identical entities
                return false;
            }
        }
        /// <summary>
        /// Offsets a chain of lines and arcs by dist on the angle's side and stitches the pieces
        /// into output. Every consecutive pair goes through the matching ComputeOffsetIntersect*
        /// routine, and pairs involving arcs are retried in mitre mode after a failure. A pair that
        /// still fails stops the loop, and false is returned. Each pair's first entity goes to
        /// output with its start snapped onto the previous piece's end, followed by any bridge. A
        /// closed input is closed again before CheckAndCleanIntersectingEntities trims crossings.
        /// </summary>
        private static bool OffsetIntersectEntities(ref DBase DB,
                                            out EntList output,
                                            ref EntList input,
                                             double angle,
                                             double dist,
                                             bool mitre)
        {
            output = new EntList();

            // Fewer than two entities leave nothing to pair.
            if (input.GetCount() <= 1)
            {
                return false;
            }

            Matrix submat = new Matrix();
            Entity lastNewE = null;
            bool kapow = true;

            //
            // this procedure can offset LINE-LINE, LINE-ARC, ARC-LINE or ARC-ARC
            //
            int cnt = input.GetCount();
            if (cnt < 1)
            {
                return false;
            }
            // Only lines and arcs are supported; any other kind rejects the whole chain.
            for (int i = 0; i < cnt; ++i)
            {
                if (input[i].GetKind() != Constant.kM_LINE && input[i].GetKind() != Constant.kM_ARC)
                {
                    return false;
                }
            }

            // The input counts as closed when its first start and last end lie within 0.0001.
            bool sclosed = false;
            {
                Point2D s = input[0].GetFirstPoint();
                Point2D e = input[cnt - 1].GetLastPoint();
                if (Math2D.Dist(s, e) < 0.0001)
                {
                    sclosed = true;
                }
            }

            Entity newENT0;
            Entity newENT1;
            Entity newENT2;
            for (int i = 0; i < cnt - 1 && kapow; ++i)
            {
                //
                // input has no cast, so offset is always positive (no mirror)
                //
                int p1 = i;
                int p2 = i + 1;
                newENT0 = null;
                newENT1 = null;
                newENT2 = null;
                if (input[p1].GetKind() == Constant.kM_LINE && input[p2].GetKind() == Constant.kM_LINE)
                {
                    if (GeomUtils.ComputeOffsetIntersectLineLine(input[p1], input[p2], angle, dist, mitre,
                        out newENT0, out newENT1, out newENT2))
                    {
                        kapow = true;
                    }
                    else
                    {
                        kapow = false;
                    }
                }
                else if (input[p1].GetKind() == Constant.kM_ARC && input[p2].GetKind() == Constant.kM_ARC)
                {
                    if (GeomUtils.ComputeOffsetIntersectArcArc(ref DB, input[p1], input[p2], angle, dist, mitre,
                        out newENT0, out newENT1, out newENT2))
                    {
                        kapow = true;
                    }
                    else
                    {
                        if (GeomUtils.ComputeOffsetIntersectArcArc(ref DB, input[p1], input[p2], angle, dist, true,
                        out newENT0, out newENT1, out newENT2))
                        {
                            kapow = true;
                        }
                        else
                        {
                            kapow = false;
                        }
                    }
                }
                else if (input[p1].GetKind() == Constant.kM_LINE && input[p2].GetKind() == Constant.kM_ARC)
                {
                    if (GeomUtils.ComputeOffsetIntersectLineArc(ref DB, input[p1], input[p2], angle, dist, mitre,
                        out newENT0, out newENT1, out newENT2))
                    {
                        kapow = true;
                    }
                    else
                    {
                        if (GeomUtils.ComputeOffsetIntersectLineArc(ref DB, input[p1], input[p2], angle, dist, true,
                        out newENT0, out newENT1, out newENT2))
                        {
                            kapow = true;
                        }
                        else
                        {
                            kapow = false;
                        }
                    }
                }
                else if (input[p1].GetKind() == Constant.kM_ARC && input[p2].GetKind() == Constant.kM_LINE)
                {
                    if (GeomUtils.ComputeOffsetIntersectArcLine(ref DB, input[p1], input[p2], angle, dist, mitre,
                        out newENT0, out newENT1, out newENT2))
                    {
                        kapow = true;
                    }
                    else
                    {
                        if (GeomUtils.ComputeOffsetIntersectArcLine(ref DB, input[p1], input[p2], angle, dist, true,
                        out newENT0, out newENT1, out newENT2))
                        {
                            kapow = true;
                        }
                        else
                        {
                            kapow = false;
                        }
                    }
                }
                if (kapow)
                {
                    // done once in loop
                    if (newENT0 != null)
                    {
                        // Each inner entity is offset twice, as the second of one pair and the
                        // first of the next. Only the later computation is kept, with its start
                        // moved onto the previous output's end, so each output entity carries both
                        // corner joins.
                        if (lastNewE != null)
                        {
                            Point2D lep = lastNewE.GetLastPoint();
                            if (newENT0.GetKind() == Constant.kM_ARC)
                            {
                                ((Arc2D)newENT0).SetPointAdjustMiddleIfNecessaryKeepExistingRadius(0, lep);
                            }
                            else
                            {
                                newENT0.SetPoint(0, lep);
                            }
                        }
                        // A clone is stored, so lastNewE is the entity held in output, whose end
                        // the next pair's start will copy.
                        lastNewE = newENT0.Clone();
                        output.Add(lastNewE);
                    }
                    if (newENT2 != null)
                    {
                        lastNewE = newENT2.Clone();
                        output.Add(lastNewE);
                    }
                    // The last pair's second entity has no later pair, so it is added here as
                    // computed.
                    if (i == cnt - 2)
                    {
                        output.Add(newENT1.Clone());
                    }
                }
            }
            if (kapow)
            {
                if (sclosed && output.GetCount() >= 2)
                {
                    int o = output.GetCount() - 1;
                    // Mitre closure adds a straight line between the offset outline's start and
                    // end when they are more than PARALLEL_EPS apart.
                    if (mitre)
                    {
                        //
                        // unclosed offset
                        //
                        Point2D s = output.Get(0).GetFirstPoint();
                        Point2D e = output.Get(o).GetLastPoint();
                        if (Math2D.Dist(s, e) > Constant.PARALLEL_EPS)
                        {
                            Line2D newL = new Line2D();
                            newL.SetPoint(0, s);
                            newL.SetPoint(1, e);
                            output.Add(newL);
                        }
                    }
                    else
                    {
                        //
                        // join first and last offset entities
                        //
                        Point2D newip = new Point2D();
                        // Plain closure meets the first and last offset entities at the
                        // intersection nearest the input's starting point and moves both ends onto
                        // it.
                        if (ComputeIntersection(out newip, output[0], output[o], input[0].GetPoint(0)))
                        {
                            output[0].SetPoint(0, newip);
                            output[o].SetPoint(output[o].GetPointCount() - 1, newip);
                        }
                    }
                }
            }
            else
            {
                return false;
            }

            // Runs for open chains as well; it reorders output into chain order and trims
            // crossings between the offset pieces.
            CheckAndCleanIntersectingEntities(ref output);

            return true;
        }

        /// <summary>
        /// True when each entity's end is within 0.01 of the next entity's start; an empty or
        /// one-entity list is true. The closing joint from last to first is not checked.
        /// </summary>
        public static bool EntitiesLayTipToTail(ref EntList A)
        {
            int cnt = A.Count;
            int cnt1 = cnt - 1;
            for (int i = 0; i < cnt1; ++i)
            {
                Point2D end = A[i].GetLastPoint();
                Point2D start = A[i + 1].GetFirstPoint();
                double d = Math2D.Dist(end, start);
                if (d > 0.01)
                {
                    return false;
                }
            }
            return true;
        }
        /// <summary>
        /// Public seam allowance entry. Offsets the chain to both sides, measures each side's area,
        /// and returns the side with the larger area in output, with area set to it. The offsets
        /// work on clones, and an open chain may first be extended by a matching line from DB.
        /// Returns false with fewer than two entities, when either side's offset fails, or when
        /// both areas are below PARALLEL_EPS.
        /// </summary>
        public static bool OffsetIntersectEntities(out double area,
                                            ref DBase DB,
                                            out EntList output,
                                            ref EntList original,
                                            double offset,
                                            bool mitre)
        {
            area = 0.0;
            output = new EntList();
            bool ret = false;
            EntList input = new EntList();
            for (int i = 0; i < original.GetCount(); ++i)
            {
                input.Add(original[i]);
            }
            if (input.GetCount() <= 1)
            {
                return false;
            }

            Entity bpe;
            Entity pE = null;

            //
            // find the longest entity of the original entities
            //
            bpe = null;
            pE = null;
            // bpe, the longest entity, must exist (some entity of positive length) and yield at
            // least two reference points for offsetting to go ahead.
            double lengup = 0.0;
            {
                int cnt = input.GetCount();
                for (int i = 0; i < cnt; ++i)
                {
                    pE = input[i];
                    double el = pE.GetLength();
                    if (el > lengup)
                    {
                        lengup = el;
                        bpe = pE;
                    }
                }
            }
            if (bpe != null)
            {
                Point2DArray originalPoints = new Point2DArray();
                // Non-line kinds are sampled with ARC_PARALLEL_STEP_DEGREES; lines give their two
                // endpoints.
                double step = Constant.ARC_PARALLEL_STEP_DEGREES;
                int rb = 0;
                if (bpe.GetKind() == Constant.kM_LINE)
                {
                    originalPoints.Add(bpe.GetPoint(0));
                    originalPoints.Add(bpe.GetPoint(1));
                    rb = 2;
                }
                else
                {
                    originalPoints = bpe.GeneratePoints(ref DB, step);
                    rb = originalPoints.Count;
                }

                double left = 0.0;
                double right = 0.0;
                EntList r0 = new EntList();
                EntList r1 = new EntList();
                EntList o0 = new EntList();
                EntList o1 = new EntList();
                if (rb >= 2)
                {
                    Point2D m = originalPoints[0];
                    Point2D n = originalPoints[1];
                    Point2D qqq = Math2D.MidPoint(m, n);

                    Point2D pbs = input[0].GetFirstPoint();
                    Point2D pbe = input[input.GetCount() - 1].GetLastPoint();

                    // An open chain, with ends more than 0.001 apart, looks in DB for one line to
                    // splice on. The line must have color 0, share the first entity's layer, and
                    // attach within PARALLEL_EPS to the chain's start or end; the longest such
                    // line wins.
                    if (Math2D.Dist(pbs, pbe) > 0.001)
                    {
                        //
                        // try and find a continuation and if so, splice it in and
                        // go for it.  if not, bail
                        //
                        Entity r00 = null;
                        int iCnt0 = input.GetCount();
                        int aoiC = input[0].GetLayer();
                        if (DB.FirstValid(out pE))
                        {
                            do
                            {
                                int c0 = pE.GetColor();
                                int layer = pE.GetLayer();
                                if (pE.GetKind() == Constant.kM_LINE && c0 == 0 && layer == aoiC)
                                {
                                    if (r00 == null || pE.GetLength() > r00.GetLength())
                                    {
                                        if (Math2D.Dist(pE.GetLastPoint(), input[0].GetFirstPoint()) < Constant.PARALLEL_EPS)
                                        {
                                            r00 = pE;
                                        }
                                        else
                                        {
                                            // ReversePoints changes the line stored in DB itself.
                                            // A line accepted after the first reversal stays
                                            // reversed there, while one that reaches the second
                                            // reversal is back in its original direction.
                                            pE.ReversePoints();
                                            if (Math2D.Dist(pE.GetLastPoint(), input[0].GetFirstPoint()) < Constant.PARALLEL_EPS)
                                            {
                                                r00 = pE;
                                            }
                                            else
                                            {
                                                if (Math2D.Dist(input[iCnt0 - 1].GetLastPoint(), pE.GetFirstPoint()) < Constant.PARALLEL_EPS)
                                                {
                                                    r00 = pE;
                                                }
                                                else
                                                {
                                                    pE.ReversePoints();
                                                    if (Math2D.Dist(input[iCnt0 - 1].GetLastPoint(), pE.GetFirstPoint()) < Constant.PARALLEL_EPS)
                                                    {
                                                        r00 = pE;
                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                            } while (DB.NextValid(out pE));
                        }
                        // The spliced line goes in front when its end meets the chain's start, and
                        // after the chain's end otherwise.
                        if (r00 != null)
                        {
                            if (Math2D.Dist(r00.GetLastPoint(), input[0].GetFirstPoint()) < Constant.PARALLEL_EPS)
                            {
                                input.Insert(0, r00);
                            }
                            else
                            {
                                if (Math2D.Dist(input[iCnt0 - 1].GetLastPoint(), r00.GetFirstPoint()) < Constant.PARALLEL_EPS)
                                {
                                    input.Add(r00);
                                }
                            }
                        }
                    }

                    // Each side works on its own clones, so the two offsets disturb neither each
                    // other nor the input entities.
                    CloneEntities(ref o0, ref input);
                    CloneEntities(ref o1, ref input);
                    // −π/2 and +π/2 put the two offsets on opposite sides of each chord.
                    bool lOk = OffsetIntersectEntities(ref DB, out r0, ref o0, -Math.PI / 2.0, offset, mitre);
                    bool rOk = OffsetIntersectEntities(ref DB, out r1, ref o1, Math.PI / 2.0, offset, mitre);

                    if (lOk && rOk)
                    {
                        // An offset whose pieces are not joined end to end within 0.01 counts as
                        // area 0.
                        if (EntitiesLayTipToTail(ref r0))
                        {
                            left = ComputeTotalArea(ref DB, ref r0);
                        }
                        else
                        {
                            left = 0.0;
                        }
                        if (EntitiesLayTipToTail(ref r1))
                        {
                            right = ComputeTotalArea(ref DB, ref r1);
                        }
                        else
                        {
                            right = 0.0;
                        }
                        if ((left >= Constant.PARALLEL_EPS) || (right >= Constant.PARALLEL_EPS))
                        {
                            ret = true;
                        }
                        else
                        {
                            ret = false;
                        }
                    }
                }
                if (ret)
                {
                    output.Clear();
                    // The larger area wins; on a tie, the +π/2 side is kept.
                    if (left > right)
                    {
                        area = left;
                        TransferEntities(ref output, ref r0);
                    }
                    else
                    {
                        area = right;
                        TransferEntities(ref output, ref r1);
                    }

                    // Only layer and color are set here; CreateSeamAllowanceFromSelected also sets
                    // line type and width.
                    Int32 layerToUse = DB.m_Vars.m_SeamAllowanceLayer;
                    Color colorToUse = DB.m_Vars.m_SeamAlowanceColor;
                    Int32 outputCount = output.GetCount();
                    for (int i = 0; i < outputCount; ++i)
                    {
                        output[i].SetLayer(layerToUse);
                        output[i].SetColor(colorToUse);
                    }
                }
            }
            return ret;
        }
        /// <summary>
        /// Finds the point a given distance along an entity, walking from whichever end is nearer
        /// the start point. For lines, the walk runs from the nearer endpoint toward the other,
        /// with no limit at the far end. For arcs, a reordered clone turns by the span times
        /// distance over arc length. For parabolas, a reordered clone's LocatePointAlong does the
        /// walk. Any other kind returns false with (0,0).
        /// </summary>
        public static bool LocatePointAlongAnEntity(Entity pE,
                                                    double StartPointX, double StartPointY,
                                                    double distance,
                                                    out double ReturnPointX, out double ReturnPointY)
        {
            Point2D Along = new Point2D(0, 0);
            Point2D endPoint0 = new Point2D();
            Point2D startPoint0 = new Point2D(StartPointX, StartPointY);
            Matrix submat = new Matrix();
            bool ret = false;
            if (pE.GetKind() == Constant.kM_LINE)
            {
                // EuclidianCloser and EuclidianFarther split the two endpoints by straight
                // distance to the start point.
                Point2D p0 = Math2D.EuclidianCloser(startPoint0, pE.GetPoint(0), pE.GetPoint(1));
                Point2D p1 = Math2D.EuclidianFarther(startPoint0, pE.GetPoint(0), pE.GetPoint(1));

                Along = Math2D.PolarPointFromBacksight(p0, p1, distance, 0.0);
                ret = true;
            }
            else if (pE.GetKind() == Constant.kM_ARC)
            {
                Point2D arcP0 = Math2D.EuclidianCloser(startPoint0, pE.GetPoint(0), pE.GetPoint(2));
                Point2D arcP1 = pE.GetPoint(1);
                Point2D arcP2 = Math2D.EuclidianFarther(startPoint0, pE.GetPoint(0), pE.GetPoint(2));

                // The walk runs on a clone, so the caller's arc keeps its point order.
                Arc2D newArc = (Arc2D)pE.Clone(submat);
                newArc.SetPoint(0, arcP0);
                newArc.SetPoint(1, arcP1);
                newArc.SetPoint(2, arcP2);
                //
                // now find the arc center from the argument points
                //
                Point2D acpOriginal = newArc.GetCenter();
                double origArcRadius;
                double origArcStartAngle;
                double origArcSpanAngle;

                if (newArc.GetArcData(out acpOriginal, out origArcRadius, out origArcStartAngle, out origArcSpanAngle, submat))
                {
                    // Arc length = (|span| / 2π)·(2π·radius), which is |span|·radius. Example:
                    // origArcRadius 2 and origArcSpanAngle π/2 give π; a distance of π/2 gives
                    // fraction 0.5, placing the point at start + π/4.
                    double origRadiusArcLength = (Math.Abs(origArcSpanAngle) / (Constant.TWOPI)) * (Constant.TWOPI * origArcRadius);
                    double deltaFraction = distance / origRadiusArcLength;
                    Along = Math2D.PolarPoint(acpOriginal, origArcRadius, origArcStartAngle + origArcSpanAngle * deltaFraction);
                    ret = true;
                }
            }
            else if (pE.GetKind() == Constant.kM_PARABOLA)
            {
                Point2D par0 = Math2D.EuclidianCloser(startPoint0, pE.GetPoint(0), pE.GetPoint(2));
                Point2D par1 = pE.GetPoint(1);
                Point2D par2 = Math2D.EuclidianFarther(startPoint0, pE.GetPoint(0), pE.GetPoint(2));
                Parabola2D newPar = (Parabola2D)pE.Clone(submat);
                newPar.SetPoint(0, par0);
                newPar.SetPoint(1, par1);
                newPar.SetPoint(2, par2);
                Along = newPar.LocatePointAlong(distance);
                ret = true;
            }
            // Along stays (0,0) for unsupported kinds or when the arc data cannot be read.
            ReturnPointX = Along.x;
            ReturnPointY = Along.y;


            return ret;
        }
        //
        // 2 or more intersections, but end points are not inclusive!
        //        
        public static Int64 ComputeLineArcIntersection(double LineX1, double LineY1,
                                              double LineX2, double LineY2,
                                              double ArcX1, double ArcY1,
                                              double ArcX2, double ArcY2,
                                              double ArcX3, double ArcY3,
                                              out double Int1X, out double Int1Y,
                                              out double Int2X, out double Int2Y)
        {
            // Scalar wrapper that builds the line and the three arc points, finds the arc center,
            // and returns LineSegmentIntersectArc's count. Both intersection points are copied out
            // when the count is positive. Collinear arc points give no center and a result of 0,
            // with zero outputs.
            Int1X = 0.0;
            Int1Y = 0.0;
            Int2X = 0.0;
            Int2Y = 0.0;

            Int64 ret = 0;
            Point2D p0A = new Point2D(ArcX1, ArcY1);
            Point2D p1A = new Point2D(ArcX2, ArcY2);
            Point2D p2A = new Point2D(ArcX3, ArcY3);
            Point2D p0L = new Point2D(LineX1, LineY1);
            Point2D p1L = new Point2D(LineX2, LineY2);
            Point2D intp0 = new Point2D();
            Point2D intp1 = new Point2D();
            //
            // get c-pt from original arc
            //
            Point2D acp = new Point2D();
            if (Math2D.ArcCenter(out acp, p0A, p1A, p2A))
            {
                ret = Math2D.LineSegmentIntersectArc(acp, p0A, p1A, p2A, p0L, p1L, out intp0, out intp1);
                if (ret > 0)
                {
                    Int1X = intp0.x;
                    Int1Y = intp0.y;
                    Int2X = intp1.x;
                    Int2Y = intp1.y;
                }
            }
            return ret;
        }
        public static Int64 LocatePointAlongALine(double x1, double y1, double x2, double y2,
                                                double StartX, double StartY, double Dist,
                                                out double RetX, out double RetY)
        {
            Point2D p0 = new Point2D(x1, y1);
            Point2D p1 = new Point2D(x2, y2);
            Point2D startPt = new Point2D(StartX, StartY);
            // endPoint is the endpoint nearer the start point, and the walk goes from there toward
            // the farther one. Example: segment (0,0)–(10,0), start (9,1) and Dist 3 give (7,0).
            // The result is not limited to the segment, and 1 is returned in every case.
            Point2D endPoint = Math2D.EuclidianCloser(startPt, p0, p1);
            Point2D startPoint = Math2D.EuclidianFarther(startPt, p0, p1);
            Point2D r = Math2D.PolarPointFromBacksight(endPoint, startPoint, Dist, 0.0);
            RetX = r.x;
            RetY = r.y;
            return 1;
        }
        public static Int64 LocatePointAlongAnArc(double x1, double y1, double x2, double y2, double x3, double y3,
                                                    double StartX, double StartY, double Dist,
                                                    out double RetX, out double RetY)
        {
            // assume arc is still oriented CCW
            RetX = 0.0;
            // Walks Dist along the arc from whichever end is nearer the start point. The arc is
            // reordered so that end comes first. When IsPointArcStart reports it is not the
            // angular start, start and span are flipped so the sweep runs from that end. Example:
            // start 0, span π/2 and nearer end at π/2 give start π/2 and span −π/2, so half the
            // arc length lands at π/4. Collinear points return 0.
            RetY = 0.0;
            Int64 ret = 0;
            Point2D arc0 = new Point2D(x1, y1);
            Point2D arc1 = new Point2D(x2, y2);
            Point2D arc2 = new Point2D(x3, y3);
            Point2D startPt = new Point2D(StartX, StartY);
            // start point must be ARC0
            Point2D newArc0TFP = Math2D.EuclidianCloser(startPt, arc0, arc2);
            Point2D newArc1TFP = new Point2D(arc1);
            Point2D newArc2TFP = Math2D.EuclidianFarther(startPt, arc0, arc2);
            Point2D ip = new Point2D();
            if (Math2D.ArcCenter(out ip, newArc0TFP, newArc1TFP, newArc2TFP))
            {
                double arcRadius = Math2D.Dist(ip, newArc0TFP);
                double startAngle = 0.0;
                double spanAngle = 0.0;
                Math2D.ComputeArcStartAndSpanAngles(out startAngle, out spanAngle, ip, newArc0TFP, newArc1TFP, newArc2TFP);
                if (Math2D.IsPointArcStart(newArc0TFP, ip, newArc0TFP, newArc1TFP, newArc2TFP) == false)
                {
                    startAngle = startAngle + spanAngle;
                    spanAngle = spanAngle * -1.0;
                }
                // Reduces to |span|·radius; a Dist beyond that length carries on past the arc's
                // far end on the same circle.
                double origRadiusArcLength = (Math.Abs(spanAngle) / (Constant.TWOPI)) * (Constant.TWOPI * arcRadius);
                double deltaFraction = Dist / origRadiusArcLength;
                Point2D ip1 = Math2D.PolarPoint(ip, arcRadius, startAngle + spanAngle * deltaFraction);
                RetX = ip1.x;
                RetY = ip1.y;
                ret = 1;
            }
            return ret;
        }

        /// <summary>
        /// Returns the nearest point on a line, arc or circle to drop; other kinds return false
        /// with (0,0).
        /// </summary>
        public static bool DropPointToEntity(out Point2D ComputedPoint, ref Entity e, Point2D drop)
        {
            ComputedPoint = new Point2D(0.0, 0.0);
            bool ret = false;
            if (e.GetKind() == Constant.kM_LINE)
            {
                ret = Math2D.DropPointToLine(out ComputedPoint, e.GetPoint(0), e.GetPoint(1), drop);
            }
            else if (e.GetKind() == Constant.kM_ARC)
            {
                // likely you have already broken the ARC
                Point2D center = e.GetCenter();
                ret = Math2D.DropPointToArc(out ComputedPoint, center, e.GetPoint(0), e.GetPoint(1), e.GetPoint(2), drop);
            }
            else if (e.GetKind() == Constant.kM_CIRCLE)
            {
                ret = Math2D.DropPointToCircle(out ComputedPoint, e.GetPoint(0), e.GetPoint(1), drop);
            }
            return ret;
        }
        //
        // I don't have to consider a line/line intersection since 
        // this is most likely for parabolas or could be on an
        // was-parabola that was trimmed... besides
        // there were issue with t1 being > t0!
        //
        public static bool ComputeParabolaLineIntersection(Point2D parabP0, Point2D parabP1, Point2D parabP2, Point2D lineP0, Point2D lineP1, out Point2D int0, out Point2D int1)
        {
            // Intersects a quadratic Bézier (control points parabP0..parabP2) with the infinite
            // line through lineP0 and lineP1 in closed form. The curve is written as A·t² + C·t +
            // E, and the condition T × (B(t) − P0) = 0 for line direction T gives a quadratic in
            // t. Z is that quadratic's discriminant and t0, t1 its roots, divided through by T.x.
            // Vertical lines (T.x = 0), a zero leading term and negative Z all return false. The
            // roots are not limited to t in [0,1] or to the segment.
            int0 = new Point2D();
            int1 = new Point2D();
            bool ret = false;
            //
            // Ap^2 + Cp + E = (x,y)
            //
            Point2D A = new Point2D((parabP0 - (2.0 * parabP1) + parabP2));
            // Power form of the quadratic Bézier: A = P0 − 2P1 + P2, C = 2(P1 − P0), E = P0.
            Point2D C = new Point2D(2.0 * (parabP1 - parabP0));
            Point2D E = new Point2D(parabP0);

            Point2D P0 = new Point2D(lineP0);
            Point2D T = new Point2D(lineP1 - P0);
            // Example: curve (0,0),(1,2),(2,0) gives A = (0,−4), C = (2,4) and E = (0,0). With the
            // line from (0,1) to (1,1), T = (1,0), so Z = C.y²·T.x² + 4·A.y·T.x²·P0.y = 16 − 16 =
            // 0, a tangent. Z1 = −8 and t0 = t1 = −4/−8 = 0.5, which is the point (1,1).
            double Z = (sqr(C.y) * sqr(T.x)) - (2.0 * C.y * T.x * T.y * C.x) + (sqr(T.y) * sqr(C.x)) -
                (4.0 * A.y * sqr(T.x) * E.y) + (4.0 * A.y * T.x * T.y * E.x) - (4.0 * A.y * T.x * T.y * P0.x) +
                (4.0 * A.y * sqr(T.x) * P0.y) + (4.0 * T.y * A.x * E.y * T.x) - (4.0 * sqr(T.y) * A.x * E.x) +
                (4.0 * sqr(T.y) * A.x * P0.x) - (4.0 * T.y * A.x * P0.y * T.x);
            if (Z >= 0)
            {
                double Z0 = Math.Sqrt(Z);
                double Z1 = 2.0 * (A.y - (T.y / T.x) * A.x);
                // Z1 is zero when the line runs parallel to A; that case, with at most one
                // crossing, is reported as no result.
                if ((Z1 != 0.0) && (T.x != 0.0))
                {
                    ret = true;
                    double t0 = (-C.y + (T.y / T.x) * C.x + Z0 / T.x) / Z1;
                    double t1 = (-C.y + (T.y / T.x) * C.x - Z0 / T.x) / Z1;
                    // With Z = 0, the two points coincide.
                    int0 = new Point2D(A * sqr(t0) + C * t0 + E);
                    //
                    // tangent is 2At + C which is on the intersecting line's orientation
                    //
                    int1 = new Point2D(A * sqr(t1) + C * t1 + E);
                }
            }
            return ret;
        }

        // helps with intersections of parabolas
        // https://math.stackexchange.com/questions/1585764/find-split-points-for-two-intersecting-bezier-curves/3899070#3899070
        //
        // ComputeIterativeIntersection():
        //
        // OH, and this works NOT because of t0 and t1 step sizes, but because they NEED
        // to be in such small increments relative to the NURBS.  To find an itnersection
        // within a solution that is an acceptable TOLERANCE!!!!!
        // SOURCE: https://www.cs.cornell.edu/courses/cs4620/2015fa/lectures/18surfaces2.pdf        
        public static Point2D ComputeIterativeIntersection(Point2D pick,
                                                           ref Entity pObject0,
                                                           ref double t0Start, ref double t0End,
                                                           ref Entity pObject1,
                                                           ref double t1Start, ref double t1End,
                                                           double dt0, double dt1, ref bool Fail)
        {
            // Runs one refinement pass of the subdivision search. Both entities are sampled over
            // their parameter windows with steps dt0 and dt1, and every pair of sample segments is
            // tested. Among crossings whose abscissas lie in [0,1] on both segments, the one
            // nearest pick is kept. The windows are narrowed in place to one step either side of
            // the kept crossing's estimated parameters. Fail is cleared when any crossing is
            // found, and lowPoint returns the chosen crossing, or (0,0) if none.
            Fail = true;
            Point2D lowPoint = new Point2D(0.0, 0.0);
            //
            // t0start and t1start can be from pre-image 0 and 1 respectively, but
            // t0end and t1end need to be from the 'local' pre-image
            //
            double localStart0 = t0Start;
            double localStart1 = t1Start;
            double n0 = 0.0;
            double n1 = 0.0;
            double n2 = 0.0;
            double n3 = 0.0;
            Point2DArray pArray0 = null;
            Point2DArray pArray1 = null;
            // GeneratePoints fills each array over its window; if either call fails, the windows
            // stay as they were and Fail stays true.
            if (pObject0.GeneratePoints(out pArray0, t0Start, t0End, dt0) &&
                pObject1.GeneratePoints(out pArray1, t1Start, t1End, dt1))
            {
                bool isfirst = false;
                int s0 = pArray0.GetSize();
                int s1 = pArray1.GetSize();
                for (int i = 1; i < s0; ++i)
                {
                    Point2D P0 = pArray0[i - 1];
                    Point2D P1 = pArray0[i];
                    for (int j = 1; j < s1; ++j)
                    {
                        Point2D p2 = pArray1[j - 1];
                        Point2D p3 = pArray1[j];
                        double abscissa0 = 0.0, abscissa1 = 0.0;
                        Point2D current = new Point2D();
                        if (Math2D.LineIntersect(out current,
                            P0, P1, p2, p3,
                            out abscissa0, out abscissa1))
                        {
                            if (abscissa0 >= 0.0 && abscissa0 <= 1.0 &&
                                abscissa1 >= 0.0 && abscissa1 <= 1.0)
                            {
                                Fail = false;
                                double alpha = Math2D.Dist(current, pick);
                                double beta = Math2D.Dist(lowPoint, pick);
                                // isfirst turns true after the first accepted crossing, so the
                                // first crossing is taken unconditionally and later ones only when
                                // nearer pick.
                                if ((isfirst == false) || alpha < beta)
                                {                                    
                                    lowPoint = current;
                                    // The parameter estimate assumes sample k sits at start +
                                    // k·dt. Example: start 0, dt 1/12 and a crossing in segment i
                                    // = 4 at abscissa 0.5 give 3/12 + 1/24 ≈ 0.2917. The next
                                    // window then runs from about 0.2083 to 0.375.
                                    double localp0 = localStart0 + (i - 1) * dt0 + dt0 * abscissa0;
                                    n0 = localp0 - dt0;
                                    n1 = localp0 + dt0;                                    
                                    double localp1 = localStart1 + (j - 1) * dt1 + dt1 * abscissa1;
                                    n2 = localp1 - dt1;
                                    n3 = localp1 + dt1;
                                }
                                isfirst = true;
                            }
                        }
                    }
                }
                // these are realistically the LOCAL presentations up above                
                t0Start = n0;
                // The narrowed windows are written back through the ref parameters for the next
                // pass; near an entity's ends they can extend past 0 or 1.
                t0End = n1;
                t1Start = n2;
                t1End = n3;
            }
            return lowPoint;
        }

        /// <summary>
        /// Drives the subdivision search to convergence, splitting each window into 12 steps. The
        /// first pass must find a crossing, or the result is false. Later passes recompute each
        /// step from its narrowed window while that window's geometric extent exceeds 0.001. The
        /// search succeeds when the new crossing lies within 0.001 of the previous one and both
        /// windows span no more than 0.001 on the curves; intp then gets the crossing, and t0 and
        /// t1 the window midpoints. A pass that finds nothing ends with false.
        /// </summary>
        public static bool ComputeIterativeIntersection(Point2D pick,
                                                        double t0Start, double t0End,
                                                        double t1Start, double t1End,
                                                        ref Entity pObject0,
                                                        ref Entity pObject1,
                                                        ref Point2D intp,
                                                        ref double t0, ref double t1)
        {
            bool ret = false;
            t0 = 0.0;
            t1 = 0.0;
            double stdDist = 0.001;
            bool returnableValue = false;
            double steps = 12.0; // steps should not be lower than 10
            double dt0 = Math.Abs(t0End - t0Start) / steps;
            double dt1 = Math.Abs(t1End - t1Start) / steps;
            Point2D lowPoint = ComputeIterativeIntersection(pick, ref pObject0, ref t0Start, ref t0End,
                                                            ref pObject1, ref t1Start, ref t1End,
                                                            dt0, dt1, ref ret);
            // ret holds the Fail flag written by the pass, so false here means a crossing was
            // found.
            if (ret == false)
            {
                bool hitBottom = false;
                while (hitBottom == false)
                {
                    Point2D start0 = new Point2D();
                    Point2D end0 = new Point2D();
                    pObject0.Eval(ref start0, t0Start);
                    pObject0.Eval(ref end0, t0End);
                    double dd0 = Math2D.Dist(start0, end0);
                    // Once a window's end points are within stdDist, its step is kept from the
                    // previous pass instead of being shrunk further.
                    if (dd0 > stdDist)
                    {
                        dt0 = Math.Abs(t0End - t0Start) / steps;
                    }
                    Point2D start1 = new Point2D();
                    Point2D end1 = new Point2D();
                    pObject1.Eval(ref start1, t1Start);
                    pObject1.Eval(ref end1, t1End);
                    double dd1 = Math2D.Dist(start1, end1);
                    if (dd1 > stdDist)
                    {
                        dt1 = Math.Abs(t1End - t1Start) / steps;
                    }
                    Point2D thisLowPoint = ComputeIterativeIntersection(pick, ref pObject0, ref t0Start, ref t0End,
                                                                         ref pObject1, ref t1Start, ref t1End,
                                                                         dt0, dt1, ref ret);
                    if (ret)
                    {
                        hitBottom = true;
                        returnableValue = false;
                        continue;
                    }
                    else
                    {
                        // Convergence needs both a stable point and windows that have shrunk to
                        // stdDist on both curves.
                        if ((Math2D.Dist(thisLowPoint, lowPoint) < stdDist) &&
                            (dd0 <= stdDist) && (dd1 <= stdDist))
                        {
                            returnableValue = true;
                            hitBottom = true;                                
                            intp = thisLowPoint;
                            t0 = (t0End + t0Start) / 2.0;
                            t1 = (t1End + t1Start) / 2.0;
                            continue;
                        }
                        else
                        {
                            lowPoint = thisLowPoint;
                        }                                                
                    }
                }
            }            
            return returnableValue;
        }
        /// <summary>
        /// Intersects two entities, picking the intersection nearer pickPoint when there are two.
        /// Lines use their infinite extensions, arcs count as full circles, and line–parabola pairs
        /// use ComputeParabolaLineIntersection. Any other pair, such as arc with parabola or two
        /// parabolas, uses the iterative search on [0,1] × [0,1]. The same object twice, or a null,
        /// returns false with intersectionPoint at the pick.
        /// </summary>
        public static bool ComputeIntersection(out Point2D intersectionPoint,
                                               Entity pE0,
                                               Entity pE1,
                                               Point2D pickPoint)
        {
            intersectionPoint = new Point2D();
            bool ret = false;

            IntersectionType intType = IntersectionType.ITERATIVE;
            // Starts at the pick, so a failed closed-form case other than line–line hands back the
            // pick itself.
            intersectionPoint = new Point2D(pickPoint);
            if ((object)pE0 != (object)pE1 && pE0 != null && pE1 != null)
            {
                Point2D l0p0 = new Point2D();
                Point2D l0p1 = new Point2D();

                Point2D l1p0 = new Point2D();
                Point2D l1p1 = new Point2D();

                Point2D cVector = new Point2D();
                Point2D c1p1 = new Point2D();

                Point2D cVector0 = new Point2D();
                Point2D cVector1 = new Point2D();
                Point2D cVector2 = new Point2D();

                Point2D c2p0 = new Point2D();
                Point2D c2p1 = new Point2D();

                if (pE0.GetKind() == Constant.kM_LINE)
                {
                    l0p0 = new Point2D(pE0.GetPoint(0));
                    l0p1 = new Point2D(pE0.GetPoint(1));
                    if (pE1.GetKind() == Constant.kM_LINE)
                    {
                        l1p0 = pE1.GetPoint(0);
                        l1p1 = pE1.GetPoint(1);
                        intType = IntersectionType.LINE_LINE;
                    }
                    else if (pE1.GetKind() == Constant.kM_CIRCLE || pE1.GetKind() == Constant.kM_ARC)
                    {
                        // Point 1 of a circle or arc serves as a point on its circle; with
                        // GetCenter, it fixes the radius.
                        cVector = pE1.GetCenter();
                        c1p1 = pE1.GetPoint(1);
                        intType = IntersectionType.LINE_CIRCLE;
                    }
                    else if (pE1.GetKind() == Constant.kM_PARABOLA)
                    {
                        cVector0 = pE1.GetPoint(0);
                        cVector1 = pE1.GetPoint(1);
                        cVector2 = pE1.GetPoint(2);
                        intType = IntersectionType.LINE_PARABOLA;
                    }
                }
                else if (pE0.GetKind() == Constant.kM_CIRCLE || pE0.GetKind() == Constant.kM_ARC)
                {
                    cVector = pE0.GetCenter();
                    c1p1 = pE0.GetPoint(1);
                    if (pE1.GetKind() == Constant.kM_CIRCLE || pE1.GetKind() == Constant.kM_ARC)
                    {
                        c2p0 = pE1.GetCenter();
                        c2p1 = pE1.GetPoint(1);
                        intType = IntersectionType.CIRCLE_CIRCLE;
                    }
                    else if (pE1.GetKind() == Constant.kM_LINE)
                    {
                        l0p0 = pE1.GetPoint(0);
                        l0p1 = pE1.GetPoint(1);
                        intType = IntersectionType.LINE_CIRCLE;
                    }
                }
                else if (pE0.GetKind() == Constant.kM_PARABOLA)
                {
                    cVector0 = pE0.GetPoint(0);
                    cVector1 = pE0.GetPoint(1);
                    cVector2 = pE0.GetPoint(2);
                    if (pE1.GetKind() == Constant.kM_LINE)
                    {
                        l0p0 = pE1.GetPoint(0);
                        l0p1 = pE1.GetPoint(1);
                        intType = IntersectionType.LINE_PARABOLA;
                    }
                }
                //
                // the results are generated in two possible ways
                //
                if (intType == IntersectionType.LINE_LINE)
                {
                    double abscissa0 = 0.0;
                    double abscissa1 = 0.0;
                    if (Math2D.LineIntersect(out intersectionPoint, l0p0, l0p1, l1p0, l1p1, out abscissa0, out abscissa1))
                    {
                        ret = true;
                    }
                }
                else if (intType == IntersectionType.LINE_CIRCLE)
                {
                    Point2D intp0 = new Point2D();
                    Point2D intp1 = new Point2D();
                    if (Math2D.LineCircleIntersect(out intp0, out intp1, l0p0, l0p1, cVector, c1p1))
                    {
                        intersectionPoint = Math2D.EuclidianCloser(pickPoint, intp0, intp1);
                        ret = true;
                    }
                }
                else if (intType == IntersectionType.CIRCLE_CIRCLE)
                {
                    Point2D intp0 = new Point2D();
                    Point2D intp1 = new Point2D();
                    if (Math2D.CircleCircleIntersect(out intp0, out intp1, cVector, c1p1,
                                                    c2p0, c2p1))
                    {
                        intersectionPoint = Math2D.EuclidianCloser(pickPoint, intp0, intp1);
                        ret = true;
                    }
                }
                else if (intType == IntersectionType.LINE_PARABOLA)
                {
                    Point2D int0 = new Point2D();
                    Point2D int1 = new Point2D();
                    if (GeomUtils.ComputeParabolaLineIntersection(cVector0, cVector1, cVector2, l0p0, l0p1, out int0, out int1))
                    {
                        // pick closest point
                        intersectionPoint = Math2D.EuclidianCloser(pickPoint, int0, int1);
                        ret = true;
                    }
                }
                //
                // if all else has fail, find a solution that is a reasonablly
                // close 'found point'
                //
                else if (intType == IntersectionType.ITERATIVE)
                {
                    // The search starts from both entities' full parameter range.
                    double t0Start = 0.0;
                    double t0End = 1.0;
                    double t1Start = 0.0;
                    double t1End = 1.0;
                    double t0 = 0.0;
                    double t1 = 0.0;
                    ret = GeomUtils.ComputeIterativeIntersection(pickPoint, t0Start, t0End, t1Start, t1End,
                                                ref pE0, ref pE1, ref intersectionPoint, ref t0, ref t1);
                }
            }
            return ret;
        }

        //
        // returns 0 if point does not lie on, or endpoint, else 1 or 2
        // break result will be in argument vector list of entities
        //
        public static Int32 BreakEntity(Entity pE, Point2D pick0, Point2D pick1, ref EntList Result)
        {
            // Collects BreakEntity's pieces, in order, into Result (which is cleared first) and
            // returns how many there are: 0, 1 or 2.
            Result.Clear();
            Entity output0 = null;
            Entity output1 = null;
            Int32 jjz = BreakEntity(pE, pick0, pick1, out output0, out output1);
            if (jjz == 2)
            {
                Result.Add(ref output0);
                Result.Add(ref output1);
            }
            else if (jjz == 1)
            {
                Result.Add(ref output0);
            }
            return jjz;
        }
        /// <summary>
        /// Cuts an entity between two picks and returns the remaining pieces. Lines go through
        /// BreakLine and arcs through BreakArc. Every other kind drops both picks to curve
        /// parameters and is broken twice, which gives only 0 or 2. Line and arc pieces are clones
        /// of pE carrying the new points.
        /// </summary>
        public static Int32 BreakEntity(Entity pE, Point2D pick0, Point2D pick1,
                                        out Entity pE0, out Entity pE1)
        {
            pE0 = null;
            pE1 = null;
            Int32 ret = 0;
            Matrix submat = new Matrix();
            if (pE.GetKind() == Constant.kM_LINE)
            {
                Point2D s = pE.GetPoint(0);
                Point2D e = pE.GetPoint(1);
                Point2D aop0 = new Point2D();
                Point2D aop1 = new Point2D();
                Point2D bop0 = new Point2D();
                Point2D bop1 = new Point2D();
                Int32 thereturns = BreakLine(s, e, pick0, pick1, out aop0, out aop1, out bop0, out bop1);
                // Two pieces: aop0→aop1 and bop0→bop1; the middle part is left out.
                if (thereturns == 2)
                {
                    pE0 = pE.Clone(submat);
                    pE0.SetPoint(0, aop0);
                    pE0.SetPoint(1, aop1);
                    pE1 = pE.Clone(submat);
                    pE1.SetPoint(0, bop0);
                    pE1.SetPoint(1, bop1);
                    ret = 2;
                }
                else if (thereturns == 1)
                {
                    pE0 = pE.Clone(submat);
                    pE0.SetPoint(0, aop0);
                    pE0.SetPoint(1, aop1);
                    ret = 1;
                }
            }
            else if (pE.GetKind() == Constant.kM_ARC)
            {
                Point2D s = pE.GetPoint(0);
                Point2D mid = pE.GetPoint(1);
                Point2D e = pE.GetPoint(2);
                Point2D aop0 = new Point2D();
                Point2D aop1 = new Point2D();
                Point2D aop2 = new Point2D();
                Point2D bop0 = new Point2D();
                Point2D bop1 = new Point2D();
                Point2D bop2 = new Point2D();
                Int32 thereturns = BreakArc(s,
                                            mid,
                                            e,
                                            pick0,
                                            pick1,
                                            out aop0,
                                            out aop1,
                                            out aop2,
                                            out bop0,
                                            out bop1,
                                            out bop2);
                if (thereturns == 2)
                {
                    pE0 = pE.Clone(submat);
                    pE0.SetPoint(0, aop0);
                    pE0.SetPoint(1, aop1);
                    pE0.SetPoint(2, aop2);
                    pE1 = pE.Clone(submat);
                    pE1.SetPoint(0, bop0);
                    pE1.SetPoint(1, bop1);
                    pE1.SetPoint(2, bop2);
                    ret = 2;
                }
                else if (thereturns == 1)
                {
                    pE0 = pE.Clone(submat);
                    pE0.SetPoint(0, aop0);
                    pE0.SetPoint(1, aop1);
                    pE0.SetPoint(2, aop2);
                    ret = 1;
                }
            }
            else // parabolas
            {
                Point2D p0 = new Point2D();
                double t0 = 0.0;
                // Both picks must drop onto the curve; their parameters are then sorted so that t0
                // ≤ t1.
                if (pE.DropPointToEntity(ref p0, ref t0, pick0))
                {
                    Point2D p1 = new Point2D();
                    double t1 = 0.0;
                    if (pE.DropPointToEntity(ref p1, ref t1, pick1))
                    {
                        if (t0 > t1)
                        {
                            Math2D.Swap(ref t0, ref t1);
                        }

                        Entity unk0 = null;
                        // The first Break keeps the part before t0 and the second keeps the part
                        // after t1; the part between them is discarded.
                        pE.Break(out pE0, out unk0, t0);
                        pE.Break(out unk0, out pE1, t1);
                        if (pE0 != null && pE1 != null)
                        {
                            ret = 2;
                        }
                    }
                }

            }
            return ret;
        }

        /* This internal procedure breaks the supplied line by finding the
	    points CP0 and CP1 close to the supplied points P0 and P1.  It then
	    keeps the two portions of the line outside CP0 and CP1.  */

        private static Int32 BreakLine(Point2D P0, Point2D P1, Point2D pick0, Point2D pick1,
                                        out Point2D lineAp0, out Point2D lineAp1,
                                      out Point2D lineBp0, out Point2D lineBp1)
        {
            // Removes the span between the feet of two picks, keeping P0→first foot and second
            // foot→P1. The outputs start as zero-length stubs at the ends. Example: line
            // (0,0)–(10,0) with picks above x = 7 and then x = 3: the first order test fails, the
            // swap gives feet at 3 and 7, and the pieces are (0,0)–(3,0) and (7,0)–(10,0).
            lineAp0 = new Point2D(P0);
            lineAp1 = new Point2D(P0);
            lineBp0 = new Point2D(P1);
            lineBp1 = new Point2D(P1);
            Int32 ret = 0;

            Point2D closeP0 = new Point2D();
            Point2D closeP1 = new Point2D();
            if (Math2D.DropPointToLine(out closeP0, P0, P1, pick0))
            {
                if (Math2D.DropPointToLine(out closeP1, P0, P1, pick1))
                {
                    // Requires the order P0, closeP0, closeP1, P1 along the line; as used here,
                    // ColinearBetween(a, b, p) checks that p lies between a and b.
                    if (Math2D.ColinearBetween(P0, closeP1, closeP0, Constant.PARALLEL_EPS) &&
                        Math2D.ColinearBetween(closeP0, P1, closeP1, Constant.PARALLEL_EPS))
                    {
                        ret = 2;
                    }
                    else
                    {
                        Math2D.Swap(ref closeP0, ref closeP1);
                        if (Math2D.ColinearBetween(P0, closeP1, closeP0, Constant.PARALLEL_EPS) &&
                            Math2D.ColinearBetween(closeP0, P1, closeP1, Constant.PARALLEL_EPS))
                        {
                            ret = 2;
                        }

                    }
                    if (ret == 2)
                    {
                        lineAp0 = new Point2D(P0);
                        lineAp1 = new Point2D(closeP0);
                        lineBp0 = new Point2D(closeP1);
                        lineBp1 = new Point2D(P1);
                    }
                }
                else
                {
                    // When only the first pick drops onto the line, a single piece from one end to
                    // that foot is returned, with the end chosen by ColinearBetween tests against
                    // closeP1.
                    if (Math2D.ColinearBetween(closeP0, closeP1, P1, Constant.PARALLEL_EPS))
                    {
                        lineAp0 = new Point2D(P0);
                        lineBp0 = new Point2D(P0);
                        lineAp1 = new Point2D(closeP0);
                        lineBp1 = new Point2D(closeP0);
                        ret = 1;
                    }
                    else if (Math2D.ColinearBetween(closeP0, closeP1, P0, Constant.PARALLEL_EPS))
                    {
                        lineAp0 = new Point2D(P1);
                        lineBp0 = new Point2D(P1);
                        lineAp1 = new Point2D(closeP0);
                        lineBp1 = new Point2D(closeP0);
                        ret = 1;
                    }
                }
            }

            return ret;
        }
        /// <summary>
        /// Removes the part of an arc between the feet of two picks and returns the two outer arcs
        /// as start, middle and end points. The arc is first rebuilt from center, radius, start and
        /// span so its middle point is exactly halfway. Foot angles are measured from P0 and
        /// normalized to [0, 2π). The smaller angle gives P0→foot, with its middle at half that
        /// angle; the larger gives foot→end, with its middle halfway to t. Example: span π and feet
        /// at π/4 and π/2 give pieces 0..π/4 (middle π/8) and π/2..π (middle 3π/4).
        /// </summary>
        private static Int32 BreakArc(Point2D P0, Point2D P1, Point2D P2,
                                        Point2D pick0, Point2D pick1,
                                        out Point2D arcAp0,
                                        out Point2D arcAp1,
                                        out Point2D arcAp2,
                                        out Point2D arcBp0,
                                        out Point2D arcBp1,
                                        out Point2D arcBp2)
        {
            arcAp0 = new Point2D();
            arcAp1 = new Point2D();
            arcAp2 = new Point2D();
            arcBp0 = new Point2D();
            arcBp1 = new Point2D();
            arcBp2 = new Point2D();
            Int32 ret = 0;


            // get center point
            Point2D centerP = new Point2D();
            if (Math2D.ArcCenter(out centerP, P0, P1, P2))
            {
                double radius = 0.0;

                // this change is for precision purposes
                double s = 0.0;
                double t = 0.0;
                radius = Math2D.Dist(centerP, P0);
                // Rebuilding the three points from the angles keeps the angle arithmetic below
                // consistent with the stored points.
                Math2D.ComputeArcStartAndSpanAngles(out s, out t, centerP, P0, P1, P2);
                P0 = Math2D.PolarPoint(centerP, radius, s);
                P1 = Math2D.PolarPoint(centerP, radius, s + 0.5 * t);
                P2 = Math2D.PolarPoint(centerP, radius, s + t);


                //
                //	Find the starting and ending point along the arc of the first
                //	and second points
                Point2D close0 = new Point2D();
                Point2D close1 = new Point2D();
                if (Math2D.DropPointToArc(out close0, centerP, P0, P1, P2, pick0))
                {
                    if (Math2D.DropPointToArc(out close1, centerP, P0, P1, P2, pick1))
                    {
                        //
                        //	The angles represent the clockwise angular distance from
                        //	the start of the arc.
                        //
                        double a1 = Math2D.BacksightAngle(centerP, P0, close0);
                        if (a1 < 0)
                        {
                            a1 = a1 + 2.0 * Math.PI;
                        }
                        double a2 = Math2D.BacksightAngle(centerP, P0, close1);
                        if (a2 < 0.0)
                        {
                            a2 = a2 + 2.0 * Math.PI;
                        }
                        // Sorting by angle makes the order of pick0 and pick1 irrelevant.
                        if (a1 > a2)
                        {
                            Math2D.Swap(ref a1, ref a2);
                            Math2D.Swap(ref close0, ref close1);
                        }

                        arcAp0 = new Point2D(P0);
                        arcAp1 = Math2D.PolarPointFromBacksight(centerP, P0, radius, 0.5 * a1);
                        arcAp2 = Math2D.PolarPointFromBacksight(centerP, P0, radius, a1);

                        double x = a2 + 0.5 * (t - a2);
                        double y = a2 + (t - a2);
                        arcBp0 = new Point2D(close1);
                        arcBp1 = Math2D.PolarPointFromBacksight(centerP, P0, radius, x);
                        arcBp2 = Math2D.PolarPointFromBacksight(centerP, P0, radius, y);
                        ret = 2;
                    }
                    else
                    {
                        //
                        // ret is 1
                        // distance0 - distance1 gives you which point is closest to pick1 and
                        // hence, zero is left for break...
                        //
                        double rD1 = Math2D.Dist(close1, P0);
                        double rD2 = Math2D.Dist(close1, P2);
                        // With one foot only, the kept piece runs either from P0 or to P2, chosen
                        // by comparing close1's distance to each end; its middle is placed at half
                        // the swept angle.
                        if (rD1 > rD2)
                        {
                            ret = 1;
                            arcAp0 = new Point2D(P0);
                            arcAp2 = new Point2D(close0);
                            double ao = Math2D.BacksightAngle(centerP, arcAp0, arcAp2);
                            double aap = ao * 0.5;
                            arcAp1 = Math2D.PolarPointFromBacksight(centerP, arcAp0, radius, aap);
                        }
                        else
                        {
                            ret = 1;
                            arcAp0 = new Point2D(close0);
                            arcAp2 = new Point2D(P2);
                            double ao = Math2D.BacksightAngle(centerP, arcAp0, arcAp2);
                            double aap = ao * 0.5;
                            arcAp1 = Math2D.PolarPointFromBacksight(centerP, arcAp0, radius, aap);
                        }
                    }
                }
            }

            return ret;
        }
        //
        // m0m1 ~ circle(m,d)
        // form new points mpp for m0 and mll for m1 at distance d from m along
        // their respective lines
        // re-compute original line segments to be: p3p0 and p1p2
        //
        public static bool ComputeChamfer(Point2D l0p0, Point2D l0p1,
                                        Point2D pick0,
                                        Point2D l1p0, Point2D l1p1,
                                        Point2D pick1,
                                        double chamfer1, double chamfer2,
                                        out Point2D newl0p0, out Point2D newl0p1,
                                        out Point2D newl1p0, out Point2D newl1p1)
        {
            // Shortens two lines to their intersection, then backs each one off by its chamfer
            // distance. Each line keeps its far end when one endpoint already sits at the
            // intersection. Otherwise it keeps p0 when the pick lies between p0 and the
            // intersection, and the other end if not. Example: (0,0)–(10,0) and (12,2)–(12,10)
            // meet at (12,0). With picks (5,0) and (12,5) and chamfers of 2, the results are
            // (0,0)–(10,0) and (12,10)–(12,2).
            bool ret = false;
            newl0p0 = new Point2D(l0p0);
            newl0p1 = new Point2D(l0p1);
            newl1p0 = new Point2D(l1p0);
            newl1p1 = new Point2D(l1p1);
            Point2D intersection = new Point2D();
            double i1;
            double i2;
            // Works on the infinite lines, so the corner may lie beyond either segment; parallel
            // lines fail and copies of the inputs come back with false.
            if (Math2D.LineIntersect(out intersection, l0p0, l0p1, l1p0, l1p1, out i1, out i2))
            {
                //
                // breaking up the original cases to be
                // AB BA
                // BA BA
                newl0p0 = new Point2D(intersection);
                newl0p1 = new Point2D(intersection);
                newl1p0 = new Point2D(intersection);
                newl1p1 = new Point2D(intersection);

                double d1 = Math2D.Dist(l0p0, intersection);
                double d2 = Math2D.Dist(l0p1, intersection);
                if (d1 < Constant.PARALLEL_EPS)
                {
                    newl0p0 = new Point2D(l0p1);
                    newl0p1 = new Point2D(intersection);
                }
                else if (d2 < Constant.PARALLEL_EPS)
                {
                    newl0p0 = new Point2D(l0p0);
                    newl0p1 = new Point2D(intersection);
                }
                else if (Math2D.ColinearBetween(l0p0, intersection, pick0, Constant.PARALLEL_EPS))
                {
                    newl0p0 = new Point2D(l0p0);
                    newl0p1 = new Point2D(intersection);
                }
                else
                {
                    newl0p0 = new Point2D(l0p1);
                    newl0p1 = new Point2D(intersection);
                }

                d1 = Math2D.Dist(l1p0, intersection);
                d2 = Math2D.Dist(l1p1, intersection);
                if (d1 < Constant.PARALLEL_EPS)
                {
                    newl1p0 = new Point2D(l1p1);
                    newl1p1 = new Point2D(intersection);
                }
                else if (d2 < Constant.PARALLEL_EPS)
                {
                    newl1p0 = new Point2D(l1p0);
                    newl1p1 = new Point2D(intersection);
                }
                else if (Math2D.ColinearBetween(l1p0, intersection, pick1, Constant.PARALLEL_EPS))
                {
                    newl1p0 = new Point2D(l1p0);
                    newl1p1 = new Point2D(intersection);
                }
                else
                {
                    newl1p0 = new Point2D(l1p1);
                    newl1p1 = new Point2D(intersection);
                }

                // Moves the corner end back toward the kept end by the chamfer distance.
                newl0p1 = Math2D.PolarPointFromBacksight(newl0p1, newl0p0, chamfer1, 0.0);
                newl1p1 = Math2D.PolarPointFromBacksight(newl1p1, newl1p0, chamfer2, 0.0);
                ret = true;
            }
            return ret;
        }

        //
        //	end1  0 = p0, 1 = p1; end2  0 = p0, 1 = p1
        //
        private static bool FilletFromEnds(ref Point2D ll11, ref Point2D ll12, ref Point2D ll21, ref Point2D ll22,
                                            ref Point2D a1, ref Point2D a2, ref Point2D a3,
                                            int end1, int end2, double FilletRad)
        {
            // Fits a fillet of radius FilletRad between two lines and trims them to it; end1 and
            // end2 pick which endpoint of each line is kept (0 = p0, 1 = p1). Each line is shifted
            // by FilletRad toward the other line, and the shifted lines meet at the fillet center
            // cp. The feet p and q from cp onto the lines are the tangent points, returned as a1
            // and a3. Each line's moving end goes to its tangent point, or to the corner ip when a
            // foot parameter falls outside the tested bound, in which case both lines go to ip.
            bool ret = false;
            int ok = 0;
            Point2D ip = new Point2D();
            double arcdir1, arcdir2;
            Point2D perpvec = new Point2D();
            Point2D vecma = new Point2D();
            Point2D newlp1 = new Point2D();
            Point2D newlp2 = new Point2D();
            Point2D newlp21 = new Point2D();
            Point2D newlp22 = new Point2D();
            Point2D p = new Point2D();
            Point2D q = new Point2D();
            Point2D cp = new Point2D();
            Point2D ml1 = new Point2D();
            Point2D ml2 = new Point2D();
            Point2D ml3 = new Point2D();
            Point2D ml4 = new Point2D();
            Point2D vec = new Point2D();
            double pn;
            double qn;
            double rn;
            double sn;
            double t;
            double u;

            ml1 = new Point2D(ll11);
            ml2 = new Point2D(ll12);
            ml3 = new Point2D(ll21);
            ml4 = new Point2D(ll22);
            if (Math2D.LineIntersect(out ip, ml1, ml2, ml3, ml4,
                out pn, out qn))
            {
                if (end1 == 0)
                {
                    ml1 = new Point2D(ll11);
                }
                else
                {
                    ml1 = new Point2D(ll12);
                }
                ml2 = new Point2D(ip);
                if (end2 == 0)
                {
                    ml3 = new Point2D(ll21);
                }
                else
                {
                    ml3 = new Point2D(ll22);
                }
                ml4 = new Point2D(ip);
                //
                // determine the ARC direction
                //
                Math2D.NormPerp(out perpvec, ml1, ml2);
                vecma = ml3 - ip;
                double dt = Math2D.Dot(perpvec, vecma);
                double st = Math2D.Sign(dt);
                arcdir1 = st * FilletRad;
                //
                // determine the ARC direction
                //
                Point2D ddpp = perpvec * arcdir1;
                Math2D.NormPerp(out perpvec, ml3, ml4);
                vecma = ml1 - ip;
                dt = Math2D.Dot(perpvec, vecma);
                st = Math2D.Sign(dt);
                arcdir2 = st * FilletRad;
                // create a possible ARC center
                Point2D ddpp2 = perpvec * arcdir2;
                newlp1 = ml1 + ddpp;
                newlp2 = ml2 + ddpp;
                newlp21 = ml3 + ddpp2;
                newlp22 = ml4 + ddpp2;
                // Both shifted lines sit FilletRad from their originals, so their intersection is
                // the center of a circle tangent to both.
                if (Math2D.LineIntersect(out cp, newlp1, newlp2, newlp21, newlp22,
                    out rn, out sn))
                {
                    ret = true;
                    Math2D.DropPerpToLineWitht(out p, ml1, ml2, cp, out t);
                    Math2D.DropPerpToLineWitht(out q, ml3, ml4, cp, out u);
                    Math2D.NormPar(out vec, cp, ip);
                    // a2, the arc's third point, lies FilletRad from cp along the vector NormPar
                    // gives for cp and ip.
                    a1 = p;
                    a2 = cp + vec * FilletRad;
                    a3 = q;
                    // ll11, ll12, ll21 and ll22 are the caller's line points, rewritten through
                    // ref.
                    if (end1 == 0)
                    {
                        if (t < 0.0)
                        {
                            ok = 2;
                            ll12 = ip;
                        }
                        else
                        {
                            ll12 = p;
                        }
                    }
                    else
                    {
                        if (t > 1.0)
                        {
                            ok = 2;
                            ll11 = ip;
                        }
                        else
                        {
                            ll11 = p;
                        }
                    }
                    if (ok == 2)
                    {
                        if (end2 == 0)
                        {
                            ll22 = ip;
                        }
                        else
                        {
                            ll21 = ip;
                        }
                    }
                    else
                    {
                        if (end2 == 0)
                        {
                            if (u > 1.0)
                            {
                                ok = 2;
                                ll22 = ip;
                            }
                            else
                            {
                                ll22 = q;
                            }
                        }
                        else
                        {
                            if (u < 0.0)
                            {
                                ok = 2;
                                ll21 = ip;
                            }
                            else
                            {
                                ll21 = q;
                            }
                        }
                        if (ok == 2)
                        {
                            if (end1 == 0)
                            {
                                ll12 = ip;
                            }
                            else
                            {
                                ll11 = ip;
                            }
                        }
                    }
                }
            }
            return ret;
        }

        /// <summary>
        /// Fillets two lines. It finds their corner, decides which end of each line the pick keeps,
        /// and lets FilletFromEnds shift, meet and trim them. On success, newarcp0..newarcp2 hold
        /// the arc's start, third point and end, and the line outputs hold the trimmed lines.
        /// Parallel lines or a failed fit return false, with all arc outputs equal to l0p0 and the
        /// lines as given.
        /// </summary>
        public static bool ComputeFillet(Point2D l0p0, Point2D l0p1,
                                        Point2D pick0,
                                        Point2D l1p0, Point2D l1p1,
                                        Point2D pick1,
                                        double filletRad,
                                        out Point2D newl0p0, out Point2D newl0p1,
                                        out Point2D newarcp0, out Point2D newarcp1, out Point2D newarcp2,
                                        out Point2D newl1p0, out Point2D newl1p1)
        {
            bool ret = false;

            newl0p0 = new Point2D(l0p0);
            newl0p1 = new Point2D(l0p1);

            //
            // make new arc from l0 and l1 where:
            // oldarc0 = l0p0, arc0 = l0p1, arc1 = center
            // arc2 = l1p0, oldarc3 = l1p1
            //
            newarcp0 = new Point2D(l0p0);
            newarcp1 = new Point2D(l0p0);
            newarcp2 = new Point2D(l0p0);

            newl1p0 = new Point2D(l1p0);
            newl1p1 = new Point2D(l1p1);
            Point2D intersection = new Point2D();
            double i1 = 0.0;
            double i2 = 9.0;
            // Keep-end flags start at 1 (keep p1). An end touching the corner moves the keep to
            // the other end; otherwise the pick decides, giving flag 0 (keep p0) when it lies
            // between p0 and the corner.
            int e1 = 1;
            int e2 = 1;
            if (Math2D.LineIntersect(out intersection, l0p0, l0p1, l1p0, l1p1, out i1, out i2))
            {
                Double d1 = Math2D.Dist(l0p0, intersection);
                Double d2 = Math2D.Dist(l0p1, intersection);
                if (d1 < Constant.PARALLEL_EPS)
                {
                    e1 = 1;
                }
                else if (d2 < Constant.PARALLEL_EPS)
                {
                    e1 = 0;
                }
                else if (Math2D.ColinearBetween(l0p0, intersection, pick0, Constant.PARALLEL_EPS))
                {
                    e1 = 0;
                }

                d1 = Math2D.Dist(l1p0, intersection);
                d2 = Math2D.Dist(l1p1, intersection);
                if (d1 < Constant.PARALLEL_EPS)
                {
                    e2 = 1;
                }
                else if (d2 < Constant.PARALLEL_EPS)
                {
                    e2 = 0;
                }
                else if (Math2D.ColinearBetween(l1p0, intersection, pick1, Constant.PARALLEL_EPS))
                {
                    e2 = 0;
                }
                if (FilletFromEnds(ref newl0p0, ref newl0p1, ref newl1p0, ref newl1p1,
                                ref newarcp0, ref newarcp1, ref newarcp2, e1, e2, filletRad))
                {
                    ret = true;
                }
            }
            return ret;
        }
        //
        // a line extended to a parabola is tried on both ends
        //
        public static bool ExtendEntity(Entity pEToTrim, Point2D pick0,
                                        Entity pETrimTarget, Point2D pick1,
                                        out Entity pTrimmedEntity)
        {
            // Line-to-parabola extension has its own routine; every other pair goes to TrimEntity,
            // whose line cases also extend when the intersection lies beyond the line.
            if (pEToTrim.GetKind() == Constant.kM_LINE && pETrimTarget.GetKind() == Constant.kM_PARABOLA)
            {
                // used to maintain original line length:
                // test 'extended' line first
                return ExtendLineToParabola(pEToTrim, pick0, pETrimTarget, pick1, out pTrimmedEntity);
            }
            else
            {
                return TrimEntity(pEToTrim, pick0, pETrimTarget, pick1, out pTrimmedEntity);
            }
        }

        /// <summary>
        /// Extends a line to a parabola by stretching it to 25 times its length past one end and
        /// trimming that. If that fails, the stretch past the other end is tried. Example: line
        /// (0,0)–(1,0) is tried as (0,0)–(25,0), then as (−24,0)–(1,0). Other kind pairs return
        /// false.
        /// </summary>
        public static bool ExtendLineToParabola(Entity pEToTrimIn, Point2D pick0,
                                        Entity pETrimTarget, Point2D pick1,
                                        out Entity pTrimmedEntity)
        {
            pTrimmedEntity = null;
            if (pEToTrimIn.GetKind() == Constant.kM_LINE && pETrimTarget.GetKind() == Constant.kM_PARABOLA)
            {
                double fudgeFactor = 25.0;
                Point2D originalLineP0 = pEToTrimIn.GetPoint(0);
                Point2D originalLineP1 = pEToTrimIn.GetPoint(1);
                double distanceBetweenOriginalEnds = Math2D.Dist(originalLineP0, originalLineP1);
                double theStretchDistance = distanceBetweenOriginalEnds * fudgeFactor;
                Point2D P0 = Math2D.PolarPointFromBacksight(originalLineP1, originalLineP0, theStretchDistance, 0.0);
                Point2D P1 = Math2D.PolarPointFromBacksight(originalLineP0, originalLineP1, theStretchDistance, 0.0);
                // try to trim the start point
                Entity pETrimStart = pEToTrimIn.Clone();
                pETrimStart.SetPoint(0, originalLineP0);
                pETrimStart.SetPoint(1, P1);
                if (TrimEntity(pETrimStart, pick0, pETrimTarget, pick1, out pTrimmedEntity))
                {
                    return true;
                }
                else
                {
                    Entity pETrimEnd = pEToTrimIn.Clone();
                    pETrimEnd.SetPoint(0, P0);
                    pETrimEnd.SetPoint(1, originalLineP1);
                    if (TrimEntity(pETrimEnd, pick0, pETrimTarget, pick1, out pTrimmedEntity))
                    {
                        return true;
                    }
                    return false;
                }
            }
            return false;
        }

        /// <summary>
        /// Trims or extends pEToTrim to pETrimTarget and returns the result as a clone in
        /// pTrimmedEntity. Lines and arcs cut by lines, arcs or circles are solved in closed form,
        /// and a null target extends a line or arc toward pick1. Every other case, and any
        /// closed-form failure, falls back to the iterative intersection nearest pick0; the entity
        /// is then broken there and the piece on pick0's side is kept. In that fallback the result
        /// can be true while pTrimmedEntity is null, when Break fails or the piece is shorter than
        /// 0.001.
        /// </summary>
        public static bool TrimEntity(Entity pEToTrim, Point2D pick0,
                                        Entity pETrimTarget, Point2D pick1,
                                        out Entity pTrimmedEntity)
        {
            // trim entity 'pEToTrim' to 'pETrimTarget'
            // trim portion will be based on the original pick point on the trim target with respect
            // to the entity that will be trimmed.
            // pEToTrim cannot be NULL, if pTrimTarget is NULL then both pEToTrim and returning pTrimmedEntity
            // **must** have picks as a valid trim boundary
            Matrix submat = new Matrix();
            bool ret = false;
            pTrimmedEntity = null;
            Point2D t0 = new Point2D();
            Point2D t1 = new Point2D();
            Point2D t2 = new Point2D();


            if (pETrimTarget == null)
            {
                if (pEToTrim.GetKind() == Constant.kM_LINE)
                {
                    // Passing pick1 three times marks the target as collapsed onto the pick, which
                    // TrimLineToLine treats as extension to a perpendicular through pick1's foot.
                    ret = TrimLineToLine(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1),
                        pick0,
                        pick1, pick1, pick1,
                        out t0, out t1);
                }
                else if (pEToTrim.GetKind() == Constant.kM_ARC)
                {
                    ret = TrimArcToLine(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1), pEToTrim.GetPoint(2),
                        pick0,
                        pick1, pick1, pick1,
                        out t0, out t1, out t2);
                }
            }
            else if (pEToTrim.GetKind() == Constant.kM_LINE && pETrimTarget.GetKind() == Constant.kM_LINE)
            {
                ret = TrimLineToLine(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1),
                    pick0,
                    pETrimTarget.GetPoint(0), pETrimTarget.GetPoint(1),
                    pick1, out t0, out t1);
            }
            else if (pEToTrim.GetKind() == Constant.kM_LINE && pETrimTarget.GetKind() == Constant.kM_ARC)
            {
                ret = TrimLineToArc(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1),
                    pick0,
                    pETrimTarget.GetPoint(0), pETrimTarget.GetPoint(1), pETrimTarget.GetPoint(2),
                    pick1, out t0, out t1);
            }
            else if (pEToTrim.GetKind() == Constant.kM_LINE && pETrimTarget.GetKind() == Constant.kM_CIRCLE)
            {
                ret = TrimLineToCircle(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1),
                    pick0,
                    pETrimTarget.GetPoint(0), pETrimTarget.GetPoint(1),
                    pick1, out t0, out t1);
            }
            else if (pEToTrim.GetKind() == Constant.kM_ARC && pETrimTarget.GetKind() == Constant.kM_LINE)
            {
                ret = TrimArcToLine(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1), pEToTrim.GetPoint(2),
                       pick0,
                       pETrimTarget.GetPoint(0), pETrimTarget.GetPoint(1),
                       pick1, out t0, out t1, out t2);
            }
            else if (pEToTrim.GetKind() == Constant.kM_ARC && pETrimTarget.GetKind() == Constant.kM_ARC)
            {
                ret = TrimArcToArc(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1), pEToTrim.GetPoint(2),
                    pick0,
                    pETrimTarget.GetPoint(0), pETrimTarget.GetPoint(1), pETrimTarget.GetPoint(2),
                    pick1, out t0, out t1, out t2);
            }
            else if (pEToTrim.GetKind() == Constant.kM_ARC && pETrimTarget.GetKind() == Constant.kM_CIRCLE)
            {
                ret = TrimArcToCircle(pEToTrim.GetPoint(0), pEToTrim.GetPoint(1), pEToTrim.GetPoint(2),
                    pick0,
                    pETrimTarget.GetPoint(0), pETrimTarget.GetPoint(1), pick1,
                    out t0, out t1, out t2);
            }
            if (ret)
            {
                // The clone takes the solved points: two for a line, three for an arc.
                pTrimmedEntity = pEToTrim.Clone(submat);
                pTrimmedEntity.SetPoint(0, t0);
                pTrimmedEntity.SetPoint(1, t1);
                if (pTrimmedEntity.GetKind() == Constant.kM_ARC)
                {
                    pTrimmedEntity.SetPoint(2, t2);
                }
            }
            else
            {
                // try to solve with an iterative solution
                // return a single closest point
                //        

                double ab0 = 0.0;
                double ab1 = 1.0;
                double cd0 = 0.0;
                double cd1 = 1.0;
                Point2D vertex = new Point2D(0.0, 0.0);
                double intp0 = 0.0;
                double intp1 = 0.0;
                ret = GeomUtils.ComputeIterativeIntersection(pick0,
                                                             ab0, ab1,
                                                             cd0, cd1,
                                                             ref pEToTrim, ref pETrimTarget,
                                                             ref vertex,
                                                             ref intp0,
                                                             ref intp1);
                if (ret)
                {
                    Point2D aip = new Point2D();
                    double t = 0.0;
                    ret = pEToTrim.DropPointToEntity(ref aip, ref t, pick0);
                    if (ret)
                    {
                        Entity p0 = null;
                        Entity p1 = null;
                        // Breaks at the first entity's parameter for the crossing; the piece whose
                        // parameter range holds pick0's parameter t is kept.
                        if (pEToTrim.Break(out p0, out p1, intp0))
                        {
                            if (p0 != null && p1 != null)
                            {
                                // A t between 0 and the crossing parameter selects the first
                                // piece; anything else selects the second.
                                if (0.0 <= t && t <= intp0)
                                {
                                    pTrimmedEntity = p0.Clone();
                                }
                                else
                                {
                                    pTrimmedEntity = p1.Clone();
                                }
                                if (pTrimmedEntity.GetLength() < 0.001)
                                {
                                    pTrimmedEntity = null;
                                }
                            }
                        }
                    }
                }
            }

            return ret;
        }
        private static Int32 FindClosestEntity(Int32 startHere, ref EntList Objs, out double returnMinDist)
        {
            returnMinDist = 1.0e+36;
            int r = startHere;
            double d0 = 1.0e+36;
            int cnt = Objs.Count;
            Point2D start = new Point2D();
            Point2D end = new Point2D();
            Point2D lastPoint = Objs[startHere].GetLastPoint();
            for (int i = startHere + 1; i < cnt && d0 > 0.0001; ++i)
            {
                start = Objs[i].GetFirstPoint();
                end = Objs[i].GetLastPoint();

                double dist_s = Math2D.Dist(lastPoint, start);
                double dist_e = Math2D.Dist(lastPoint, end);

                if (dist_s < d0 || dist_e < d0)
                {
                    r = i;
                    d0 = dist_s;
                    if (dist_e < d0)
                    {
                        Objs[i].ReversePoints();
                        d0 = dist_e;
                        start = Objs[i].GetFirstPoint();
                        end = Objs[i].GetLastPoint();
                    }
                }
            }
            returnMinDist = d0;
            return r;
        }
        public static double sqr(double d)
        {
            return d * d;
        }
        private static bool TrimLineToLine(Point2D lineBeingTrimmedP0, Point2D lineBeingTrimmedP1,
                                            Point2D pick0,
                                            Point2D trimToLineP0, Point2D trimToLineP1,
                                            Point2D pick1,
                                            out Point2D trimmedLineP0, out Point2D trimmedLineP1)
        {
            trimmedLineP0 = new Point2D(lineBeingTrimmedP0);
            trimmedLineP1 = new Point2D(lineBeingTrimmedP1);

            bool ret = false;
            //
            // in order to 'extend' a line, the point values for trimToLine
            // must be the same
            //
            bool extending = false;
            if (Math2D.Point2DEqual(trimToLineP0, trimToLineP1, Constant.PARALLEL_EPS) &&
                Math2D.Point2DEqual(trimToLineP1, pick1, Constant.PARALLEL_EPS))
            {
                extending = true;
            }
            Point2D theOther0 = new Point2D();
            Point2D theOther1 = new Point2D();
            if (extending)
            {
                Point2D pOutOfLine = new Point2D();
                Math2D.DropPointToLine(out pOutOfLine, lineBeingTrimmedP0, lineBeingTrimmedP1, pick1);
                theOther0 = Math2D.PolarPointFromBacksight(pOutOfLine, lineBeingTrimmedP1, 10.0, -Math.PI / 2.0);
                theOther1 = Math2D.PolarPointFromBacksight(pOutOfLine, lineBeingTrimmedP1, 10.0, Math.PI / 2.0);
            }
            else
            {
                theOther0 = new Point2D(trimToLineP0);
                theOther1 = new Point2D(trimToLineP1);
            }

            Point2D intp = new Point2D();
            double ab0 = 0.0;
            double ab1 = 0.0;
            if (Math2D.LineIntersect(out intp, lineBeingTrimmedP0, lineBeingTrimmedP1, theOther0, theOther1,
                                     out ab0, out ab1))
            {
                Point2D aip = new Point2D();
                if (Math2D.DropPointToLine(out aip, lineBeingTrimmedP0, lineBeingTrimmedP1, pick0))
                {
                    ret = true;
                    if (Math2D.ColinearBetween(intp, lineBeingTrimmedP0, aip, Constant.PARALLEL_EPS))
                    {
                        trimmedLineP0 = new Point2D(intp);
                        trimmedLineP1 = new Point2D(lineBeingTrimmedP0);
                    }
                    else if (Math2D.ColinearBetween(intp, lineBeingTrimmedP1, aip, Constant.PARALLEL_EPS))
                    {
                        trimmedLineP0 = new Point2D(intp);
                        trimmedLineP1 = new Point2D(lineBeingTrimmedP1);
                    }
                }
                else
                {
                    ret = false;
                }
            }
            else
            {
                ret = false;
            }
            return ret;
        }
        private static bool TrimLineToArc(Point2D lineBeingTrimmedP0, Point2D lineBeingTrimmedP1,
                                        Point2D pick0,
                                        Point2D trimToArcP0, Point2D trimToArcP1, Point2D trimToArcP2,
                                        Point2D pick1,
                                        out Point2D trimmedLineP0, out Point2D trimmedLineP1)
        {
            trimmedLineP0 = new Point2D();
            trimmedLineP1 = new Point2D();

            bool ret = false;
            //
            // if arc points are identical, then you should extend the line
            // to find the closest intersect... this is the same as the line test...
            //
            if (Math2D.Point2DEqual(trimToArcP0, trimToArcP1, Constant.PARALLEL_EPS) &&
                Math2D.Point2DEqual(trimToArcP1, trimToArcP2, Constant.PARALLEL_EPS) &&
                Math2D.Point2DEqual(trimToArcP2, pick1, Constant.PARALLEL_EPS))
            {
                // extended line...
                return TrimLineToLine(lineBeingTrimmedP0, lineBeingTrimmedP1,
                                        pick0,
                                        pick1, pick1, pick1,
                                        out trimmedLineP0, out trimmedLineP1);
            }

            trimmedLineP0 = new Point2D(lineBeingTrimmedP0);
            trimmedLineP1 = new Point2D(lineBeingTrimmedP1);
            Point2D zp0 = new Point2D(trimToArcP0);
            Point2D zp1 = new Point2D(trimToArcP1);
            Point2D zp2 = new Point2D(trimToArcP2);
            Point2D acp = new Point2D();
            if (Math2D.ArcCenter(out acp, zp0, zp1, zp2))
            {
                double arcRadius = Math2D.Dist(acp, zp0);
                Point2D p0 = new Point2D(lineBeingTrimmedP0);
                Point2D p1 = new Point2D(lineBeingTrimmedP1);
                Point2D cpoint = new Point2D(acp);
                Point2D rad = new Point2D(zp0);
                Point2D i0 = new Point2D();
                Point2D i1 = new Point2D();
                if (Math2D.LineCircleIntersect(out i0, out i1, p0, p1, cpoint, rad))
                {
                    Point2D imt = Math2D.EuclidianCloser(pick1, i0, i1);
                    Point2D aip = new Point2D();
                    if (Math2D.DropPointToLine(out aip, p0, p1, pick0))
                    {
                        ret = true;
                        if (Math2D.ColinearBetween(imt, p0, aip, Constant.PARALLEL_EPS))
                        {
                            trimmedLineP0 = new Point2D(imt);
                            trimmedLineP1 = new Point2D(p0);
                        }
                        else if (Math2D.ColinearBetween(imt, p1, aip, Constant.PARALLEL_EPS))
                        {
                            trimmedLineP0 = new Point2D(imt);
                            trimmedLineP1 = new Point2D(p1);
                        }
                    }
                }
                else
                {
                    ret = false;
                }
            }
            else
            {
                ret = false;
            }
            return ret;
        }
        private static bool TrimLineToCircle(Point2D lineBeingTrimmedP0, Point2D lineBeingTrimmedP1,
                                        Point2D pick0,
                                        Point2D trimToCircleP0, Point2D trimToCircleP1,
                                        Point2D pick1,
                                        out Point2D trimmedLineP0, out Point2D trimmedLineP1)
        {
            bool ret = false;
            if (Math2D.Point2DEqual(trimToCircleP0, trimToCircleP1, Constant.PARALLEL_EPS) &&
                Math2D.Point2DEqual(trimToCircleP1, pick1, Constant.PARALLEL_EPS))
            {
                ret = TrimLineToLine(lineBeingTrimmedP0, lineBeingTrimmedP1,
                                      pick0,
                                        pick1, pick1, pick1,
                                        out trimmedLineP0, out trimmedLineP1);
            }
            else
            {
                trimmedLineP0 = new Point2D(lineBeingTrimmedP0);
                trimmedLineP1 = new Point2D(lineBeingTrimmedP1);
                Point2D ab = new Point2D(trimToCircleP0);
                double z = Math2D.Dist(ab, trimToCircleP0);
                Point2D p0 = new Point2D(lineBeingTrimmedP0);
                Point2D p1 = new Point2D(lineBeingTrimmedP1);
                Point2D cpoint = new Point2D(ab);
                Point2D rad = new Point2D(trimToCircleP1);
                Point2D i0 = new Point2D();
                Point2D i1 = new Point2D();
                if (Math2D.LineCircleIntersect(out i0, out i1, p0, p1, cpoint, rad))
                {
                    Point2D imt = Math2D.EuclidianCloser(pick1, i0, i1);
                    Point2D aip = new Point2D();
                    if (Math2D.DropPointToLine(out aip, p0, p1, pick0))
                    {
                        ret = true;
                        if (Math2D.ColinearBetween(imt, p0, aip, Constant.PARALLEL_EPS))
                        {
                            trimmedLineP0 = new Point2D(imt);
                            trimmedLineP1 = new Point2D(p0);
                        }
                        else if (Math2D.ColinearBetween(imt, p1, aip, Constant.PARALLEL_EPS))
                        {
                            trimmedLineP0 = new Point2D(imt);
                            trimmedLineP1 = new Point2D(p1);
                        }
                    }
                }
                else
                {
                    ret = false;
                }
            }
            return ret;
        }
        private static bool TrimArc(ref Point2D cp,
                                     ref Point2D p0, ref Point2D p1, ref Point2D p2,
                                    Point2D arcpickIn,
                                    Point2D int0, Point2D int1, Point2D targetpickIn)
        {
            // we want to find the last + first point
            // side of the arc to drop the pick point to     

            double rad0 = Math2D.Dist(cp, p0);
            double st = 0.0;
            double et = 0.0;
            Math2D.ComputeArcStartAndSpanAngles(out st, out et, cp, p0, p1, p2);
            p0 = Math2D.PolarPoint(cp, rad0, st);
            p1 = Math2D.PolarPoint(cp, rad0, st + 0.5 * et);
            p2 = Math2D.PolarPoint(cp, rad0, st + et);



            Point2D iptrimto = Math2D.EuclidianCloser(targetpickIn, int0, int1);
            Point2D pp0 = new Point2D();
            Math2D.DropPointToCircle(out pp0, cp, p0, arcpickIn);
            bool b0 = Math2D.PointOnArc(cp, p0, p1, p2, iptrimto);
            double startangle = Math2D.StdAngle(cp, iptrimto);
            startangle = startangle - st;
            if (startangle < 0.0)
            {
                startangle = startangle + Constant.TWOPI;
            }
            Point2D p00 = Math2D.PolarPoint(cp, rad0, st);
            Point2D p11 = Math2D.PolarPoint(cp, rad0, st + startangle * 0.5);
            Point2D p22 = Math2D.PolarPoint(cp, rad0, st + startangle * 1.0);
            // second set
            double startangle2 = st + et;
            if (startangle2 > Constant.TWOPI)
            {
                startangle2 = startangle2 - Constant.TWOPI;
            }
            double endangle = Math2D.StdAngle(cp, iptrimto);
            endangle = endangle - startangle2;
            if (endangle > 0.0)
            {
                endangle = endangle - Constant.TWOPI;
            }
            Point2D p01 = Math2D.PolarPoint(cp, rad0, startangle2);
            Point2D p12 = Math2D.PolarPoint(cp, rad0, startangle2 + endangle * 0.5);
            Point2D p23 = Math2D.PolarPoint(cp, rad0, startangle2 + endangle * 1.0);
            if (b0)
            {
                bool b1 = Math2D.PointOnArc(cp, p00, p11, p22, pp0);
                bool b2 = Math2D.PointOnArc(cp, p01, p12, p23, pp0);
                if (b1)
                {
                    p0 = new Point2D(p00);
                    p1 = new Point2D(p11);
                    p2 = new Point2D(p22);
                }
                else if (b2)
                {
                    p0 = new Point2D(p01);
                    p1 = new Point2D(p12);
                    p2 = new Point2D(p23);
                }
            }
            else
            {
                double r1 = Math2D.Dist(pp0, p0);
                double r2 = Math2D.Dist(pp0, p2);
                if (r1 > r2)
                {
                    p0 = new Point2D(p00);
                    p1 = new Point2D(p11);
                    p2 = new Point2D(p22);
                }
                else
                {
                    p0 = new Point2D(p01);
                    p1 = new Point2D(p12);
                    p2 = new Point2D(p23);
                }
            }
            return true;
        }
        private static bool TrimArcToLine(Point2D arcBeingTrimmedP0, Point2D arcBeingTrimmedP1, Point2D arcBeingTrimmedP2,
                                          Point2D pick0,
                                       Point2D trimToLineP0, Point2D trimToLineP1,
                                       Point2D pick1,
                                       out Point2D trimmedArcP0, out Point2D trimmedArcP1, out Point2D trimmedArcP2)
        {
            bool ret = false;
            trimmedArcP0 = new Point2D(arcBeingTrimmedP0);
            trimmedArcP1 = new Point2D(arcBeingTrimmedP1);
            trimmedArcP2 = new Point2D(arcBeingTrimmedP2);
            bool good = false;
            Point2D ji = new Point2D(arcBeingTrimmedP0);
            Point2D jm = new Point2D(arcBeingTrimmedP1);
            Point2D jj = new Point2D(arcBeingTrimmedP2);
            Point2D ccp = new Point2D();
            Point2D ip0 = new Point2D();
            Point2D ip1 = new Point2D();
            if (Math2D.ArcCenter(out ccp, ji, jm, jj))
            {
                double radi = Math2D.Dist(ccp, ji);
                // PARALLEL case
                if (Math2D.Point2DEqual(trimToLineP0, trimToLineP1, Constant.PARALLEL_EPS) &&
                    Math2D.Point2DEqual(trimToLineP1, pick1, Constant.PARALLEL_EPS))
                {
                    ip0 = Math2D.PolarPointFromBacksight(ccp, trimToLineP0, radi, 0.0);
                    ip1 = Math2D.PolarPointFromBacksight(ccp, trimToLineP1, radi, Math.PI);
                    good = true;
                }
                else if (Math2D.LineCircleIntersect(out ip0, out ip1,
                                                trimToLineP0, trimToLineP1, ccp, ji))
                {
                    good = true;
                }
                else
                {
                    ret = false;
                    good = false;
                }
                if (good)
                {
                    if (TrimArc(ref ccp, ref ji, ref jm, ref jj,
                        pick0, ip0, ip1, pick1))
                    {
                        ret = true;
                        trimmedArcP0 = new Point2D(ji);
                        trimmedArcP1 = new Point2D(jm);
                        trimmedArcP2 = new Point2D(jj);
                    }
                }
            }
            return ret;
        }
        private static bool TrimArcToCircle(Point2D arcBeingTrimmedP0, Point2D arcBeingTrimmedP1, Point2D arcBeingTrimmedP2,
                                          Point2D pick0,
                                       Point2D trimToCircleP0, Point2D trimToCircleP1,
                                       Point2D pick1,
                                       out Point2D trimmedArcP0, out Point2D trimmedArcP1, out Point2D trimmedArcP2)
        {
            bool ret = false;
            trimmedArcP0 = new Point2D(arcBeingTrimmedP0);
            trimmedArcP1 = new Point2D(arcBeingTrimmedP1);
            trimmedArcP2 = new Point2D(arcBeingTrimmedP2);
            bool good = false;
            Point2D ji = new Point2D(arcBeingTrimmedP0);
            Point2D jm = new Point2D(arcBeingTrimmedP1);
            Point2D jj = new Point2D(arcBeingTrimmedP2);
            Point2D ccp = new Point2D();
            Point2D ip0 = new Point2D();
            Point2D ip1 = new Point2D();
            if (Math2D.ArcCenter(out ccp, ji, jm, jj))
            {
                double radi = Math2D.Dist(ccp, ji);
                // PARALLEL case
                if (Math2D.Point2DEqual(trimToCircleP0, trimToCircleP1, Constant.PARALLEL_EPS) &&
                    Math2D.Point2DEqual(trimToCircleP1, pick1, Constant.PARALLEL_EPS))
                {
                    ip0 = Math2D.PolarPointFromBacksight(ccp, trimToCircleP0, radi, 0.0);
                    ip1 = Math2D.PolarPointFromBacksight(ccp, trimToCircleP1, radi, Math.PI);
                    good = true;
                }
                else if (Math2D.CircleCircleIntersect(out ip0, out ip1, trimToCircleP0,
                                                      trimToCircleP1, ccp, ji))
                {
                    good = true;
                }
                else
                {
                    ret = false;
                }
                if (good)
                {
                    if (TrimArc(ref ccp, ref ji, ref jm, ref jj,
                        pick0, ip0, ip1, pick1))
                    {
                        ret = true;
                        trimmedArcP0 = new Point2D(ji);
                        trimmedArcP1 = new Point2D(jm);
                        trimmedArcP2 = new Point2D(jj);
                    }
                }
            }
            return ret;
        }
        private static bool TrimArcToArc(Point2D arcBeingTrimmedP0, Point2D arcBeingTrimmedP1, Point2D arcBeingTrimmedP2,
                                            Point2D pick0,
                                         Point2D trimToArcP0, Point2D trimToArcP1, Point2D trimToArcP2,
                                         Point2D pick1,
                                         out Point2D trimmedArcP0, out Point2D trimmedArcP1, out Point2D trimmedArcP2)
        {
            bool ret = false;
            trimmedArcP0 = new Point2D(arcBeingTrimmedP0);
            trimmedArcP1 = new Point2D(arcBeingTrimmedP1);
            trimmedArcP2 = new Point2D(arcBeingTrimmedP2);
            Point2D q = new Point2D();
            if (Math2D.ArcCenter(out q, trimToArcP0, trimToArcP1, trimToArcP2))
            {
                ret = TrimArcToCircle(arcBeingTrimmedP0, arcBeingTrimmedP1, arcBeingTrimmedP2,
                                pick0, q, trimToArcP0, pick1,
                                out trimmedArcP0, out trimmedArcP1, out trimmedArcP2);
            }
            return ret;
        }
        public static Int32 SortEntities(ref EntList A, double Epsilon)
        {
            Int32 ret = 0;
            Int32 cnt = A.Count;
            if (cnt > 0)
            {
                Int32 end = ChainLinkEntities(startHere: 0, Objs: ref A, Epsilon);
                ret = 1;
                while (end + 1 < cnt)
                {
                    end = ChainLinkEntities(startHere: end + 1, Objs: ref A, Epsilon);
                    ret++;
                }
            }
            return ret;
        }
    }
}
