using lorrira;
using Xunit;

namespace Engine.Tests
{
    /// <summary>
    /// The point-in-outline rule that the symbol spacing (explode of a graded nest) and the other
    /// overlap checks rest on: the crossings of the scan line, sorted by x, pair up.
    /// </summary>
    public class GeomUtilsTests
    {
        private static Point2DArray Outline(params double[] xy)
        {
            Point2DArray P = new Point2DArray();
            for (int i = 0; i < xy.Length; i += 2)
            {
                P.Add(new Point2D(xy[i], xy[i + 1]));
            }
            return P;
        }

        [Fact]
        public void PointInsidePolygonPairsTheCrossingsSortedByX()
        {
            Point2DArray cuts = Outline(10, 0, 0, 0, 5, 0, 2, 0);
            cuts.SortAscendingX();
            Assert.Equal(new[] { 0.0, 2.0, 5.0, 10.0 }, cuts.ConvertAll(p => p.x).ToArray());

            Point2DArray square = Outline(0, 0, 10, 0, 10, 10, 0, 10);
            Assert.True(GeomUtils.PointInsidePolygon(ref square, new Point2D(5, 5)));
            Assert.False(GeomUtils.PointInsidePolygon(ref square, new Point2D(15, 5)));

            // a U: the arms are inside, the notch between them is not
            Point2DArray u = Outline(0, 0, 9, 0, 9, 10, 6, 10, 6, 4, 3, 4, 3, 10, 0, 10);
            Assert.True(GeomUtils.PointInsidePolygon(ref u, new Point2D(1.5, 7)));
            Assert.True(GeomUtils.PointInsidePolygon(ref u, new Point2D(7.5, 7)));
            Assert.False(GeomUtils.PointInsidePolygon(ref u, new Point2D(4.5, 7)));
        }

        [Fact]
        public void CirclesThatDoNotMeetHaveNoCrossing()
        {
            Point2D a, b;
            // radius 1 at the origin and radius 1 at (5,0): apart
            Assert.False(Math2D.CircleCircleIntersect(out a, out b, new Point2D(0, 0), new Point2D(1, 0), new Point2D(5, 0), new Point2D(6, 0)));
            // radius 1 at (1,0) inside radius 5 at the origin
            Assert.False(Math2D.CircleCircleIntersect(out a, out b, new Point2D(1, 0), new Point2D(2, 0), new Point2D(0, 0), new Point2D(5, 0)));
            // radius 5 at the origin and at (6,0) cross at (3,4) and (3,-4)
            Assert.True(Math2D.CircleCircleIntersect(out a, out b, new Point2D(0, 0), new Point2D(5, 0), new Point2D(6, 0), new Point2D(1, 0)));
            Assert.Equal(3, a.x, 6);
            Assert.Equal(4, System.Math.Abs(a.y), 6);
        }

        [Fact]
        public void ScalingAMatrixLeavesTheMatrixScaled()
        {
            Matrix m = new Matrix();
            m.ConcatScale(4, 4);
            Matrix half = m / 2;
            Assert.Equal(2.0, half.m[0][0], 6);
            Assert.Equal(4.0, m.m[0][0], 6);
        }
    }
}
