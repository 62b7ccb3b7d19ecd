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
    }
}
