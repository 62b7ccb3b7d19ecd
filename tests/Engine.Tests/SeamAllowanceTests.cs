/*
 * Checks a 0.5 seam allowance around a selected 4 x 2 rectangle: SelectedPiece draws and selects
 * the piece, the create call adds the offset entities and returns the enclosed area, and Bounds
 * measures the added entities from their points.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Xunit;

namespace Engine.Tests
{
    public class SeamAllowanceTests : CadTestBase
    {
        // a 4 x 2 piece drawn as a closed chain of lines, all selected
        private void SelectedPiece()
        {
            CAD.AddLine(0, 0, 4, 0);
            CAD.AddLine(4, 0, 4, 2);
            CAD.AddLine(4, 2, 0, 2);
            CAD.AddLine(0, 2, 0, 0);
            CAD.SetSeamAllowanceLayer(9);
            CAD.SelectAll();
        }

        private double[] Bounds(List<long> handles)
        {
            // Starting at the opposite extremes lets the first point set all four bounds.
            double minX = double.MaxValue, minY = double.MaxValue, maxX = double.MinValue, maxY = double.MinValue;
            foreach (long h in handles)
            {
                for (long i = 0; i < CAD.GetPointCount(h); i++)
                {
                    double[] p = Point(CAD, h, i);
                    minX = Math.Min(minX, p[0]); maxX = Math.Max(maxX, p[0]);
                    minY = Math.Min(minY, p[1]); maxY = Math.Max(maxY, p[1]);
                }
            }
            return new[] { minX, minY, maxX, maxY };
        }

        [Fact]
        public void SeamAllowanceIsDrawnAroundTheSelectedPiece()
        {
            SelectedPiece();

            double area = CAD.CreateSeamAllowanceWithAreaFromSelected(0.5, false);

            // Skip(4) drops the piece's own four lines, leaving only what the allowance added.
            var added = Handles(CAD).Skip(4).ToList();
            Assert.Equal(4, added.Count);
            Assert.All(added, h => Assert.Equal(9, CAD.GetLayer(h)));
            double[] b = Bounds(added);
            // Offsetting each side by 0.5 moves the 0..4 by 0..2 box out to -0.5..4.5 by
            // -0.5..2.5; rounding absorbs floating error.
            Assert.Equal(new[] { -0.5, -0.5, 4.5, 2.5 }, b.Select(v => Math.Round(v, 6)).ToArray());
            // the area inside the allowance: 5 x 3
            Assert.Equal(15.0, area, 6);
        }

        [Fact]
        public void MitreBridgesTheOuterCorners()
        {
            SelectedPiece();

            double area = CAD.CreateSeamAllowanceWithAreaFromSelected(0.5, true);

            // four offset sides and a bridge across each corner, which cuts 0.125 off each
            var added = Handles(CAD).Skip(4).ToList();
            Assert.Equal(8, added.Count);
            // Each bridge cuts a right triangle with legs 0.5, so 0.5 x 0.5 / 2 = 0.125, giving 15
            // - 0.5 = 14.5.
            Assert.Equal(15.0 - 4 * 0.125, area, 6);
        }
    }
}
