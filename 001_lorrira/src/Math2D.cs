/*
 * Plane-geometry helpers on Point2D values: projecting points onto lines and circles, intersecting
 * lines, segments, circles and arcs, measuring angles, and computing polygon area, centroid and
 * quadratic curve length. An arc is given by a center and three points p0, p1, p2, with radius |cp
 * - p0|. StdAngle and AngularBetween carry all of the arc logic: ComputeArcStartAndSpanAngles
 * picks the counterclockwise sweep that contains p1, and PointOnArc tests a point's radius and
 * then its angle against that sweep. The intersection routines first find candidates on the whole
 * line or circle, then filter them with PointOnArc or the ColinearBetween box test. The class
 * keeps no state, and most routines fill their out points with a fallback even when they return
 * false.
 */
namespace lorrira
{
    using System;
    using System.Drawing;

    public class Math2D
    {
        public const double EPSILON = 0.0001;
        public const double EPSILON1 = 0.1;
        public const double EPSILON2 = 0.01;
        public const double EPSILON3 = 0.001;
        public const double EPSILON4 = 0.0001;
        public const double EPSILON5 = 1E-05;
        public const double EPSILON6 = 1E-06;
        public const double EPSILON7 = 1E-07;
        public const double EPSILON8 = 1E-08;
        public const double EPSILON_EQUAL = 1E-05;
        public const double HALFPI = 1.5707963267948966;
        public const double PIover2 = HALFPI;
        public const double MAXREAL = 1E+36;
        public const double PI = 3.141592653589793;
        public const double PRECISION_LIMIT = 1E-15;
        /// <summary>
        /// Used by AngularBetween to wrap angle differences back into range after subtracting the
        /// start angle.
        /// </summary>
        public const double TWOPI = 6.283185307179586;

        public static bool DoubleEqual(double d1, double d2)
        {
            // Absolute tolerance with no scaling by magnitude, so 1.0 and 1.0000005 compare equal
            // while 1.0 and 1.000002 do not.
            return (Math.Abs((double) (d1 - d2)) < 1E-06);
        }

        /// <summary>
        /// Projects drop radially onto the circle through p0 around cp, then reports whether that
        /// projection lies on the arc p0-p1-p2; computedp holds the projection even when the result
        /// is false.
        /// </summary>
        public static bool DropPointToArc(out Point2D computedp, Point2D cp, Point2D p0, Point2D p1, Point2D p2, Point2D drop)
        {
            if (!DropPointToCircle(out computedp, cp, p0, drop))
            {
                return true;
            }
            return PointOnArc(cp, p0, p1, p2, computedp);
        }

        /// <summary>
        /// Foot of the perpendicular from drop onto line p0-p1, found by subtracting the component
        /// of (drop - p1) along the normal a. Returns whether the foot lies between p0 and p1.
        /// Coincident end points are rejected as degenerate.
        /// </summary>
        public static bool DropPointToLine(out Point2D computedp, Point2D p0, Point2D p1, Point2D drop)
        {
            // Equal end points give no direction to project onto, so the output is a copy of p0
            // and the result is false.
            if (ReferenceEquals(p0, p1) || ((p0.x == p1.x) && (p0.y == p1.y)))
            {
                computedp = new Point2D(p0);
                return false;
            }
            Point2D a = new Point2D();
            Point2D B = new Point2D();
            Point2D d = new Point2D();
            B.x = p0.x - p1.x;
            B.y = p0.y - p1.y;
            // a is the segment direction rotated a quarter turn, so it is normal to the line.
            a.x = -B.y;
            a.y = B.x;
            // a·(drop - p1) / |a|² is the signed number of normals separating drop from the line;
            // e.g. p0=(0,0), p1=(10,0), drop=(3,4) gives a=(0,-10), num=-40/100=-0.4, d=(0,4) and
            // the foot (3,0).
            double num = -DotProduct(a, p1) + DotProduct(a, drop);
            double num2 = DotProduct(a, a);
            num /= num2;
            d = a;
            d.x *= num;
            d.y *= num;
            computedp = new Point2D(drop.x - d.x, drop.y - d.y);
            // The between test is a bounding box check, so the foot of a point beyond either end
            // gives false.
            return ColinearBetween(p0, p1, computedp, 0.0001);
        }

