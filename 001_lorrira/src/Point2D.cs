/*
 * Supplies the mutable double-precision point used for world coordinates. It provides vector
 * operators, a tolerance comparison, and a list type that sorts points by x. The operators return
 * new points and leave their operands unchanged, while Make overwrites the point in place.
 */
namespace lorrira
{
    using System;
    using System.Drawing;
    using System.Collections.Generic;

    [Serializable]
    public class Point2D
    {
        public double x, y;

        public Point2D() {
          x = y = 0.0;
        }
        public Point2D(double xIn, double yIn) {
          x = xIn; y = yIn;
        }
        public Point2D(Point2D p) {
          x = p.x; y = p.y;
        }
        public static Point2D operator *(Point2D p, double d) { //scale
          return new Point2D() { x = p.x * d, y = p.y * d };
        }
        public static Point2D operator *(double d, Point2D p) { //scale
          return new Point2D() { x = p.x * d, y = p.y * d };
        }
        public static Point2D operator +(Point2D p, Point2D q) {//add
          return new Point2D() { x = p.x + q.x, y = p.y + q.y };
        }
        public static Point2D operator -(Point2D p, Point2D q) {//subtract
          return new Point2D() { x = p.x - q.x, y = p.y - q.y };
        }
        /// <summary>
        /// Dividing by zero returns an unchanged copy instead of infinities.
        /// </summary>
        public static Point2D operator /(Point2D p, double d) {//scale
          Point2D p1 = new Point2D(p);
          if (d != 0.0) {
            p1.x = p.x / d; p1.y = p.y / d;
          }
          return p1;
        }
        /// <summary>
        /// Multiplying two points gives their dot product, not a component-wise product; for
        /// example, (1,2)*(3,4) gives 11.
        /// </summary>
        public static double operator *(Point2D p, Point2D q) { //dot product
          return p.x * q.x + p.y * q.y;
        }
        public static Point2D operator -(Point2D p) {//unary - : negative
          return new Point2D() { x = -p.x, y = -p.y };
        }
        public bool Equal(Point2D p) { //equal within epsilon
          return Equal(p, 0.001);
        }
        /// <summary>
        /// Each axis is compared separately with a strict less-than, so the tolerance is a square.
        /// For example, (0,0) and (0.0009,0.0009) count as equal at 0.001, even though they are
        /// about 0.00127 apart.
        /// </summary>
        public bool Equal(Point2D p, double epsilon) {
          if (Math.Abs(x - p.x) < epsilon && Math.Abs(y - p.y) < epsilon) {
            return true;
          }
          return false;
        }

        public Point2D(Point p) {
          x = (double)p.X; y = (double)p.Y;
        }
        public double Distance(Point2D p) {
          return Math2D.Dist(this, p);
        }
        public double Angle(Point2D p) {
          return Math2D.StdAngle(this, p);
        }
        /// <summary>
        /// Overwrites this point and returns it for chaining, so every holder of the same reference
        /// sees the new values.
        /// </summary>
        public Point2D Make(double X, double Y) {
          x = X; y = Y;
          return this;
        }
    }


    public class Point2DArray: List<Point2D>
    {
        #region Data

        private static int CompareAscendingX(Point2D p0, Point2D p1) {
  /* move min points up, like bubble sort */
          if (p0.x < p1.x) { return -1; }
          if (p0.x > p1.x) { return 1; }
          return 0;
        }

        public Point2DArray() {
        }

        public int GetSize() {
          return Count;
        }

        public int GetCount() {
          return Count;
        }

        /// <summary>
        /// List.Sort is not stable, so points with equal x may end up in any order.
        /// </summary>
        public void SortAscendingX() {
          Sort(new Comparison<Point2D>(CompareAscendingX));
        }
        #endregion
    }
}