        /// <summary>
        /// Same projection with a caller-supplied tolerance for the between test and no
        /// coincident-point guard.
        /// </summary>
        public static bool DropPointToLine(out Point2D computedp, Point2D p0, Point2D p1, Point2D drop, double eps)
        {
            // Preset so computedp is assigned on every path, including when a step throws before
            // the foot is computed.
            computedp = new Point2D(p0);
            try
            {
                Point2D v = new Point2D();
                Point2D p = new Point2D();
                p.x = p0.x - p1.x;
                p.y = p0.y - p1.y;
                v.x = -p.y;
                v.y = p.x;
                double num = -DotProduct(v, p1) + DotProduct(v, drop);
                double num2 = DotProduct(v, v);
                num /= num2;
                p = v;
                p.x *= num;
                p.y *= num;
                computedp = new Point2D(drop.x - p.x, drop.y - p.y);
                return ColinearBetween(p0, p1, computedp, eps);
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Projects onto the infinite line through p0 and p1; the result is false only if a step
        /// throws.
        /// </summary>
        public static bool DropPointToLineNoBetweenTest(out Point2D computedp, Point2D p0, Point2D p1, Point2D drop)
        {
            computedp = new Point2D(p0);
            try
            {
                Point2D v = new Point2D();
                Point2D p = new Point2D();
                p.x = p0.x - p1.x;
                p.y = p0.y - p1.y;
                v.x = -p.y;
                v.y = p.x;
                double num = -DotProduct(v, p1) + DotProduct(v, drop);
                double num2 = DotProduct(v, v);
                num /= num2;
                p = v;
                p.x *= num;
                p.y *= num;
                computedp = new Point2D(drop.x - p.x, drop.y - p.y);
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Finds the foot by intersecting the line l1-l2 with a second line through p1 along the
        /// unit normal of l1-l2. When l1 equals l2 the normal is zero, LineIntersect sees parallel
        /// lines, and x becomes a copy of l1.
        /// </summary>
        public static void DropPerpToLine(out Point2D x, Point2D l1, Point2D l2, Point2D p1)
        {
            double num;
            double num2;
            Point2D B = new Point2D();
            Point2D point = new Point2D();
            Point2D point2 = new Point2D();
            NormPerp(out B, l1, l2);
            point = new Point2D(p1);
            point2.x = point.x + B.x;
            point2.y = point.y + B.y;
            LineIntersect(out x, l1, l2, point, point2, out num, out num2);
        }

        /// <summary>
        /// As DropPerpToLine, but also returns wt, the parameter of the foot along l1 to l2: 0 at
        /// l1, 1 at l2, outside that range beyond the ends.
        /// </summary>
        public static void DropPerpToLineWitht(out Point2D x, Point2D l1, Point2D l2, Point2D p1, out double wt)
        {
            double num;
            Point2D B = new Point2D();
            Point2D point = new Point2D();
            Point2D point2 = new Point2D();
            NormPerp(out B, l1, l2);
            point = p1;
            point2.x = point.x + B.x;
            point2.y = point.y + B.y;
            LineIntersect(out x, l1, l2, point, point2, out wt, out num);
        }

        public static double DotProduct(Point2D p0, Point2D p1)
        {
            return ((p0.x * p1.x) + (p0.y * p1.y));
        }

        public static double Sqr(double d)
        {
            return (d * d);
        }

        /// <summary>
        /// Ties return tp1; the result is a new Point2D built from the chosen input.
        /// </summary>
        public static Point2D EuclidianFarther(Point2D p, Point2D tp0, Point2D tp1)
        {
            if (Dist(p, tp0) > Dist(p, tp1))
            {
                return new Point2D(tp0);
            }
            return new Point2D(tp1);
        }

        /// <summary>
        /// Ties also return tp1 here, because the test is strict.
        /// </summary>
        public static Point2D EuclidianCloser(Point2D p, Point2D tp0, Point2D tp1)
        {
            if (Dist(p, tp0) < Dist(p, tp1))
            {
                return new Point2D(tp0);
            }
            return new Point2D(tp1);
        }

        public static void Swap(ref int i, ref int j)
        {
            int num = i;
            i = j;
            j = num;
        }

        public static void Swap(ref double d0, ref double d1)
        {
            double num = d0;
            d0 = d1;
            d1 = num;
        }

        public static void Swap(ref Entity e0, ref Entity e1)
        {
            Entity entity = e0;
            e0 = e1;
            e1 = entity;
        }

        /// <summary>
        /// Both refs end up holding new Point2D instances built from the other argument rather than
        /// the original objects.
        /// </summary>
        public static void Swap(ref Point2D p0, ref Point2D p1)
        {
            Point2D point = new Point2D(p0);
            Point2D point2 = new Point2D(p1);
            p0 = point2;
            p1 = point;
        }

        /// <summary>
        /// Unit direction from p1 to p2. When the length is 0.0001 or less the raw difference is
        /// returned unscaled, which is (0,0) for coincident points.
        /// </summary>
        public static void NormPar(out Point2D n, Point2D p1, Point2D p2)
        {
            n = new Point2D();
            double num = 1.0;
            Point2D point = new Point2D();
            point.x = p2.x - p1.x;
            point.y = p2.y - p1.y;
            n.x = point.x;
            n.y = point.y;
            num = Math.Sqrt((n.x * n.x) + (n.y * n.y));
            if (num > 0.0001)
            {
                n.x /= num;
                n.y /= num;
            }
        }

        /// <summary>
        /// Unit normal turned counterclockwise from p1 to p2, e.g. p1=(0,0), p2=(2,0) gives (0,1).
        /// Short vectors stay unscaled, as in NormPar.
        /// </summary>
        public static void NormPerp(out Point2D n, Point2D p1, Point2D p2)
        {
            n = new Point2D();
            double num = 1.0;
            Point2D point = new Point2D();
            point.x = p2.x - p1.x;
            point.y = p2.y - p1.y;
            n.x = -point.y;
            n.y = point.x;
            num = Math.Sqrt((n.x * n.x) + (n.y * n.y));
            if (num > 0.0001)
            {
                n.x /= num;
                n.y /= num;
            }
        }

        public static double DegToRad(double a)
        {
            return ((3.1415926535897931 * a) / 180.0);
        }

        public static double RadToDeg(double a)
        {
            return (180.0 * (a / 3.1415926535897931));
        }

        public static Point2D MidPoint(Point2D p0, Point2D p1)
        {
            return new Point2D {
                x = (p0.x + p1.x) * 0.5,
                y = (p0.y + p1.y) * 0.5
            };
        }

        public static System.Drawing.Point MidPoint(System.Drawing.Point p0In, System.Drawing.Point p1In)
        {
            Point2D point = new Point2D(p0In);
            Point2D point2 = new Point2D(p1In);
            Point2D point3 = MidPoint(point, point2);
            // The casts truncate toward zero, e.g. (0,0) and (3,5) give (1.5,2.5), which becomes
            // (1,2), and -1.5 becomes -1.
            return new System.Drawing.Point((int) point3.x, (int) point3.y);
        }

        /// <summary>
        /// Length of p0 taken as a vector from the origin.
        /// </summary>
        public static double Dist(Point2D p0)
        {
            double num = p0.x;
            double num2 = p0.y;
            return Math.Sqrt((num * num) + (num2 * num2));
        }

        public static double Dist(Point2D p0, Point2D p1)
        {
            double num = p1.x - p0.x;
            double num2 = p1.y - p0.y;
            return Math.Sqrt((num * num) + (num2 * num2));
        }

        /// <summary>
        /// Circumcenter of three points: the center c satisfies u·c = u·mid(p1,p2) and w·c =
        /// w·mid(p2,p3), with u and w the unit chord directions, solved by Cramer's rule. It
        /// returns false with cp=(0,0) when either chord is shorter than 0.0001 or the chords are
        /// parallel, so callers must check the result, because (0,0) can also be a real center.
        /// </summary>
        public static bool ArcCenter(out Point2D cp, Point2D p1, Point2D p2, Point2D p3)
        {
            cp = new Point2D(0.0, 0.0);
            double num = Dist(p2, p1);
            if (Math.Abs(num) < 0.0001)
            {
                return false;
            }
            Point2D point = (p2 - p1) / num;
            double num2 = Dist(p3, p2);
            if (Math.Abs(num2) < 0.0001)
            {
                return false;
            }
            Point2D point2 = (p3 - p2) / num2;
            // u·p1 + |p1p2|/2 equals u·midpoint; for p1=(1,0), p2=(0,1), p3=(-1,0) both right-hand
            // sides are 0 and the determinant is 1, giving cp=(0,0).
            double num3 = (num * 0.5) + ((p1.x * point.x) + (p1.y * point.y));
            double num4 = (num2 * 0.5) + ((p2.x * point2.x) + (p2.y * point2.y));
            // Cross product of the unit chord directions; near zero means the three points are
            // collinear.
            double num5 = (point.x * point2.y) - (point.y * point2.x);
            if (Math.Abs(num5) < 0.0001)
            {
                return false;
            }
            cp.x = ((point2.y * num3) - (point.y * num4)) / num5;
            num5 = (point.x * point2.y) - (point.y * point2.x);
            if (Math.Abs(num5) < 0.0001)
            {
                return false;
            }
            cp.y = ((point.x * num4) - (point2.x * num3)) / num5;
            return true;
        }

        /// <summary>
        /// Tests only that testp lies strictly inside the bounding box of p0 and p1 grown by
        /// epsilon on each axis, in either point order; it does not measure distance from the line,
        /// so callers pass points already on it. E.g. p0=(0,0), p1=(10,0), epsilon 0.0001:
        /// (5,0.00005) passes, (10.0002,0) fails.
        /// </summary>
        public static bool ColinearBetween(Point2D p0, Point2D p1, Point2D testp, double epsilon)
        {
            // First assumes p0 is the lower end on x; if that interval fails, the else branch
            // tries the reversed interval from p1 to p0.
            bool flag2 = (p0.x - epsilon) < testp.x;
            if ((testp.x >= (p1.x + epsilon)) || !flag2)
            {
                bool flag4;
                if ((p1.x - epsilon) >= testp.x)
                {
                    flag4 = false;
                }
                else
                {
                    flag4 = testp.x < (p0.x + epsilon);
                }
                flag2 = flag4;
            }
            if (!flag2)
            {
                return false;
            }
            bool flag3 = (p0.y - epsilon) < testp.y;
            if ((testp.y >= (p1.y + epsilon)) || !flag3)
            {
                bool flag5;
                if ((p1.y - epsilon) >= testp.y)
                {
                    flag5 = false;
                }
                else
                {
                    flag5 = testp.y < (p0.y + epsilon);
                }
                flag3 = flag5;
            }
            return (flag2 & flag3);
        }

        /// <summary>
        /// Direction of p1 to p2 in radians, counterclockwise from +x, in [0, 2π). A dx below
        /// 0.0001 snaps to exactly π/2 or 3π/2, and coincident points give 0.
        /// </summary>
        public static double StdAngle(Point2D p1, Point2D p2)
        {
            double num = 0.0;
            double num2 = 0.0;
            double num3 = 0.0;
            num = p2.x - p1.x;
            num2 = p2.y - p1.y;
            if (Math.Abs(num) < 0.0001)
            {
                if (Math.Abs(num2) < 0.0001)
                {
                    num3 = 0.0;
                }
                else if (num2 < 0.0)
                {
                    num3 = 4.71238898038469;
                }
                else
                {
                    num3 = 1.5707963267948966;
                }
            }
            else
            {
                // Atan only covers (-π/2, π/2); dx<0 adds π and a remaining negative adds 2π, e.g.
                // dx=-1, dy=-1 gives π/4+π=5π/4, and dx=1, dy=-1 gives -π/4+2π=7π/4.
                num3 = Math.Atan(num2 / num);
                if (num < 0.0)
                {
                    num3 += 3.1415926535897931;
                }
                if (num3 < 0.0)
                {
                    num3 += 6.283185307179586;
                }
            }
            return num3;
        }

        /// <summary>
        /// ang is measured counterclockwise from the direction startp to bsp, so ang 0 lands on the
        /// ray toward bsp and ang π on the opposite ray.
        /// </summary>
        public static Point2D PolarPointFromBacksight(Point2D startp, Point2D bsp, double dist, double ang)
        {
            return PolarPoint(startp, dist, ang + StdAngle(startp, bsp));
        }

        /// <summary>
        /// Plain difference of two angles in [0, 2π), so the result lies in (-2π, 2π) and is not
        /// wrapped.
        /// </summary>
        public static double BacksightAngle(Point2D startp, Point2D bsp, Point2D offp)
        {
            return (StdAngle(startp, offp) - StdAngle(startp, bsp));
        }

        public static Point2D PolarPoint(Point2D p0, double dist, double angle)
        {
            return new Point2D { x = p0.x + (Math.Cos(angle) * dist), y = p0.y + (Math.Sin(angle) * dist) };
        }

        /// <summary>
        /// Polygon centroid: sum of (Pi + Pi+1) * cross(Pi, Pi+1) over 6A, with A the signed area.
        /// The ring is closed by wrapping the last point to index 0; with two points or fewer the
        /// sums stay zero.
        /// </summary>
        public static Point2D ComputeCentroid(ref Point2DArray aP)
        {
            Point2D item = new Point2D(0.0, 0.0);
            Point2D v = new Point2D(0.0, 0.0);
            // The signed area carries the ring's orientation, so the sign cancels against the
            // signed sums and a clockwise ring yields the same centroid. With zero area the double
            // division gives NaN or infinity rather than throwing.
            double num = ComputeAreaRaw(ref aP);
            int count = aP.Count;
            if (count > 2)
            {
                int num4 = count - 1;
                for (int i = 0; i <= num4; i++)
                {
                    Point2D p = aP[i];
                    // Wraps the last vertex to index 0 so the closing edge is included; e.g. the
                    // square (0,0),(2,0),(2,2),(0,2) gives sums (24,24), area 4 and centroid
                    // (1,1).
                    Point2D p2 = aP[(i + 1) > num4 ? 0 : (i + 1)];
                    double num3 = (p.x * p2.y) - (p2.x * p.y);
                    v.x += (p.x + p2.x) * num3;
                    v.y += (p.y + p2.y) * num3;
                }
            }
            item.x = v.x / (num * 6.0);
            item.y = v.y / (num * 6.0);
            return item;
        }

        public static double ComputeArea(ref Point2DArray aP)
        {
            return Math.Abs(ComputeAreaRaw(ref aP));
        }

        /// <summary>
        /// Shoelace formula: positive for counterclockwise vertices with y up and negative for
        /// clockwise. The ring closes itself, and an empty or one-point array gives 0.
        /// </summary>
        public static double ComputeAreaRaw(ref Point2DArray aP)
        {
            double num = 0.0;
            double num2 = 0.0;
            int count = aP.Count;
            int num3 = count - 1;
            for (int i = 0; i <= num3; i++)
            {
                Point2D p = aP[i];
                Point2D p2 = aP[(i + 1) > num3 ? 0 : (i + 1)];
                num += p.x * p2.y;
                num2 += p.y * p2.x;
            }
            return ((num - num2) * 0.5);
        }

        public static double Dot(Point2D v1, Point2D v2)
        {
            return ((v1.x * v2.x) + (v1.y * v2.y));
        }

        /// <summary>
        /// Intersects the two infinite lines: s is the parameter along ls1 to ls2 and t along lt1
        /// to lt2, and x is rebuilt from s. A determinant below 1E-10 (parallel or degenerate)
        /// gives false, s=t=0 and x as a copy of ls1.
        /// </summary>
        public static bool LineIntersect(out Point2D x, Point2D ls1, Point2D ls2, Point2D lt1, Point2D lt2, out double s, out double t)
        {
            double x1 = ls2.x - ls1.x;
            double num2 = ls2.y - ls1.y;
            double num3 = lt2.x - lt1.x;
            double num4 = lt2.y - lt1.y;
            double num5 = lt1.x - ls1.x;
            double num6 = lt1.y - ls1.y;
            double num = (num4 * x1) - (num3 * num2);
            if (Math.Abs(num) < 1E-10)
            {
                s = 0.0;
                t = 0.0;
                x = new Point2D(ls1);
                return false;
            }
            // Cramer's rule on ls1 + s·D1 = lt1 + t·D2; e.g. ls (0,0)-(2,0) and lt (1,-1)-(1,1)
            // give det 4, s=t=0.5 and x=(1,0).
            t = ((num2 * num5) - (x1 * num6)) / num;
            s = ((num4 * num5) - (num3 * num6)) / num;
            x = new Point2D(ls1.x + (x1 * s), ls1.y + (num2 * s));
            return true;
        }

        /// <summary>
        /// Circle-circle candidates are kept only if they lie on both arcs. One surviving point
        /// fills both outputs; with none, the outputs stay default points and the result is false.
        /// </summary>
        public static bool ArcIntersectArc(out Point2D outInt1, out Point2D outInt2, Point2D acp, Point2D ap0, Point2D ap1, Point2D ap2, Point2D bcp, Point2D bp0, Point2D bp1, Point2D bp2)
        {
            outInt1 = new Point2D();
            outInt2 = new Point2D();
            bool flag = false;
            Point2D testp = new Point2D();
            Point2D point2 = new Point2D();
            if (!CircleCircleIntersect(out testp, out point2, acp, ap0, bcp, bp0))
            {
                return flag;
            }
            bool flag2 = PointOnArc(acp, ap0, ap1, ap2, testp) && PointOnArc(bcp, bp0, bp1, bp2, testp);
            bool flag3 = PointOnArc(acp, ap0, ap1, ap2, point2) && PointOnArc(bcp, bp0, bp1, bp2, point2);
            flag = flag2 | flag3;
            if (flag2 & flag3)
            {
                outInt1 = new Point2D(testp);
                outInt2 = new Point2D(point2);
                return flag;
            }
            if (flag2)
            {
                outInt1 = new Point2D(testp);
                outInt2 = new Point2D(testp);
                return flag;
            }
            if (flag3)
            {
                outInt1 = new Point2D(point2);
                outInt2 = new Point2D(point2);
            }
            return flag;
        }

        /// <summary>
        /// Derives each center with ArcCenter first, so collinear or coincident defining points on
        /// either arc give false.
        /// </summary>
        public static bool ArcIntersectArc(out Point2D int1, out Point2D int2, Point2D a0, Point2D a1, Point2D a2, Point2D b0, Point2D b1, Point2D b2)
        {
            int1 = new Point2D();
            int2 = new Point2D();
            bool flag = false;
            Point2D ccp = new Point2D();
            Point2D point2 = new Point2D();
            if (ArcCenter(out ccp, a0, a1, a2) && ArcCenter(out point2, b0, b1, b2))
            {
                flag = ArcIntersectArc(out int1, out int2, ccp, a0, a1, a2, point2, b0, b1, b2);
            }
            return flag;
        }

        /// <summary>
        /// Returns how many of the line-circle crossings lie both on the arc and within the
        /// segment's box, 0 to 2. LineCircleIntersect reports tangency as false, so a tangent touch
        /// counts 0.
        /// </summary>
        public static int LineSegmentIntersectArc(Point2D dpC, Point2D dpP0, Point2D dpP1, Point2D dpP2, Point2D dpPa, Point2D dpPb, out Point2D dpInt0, out Point2D dpInt1)
        {
            dpInt0 = new Point2D();
            dpInt1 = new Point2D();
            Point2D[] pointdArray = new Point2D[2];
            Point2D[] pointdArray2 = new Point2D[2];
            int num = 0;
            int num2 = 0;
            if (LineCircleIntersect(out pointdArray[0], out pointdArray[1], dpPa, dpPb, dpC, dpP0))
            {
                num2 = 2;
            }
            else
            {
                num2 = 0;
            }
            int num3 = num2 - 1;
            for (int i = 0; i <= num3; i++)
            {
                if (PointOnArc(dpC, dpP0, dpP1, dpP2, pointdArray[i]) && ColinearBetween(dpPa, dpPb, pointdArray[i], 0.0001))
                {
                    pointdArray2[num] = pointdArray[i];
                    num++;
                }
            }
            // A single hit is copied into both outputs, so callers can read dpInt1 whenever the
            // count is above zero.
            if (num > 0)
            {
                dpInt0 = pointdArray2[0];
                dpInt1 = pointdArray2[0];
                if (num > 1)
                {
                    dpInt1 = pointdArray2[1];
                }
            }
            return num;
        }

        /// <summary>
        /// Uses a 0.001 box tolerance on both segments; parallel segments give false with intPoint
        /// a copy of l0.
        /// </summary>
        public static bool LineSegmentIntersectLineSegment(out Point2D intPoint, Point2D l0, Point2D l1, Point2D s0, Point2D s1)
        {
            double num;
            double num2;
            if (!LineIntersect(out intPoint, l0, l1, s0, s1, out num, out num2))
            {
                return false;
            }
            return (ColinearBetween(s0, s1, intPoint, 0.001) && ColinearBetween(l0, l1, intPoint, 0.001));
        }

        /// <summary>
        /// The radius is |c1 - radp1|. The line is located by the foot p of the perpendicular from
        /// the center; both outputs default to copies of c1.
        /// </summary>
        public static bool LineCircleIntersect(out Point2D int1, out Point2D int2, Point2D l1, Point2D l2, Point2D c1, Point2D radp1)
        {
            int1 = new Point2D(c1);
            int2 = new Point2D(c1);
            Point2D p = new Point2D();
            Point2D v = new Point2D();
            Point2D B = new Point2D();
            Point2D point = new Point2D();
            double num = Dist(c1, radp1);
            DropPerpToLine(out p, l1, l2, c1);
            // The line passes through the center, so the two hits are one radius each way along
            // the line; the direction is taken toward l2, or toward l1 when l2 sits on the center.
            if (Point2DEqual(c1, p, 0.0001))
            {
                if (Point2DEqual(c1, l2, 0.0001))
                {
                    // Returns false when c1 and l1 are the same object.
                    if (ReferenceEquals(c1, l1))
                    {
                        return false;
                    }
                    int1 = PolarPointFromBacksight(c1, l1, num, 0.0);
                    int2 = PolarPointFromBacksight(c1, l1, num, 3.1415926535897931);
                    return true;
                }
                int1 = PolarPointFromBacksight(c1, l2, num, 0.0);
                int2 = PolarPointFromBacksight(c1, l2, num, 3.1415926535897931);
                return true;
            }
            // v points from the center toward the foot and B runs along the line, so hits are foot
            // ± h·B with h² = r² - dist².
            NormPar(out v, c1, p);
            NormPerp(out B, c1, p);
            double num2 = Dist(c1, p);
            double num3 = (num * num) - (num2 * num2);
            // A miss or near-tangent (h² under 0.0001) returns false with both outputs at the
            // circle point nearest the line.
            if ((num3 < 0.0) || (Math.Abs(num3) < 0.0001))
            {
                int1.x = c1.x + (num * v.x);
                int1.y = c1.y + (num * v.y);
                int2 = new Point2D(int1);
                return false;
            }
            // E.g. center (0,0), r=5, line y=3: foot (0,3), h²=25-9=16, v=(0,1), B=(-1,0), giving
            // int1=(-4,3) and int2=(4,3).
            double num4 = Math.Sqrt(num3);
            point.x = c1.x + (num2 * v.x);
            point.y = c1.y + (num2 * v.y);
            int1.x = point.x + (num4 * B.x);
            int1.y = point.y + (num4 * B.y);
            int2.x = point.x - (num4 * B.x);
            int2.y = point.y - (num4 * B.y);
            return true;
        }

        /// <summary>
        /// Radii are |c1 - radp1| and |c2 - radp2|; v is the unit direction c1 to c2 and B is its
        /// left normal.
        /// </summary>
        public static bool CircleCircleIntersect(out Point2D int1, out Point2D int2, Point2D c1, Point2D radp1, Point2D c2, Point2D radp2)
        {
            int1 = new Point2D();
            int2 = new Point2D();
            Point2D v = new Point2D();
            Point2D B = new Point2D();
            Point2D ccp = new Point2D();
            double d = Dist(c1, c2);
            double num2 = Dist(c1, radp1);
            double num3 = Dist(c2, radp2);
            NormPar(out v, c1, c2);
            NormPerp(out B, c1, c2);
            // Concentric circles give no single pair, so both outputs are copies of radp1 and the
            // result is false.
            if (d < 0.0001)
            {
                int1 = new Point2D(radp1);
                int2 = new Point2D(radp1);
                return false;
            }
            // Circle 1 contains circle 2; the outputs are the points of each circle in the v
            // direction and the result is false.
            if (num2 > (d + num3))
            {
                int1 = c1 + (v * num2);
                int2 = c2 + (v * num3);
                return false;
            }
            // Circle 2 contains circle 1; the outputs are the points opposite v, and the result is
            // false.
            if (num3 > (d + num2))
            {
                int1 = c1 - (v * num2);
                int2 = c2 - (v * num3);
                return false;
            }
            // Circles too far apart to meet; the outputs are the near-side circle points. A gap
            // within rounding is left to the tangent fallback below.
            if (d > (num2 + num3) + 0.0001)
            {
                int1 = c1 + (v * num2);
                int2 = c2 - (v * num3);
                return false;
            }
            // num is the distance from c2 back toward c1 to the chord's midpoint, (r2² - r1² +
            // d²)/(2d); e.g. c1=(0,0), c2=(8,0), both r=5: num=4, h=3, hits (4,3) and (4,-3).
            double num = ((((num3 * num3) - (num2 * num2)) + (d * d)) / (2.0 * d));
            double num5 = (num3 * num3) - (num * num);
            if (num5 > 0.0)
            {
                double num4 = Math.Sqrt(num5);
                ccp = c2 - (v * num);
                int1 = ccp + (B * num4);
                int2 = ccp - (B * num4);
                return true;
            }
            // h² ≤ 0 here means tangency or a gap within 0.0001, so the result is true with the
            // two near-side points, which coincide for exact external tangency.
            int1 = c1 + (v * num2);
            int2 = c2 - (v * num3);
            return true;
        }

        /// <summary>
        /// Orders by ascending x; on equal x the point with the larger y comes first. References
        /// are exchanged, not copied.
        /// </summary>
        public static void SortPointLeftToRight(ref Point2D p0, ref Point2D p1)
        {
            if (p0.x > p1.x)
            {
                Point2D item = p0;
                p0 = p1;
                p1 = item;
            }
            else if ((p0.x == p1.x) && (p0.y < p1.y))
            {
                Point2D point2 = p0;
                p0 = p1;
                p1 = point2;
            }
        }

        /// <summary>
        /// Uses the same rule as ComputeArcStartAndSpanAngles to decide whether the
        /// counterclockwise sweep begins at p0 or p2, then returns true when Testp is strictly
        /// nearer that starting end.
        /// </summary>
        public static bool IsPointArcStart(Point2D Testp, Point2D cp, Point2D p0, Point2D p1, Point2D p2)
        {
            double ang = StdAngle(cp, p0);
            double num3 = StdAngle(cp, p1);
            double num2 = StdAngle(cp, p2);
            bool flag = false;
            if (AngularBetween(ang, num2, num3, 0.0001))
            {
                flag = true;
            }
            else
            {
                flag = false;
            }
            if (flag)
            {
                return (Dist(Testp, p0) < Dist(Testp, p2));
            }
            return (Dist(Testp, p2) < Dist(Testp, p0));
        }

        /// <summary>
        /// The radius must match |cp - p0| within 1E-05 before the angle is checked against the
        /// counterclockwise sweep.
        /// </summary>
        public static bool PointOnArc(Point2D cp, Point2D p0, Point2D p1, Point2D p2, Point2D p)
        {
            double num = Dist(cp, p0);
            double num2 = Dist(cp, p);
            if (Math.Abs((double) (num - num2)) < 1E-05)
            {
                double testAng = StdAngle(cp, p);
                double start;
                double span;
                ComputeArcStartAndSpanAngles(out start, out span, cp, p0, p1, p2);
                return AngularBetween(start, start + span, testAng, 1E-05);
            }
            return false;
        }

        /// <summary>
        /// If p1's angle lies in the counterclockwise sweep from p0 to p2, the arc starts at p0;
        /// otherwise it starts at p2 and runs back to p0. The span is wrapped into [0, 2π).
        /// </summary>
        public static void ComputeArcStartAndSpanAngles(out double start, out double span, Point2D cp, Point2D p0, Point2D p1, Point2D p2)
        {
            start = 0.0;
            span = 0.0;
            double ang = StdAngle(cp, p0);
            double num = StdAngle(cp, p1);
            double num2 = StdAngle(cp, p2);
            // E.g. cp at the origin, p0=(1,0), p2=(-1,0): p1=(0,1) gives start 0 and span π, while
            // p1=(0,-1) gives start π and span -π+2π=π.
            if (AngularBetween(ang, num2, num, 0.0001))
            {
                start = ang;
                span = num2 - ang;
            }
            else
            {
                start = num2;
                span = ang - num2;
            }
            if (span < 0.0)
            {
                span += 6.283185307179586;
            }
        }

        /// <summary>
        /// Test the angle to see if it is between start and end angle.
        /// This will work for negative, and positive start and end angles.
        /// </summary>
        /// <param name="ang1">Start angle in Radians.</param>
        /// <param name="ang2">End angle in Radians.</param>
        /// <param name="test_ang">Angle to test.</param>
        /// <param name="epsilon">Not in use.</param>
        /// <returns>True test angle is between start and end angle, else false.</returns>
        public static bool AngularBetween(double ang1, double ang2, double test_ang, double epsilon)
        {
            // Rotates so ang1 becomes 0 and each value is wrapped once; e.g. ang1=3π/2, ang2=π/2,
            // test=0 become span π and test π/2, so the result is true.
            ang2 = ang2 - ang1;
            if (ang2 < 0.0)
            {
                ang2 = ang2 + TWOPI;
            }

            test_ang = test_ang - ang1;
            if (test_ang < 0.0)
            {
                test_ang = test_ang + TWOPI;
            }

            // A single wrap covers only one turn, so inputs more than 2π outside the range remain
            // out of range.
            if (test_ang > TWOPI)
            {
                test_ang = test_ang - TWOPI;
            }

            // Both ends are inclusive: a test angle equal to ang1 or ang2 passes.
            if (test_ang <= ang2)
            {
                return true;
            }

            return false;
        }

        /// <summary>
        /// Zero counts as positive.
        /// </summary>
        public static int Sign(double r)
        {
            if (r < 0.0)
            {
                return -1;
            }
            return 1;
        }

        public static bool PointEqual(System.Drawing.Point p0, System.Drawing.Point p1)
        {
            if (p0.X == p1.X && p0.Y == p1.Y)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Puts the point on the circle around p0 with radius |p0 - p1|, in the direction of drop;
        /// if drop equals p0, StdAngle gives 0 and the point lies on +x. The result is true on
        /// every path.
        /// </summary>
        public static bool DropPointToCircle(out Point2D computedp, Point2D p0, Point2D p1, Point2D drop)
        {
            computedp = PolarPoint(p0, Dist(p0, p1), StdAngle(p0, drop));
            return true;
        }

        public static bool Point2DEqual(Point2D p0, Point2D p1)
        {
            if (DoubleEqual(p0.x, p1.x) && DoubleEqual(p0.y, p1.y))
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Strict per-axis comparison, so a difference exactly equal to epsilon is unequal.
        /// </summary>
        public static bool Point2DEqual(Point2D p0, Point2D p1, double epsilon)
        {
            double num = p0.x - p1.x;
            double num2 = p0.y - p1.y;
            return ((Math.Abs(num) < epsilon) && (Math.Abs(num2) < epsilon));
        }

        /// <summary>
        /// Takes the eight points as candidates and measures each one's distance to its foot on the
        /// infinite line LineP0-LineP1, ignoring the between result. It returns the smallest
        /// distance and its point; earlier points win ties.
        /// </summary>
        public static double ClosestPointOfRectangleToLine(out Point2D winner, Point2D p0, Point2D p1, Point2D p2, Point2D p3, Point2D p4, Point2D p5, Point2D p6, Point2D p7, Point2D LineP0, Point2D LineP1)
        {
            Point2D p = new Point2D();
            DropPointToLine(out p, LineP0, LineP1, p0);
            double d = Dist(p, p0);
            winner = new Point2D(p0);
            ClosetPointCheck(ref winner, ref d, LineP0, LineP1, p1);
            ClosetPointCheck(ref winner, ref d, LineP0, LineP1, p2);
            ClosetPointCheck(ref winner, ref d, LineP0, LineP1, p3);
            ClosetPointCheck(ref winner, ref d, LineP0, LineP1, p4);
            ClosetPointCheck(ref winner, ref d, LineP0, LineP1, p5);
            ClosetPointCheck(ref winner, ref d, LineP0, LineP1, p6);
            ClosetPointCheck(ref winner, ref d, LineP0, LineP1, p7);
            return d;
        }

        /// <summary>
        /// winner is set to the candidate reference itself, not a copy.
        /// </summary>
        private static void ClosetPointCheck(ref Point2D winner, ref double dret, Point2D LineP0, Point2D LineP1, Point2D p)
        {
            Point2D p2 = new Point2D();
            DropPointToLine(out p2, LineP0, LineP1, p);
            double d = Dist(p2, p);
            if (d < dret)
            {
                dret = d;
                winner = p;
            }
        }

        /// <summary>
        /// A zero vector comes back as a zero copy instead of being divided.
        /// </summary>
        public static Point2D Normalize(Point2D p0)
        {
            Point2D point = new Point2D(p0.x, p0.y);
            double d = Dist(point);
            if (d != 0.0)
            {
                point /= d;
            }
            return point;
        }

        /// <summary>
        /// Tests the edges (p0,p1), (p2,p3), (p4,p5) and (p6,p7) in that order and stops at the
        /// first hit; on a miss intPoint holds whatever the last test left.
        /// </summary>
        public static bool LineSegmentIntersectRectangle(out Point2D intPoint, Point2D lp0, Point2D lp1, Point2D p0, Point2D p1, Point2D p2, Point2D p3, Point2D p4, Point2D p5, Point2D p6, Point2D p7)
        {
            if (LineSegmentIntersectLineSegment(out intPoint, lp0, lp1, p0, p1))
            {
                return true;
            }
            if (LineSegmentIntersectLineSegment(out intPoint, lp0, lp1, p2, p3))
            {
                return true;
            }
            if (LineSegmentIntersectLineSegment(out intPoint, lp0, lp1, p4, p5))
            {
                return true;
            }
            if (LineSegmentIntersectLineSegment(out intPoint, lp0, lp1, p6, p7))
            {
                return true;
            }
            return false;
        }

        public static Point2D NULL_Point2D()
        {
            return new Point2D(0.0, 0.0);
        }

        /// <summary>
        /// Same test as LineSegmentIntersectLineSegment but with a 0.0001 tolerance and no output
        /// point.
        /// </summary>
        public static bool LineCrossing(Point2D TargetP0, Point2D TargetP1, Point2D p0, Point2D p1)
        {
            double num;
            double num2;
            Point2D testp = new Point2D();
            if (!LineIntersect(out testp, TargetP0, TargetP1, p0, p1, out num, out num2))
            {
                return false;
            }
            if (!ColinearBetween(TargetP0, TargetP1, testp, 0.0001))
            {
                return false;
            }
            return ColinearBetween(p0, p1, testp, 0.0001);
        }

        /// <summary>
        /// Closed-form arc length of the quadratic Bezier p0, p1, p2. With A = p0 - 2p1 + p2 and Bv
        /// = 2(p1 - p0), the speed squared is a·t² + b·t + c, which is integrated from 0 to 1. The
        /// early returns give 0 when the end points are within 1E-06, when the radicands are
        /// negative, or when a denominator is near zero.
        /// </summary>
        public static double QuadraticLength(Point2D p0, Point2D p1, Point2D p2)
        {
            if (Dist(p0, p2) > 1E-06)
            {
                Point2D point = new Point2D();
                point.x = (p0.x - (2.0 * p1.x)) + p2.x;
                point.y = (p0.y - (2.0 * p1.y)) + p2.y;
                Point2D point2 = new Point2D();
                point2.x = (2.0 * p1.x) - (2.0 * p0.x);
                point2.y = (2.0 * p1.y) - (2.0 * p0.y);
                double num = 4.0 * ((point.x * point.x) + (point.y * point.y));
                double num2 = 4.0 * ((point.x * point2.x) + (point.y * point2.y));
                double num3 = (point2.x * point2.x) + (point2.y * point2.y);
                double num4 = (num + num2) + num3;
                if (!(num4 >= 0.0))
                {
                    return 0.0;
                }
                double num5 = 2.0 * Math.Sqrt(num4);
                if ((num >= 0.0) && (num3 >= 0.0))
                {
                    double num6 = Math.Sqrt(num);
                    double num7 = (2.0 * num) * num6;
                    double num8 = 2.0 * Math.Sqrt(num3);
                    double num9 = num2 / num6;
                    if (Math.Abs((double) (num9 + num8)) > 1E-06)
                    {
                        // E.g. p0=(0,0), p1=(1,1), p2=(2,0): a=16, b=-16, c=8, the log term is
                        // ln(5.828)=1.763, and the length is 1175.4/512 ≈ 2.296.
                        double num10 = Math.Log(((2.0 * num6) + num9 + num5) / (num9 + num8));
                        double num11 = (num7 * num5) + ((num6 * num2) * (num5 - num8)) + ((((4.0 * num3) * num) - (num2 * num2)) * num10);
                        double num12 = 4.0 * num7;
                        if (Math.Abs(num12) > 1E-06)
                        {
                            return num11 / num12;
                        }
                        return 0.0;
                    }
                    return 0.0;
                }
                return 0.0;
            }
            return 0.0;
        }

        public static System.Drawing.Rectangle RectangleFToRectangle(System.Drawing.RectangleF R)
        {
            // Each field is truncated toward zero separately, e.g. Left 1.7 becomes 1 and Width
            // 2.6 becomes 2, so the right edge can move by up to two units.
            return new System.Drawing.Rectangle((int)R.Left, (int)R.Top, (int)R.Width, (int)R.Height);
        }
    }
}
