/*
 * Checks that entities drawn on a fresh 400 by 300 control are read back with the right kind and
 * geometry, that the view renders to a bitmap, and that symbols are defined, placed, sorted and
 * spread apart. Each test lists entities through Handles, which returns them in drawing order, so
 * assertions index that list by the order of the Add calls.
 */
using System;
using System.Collections.Generic;
using lorrira;
using Xunit;

namespace Engine.Tests
{
    public class DrawingTests : CadTestBase
    {
        [Fact]
        public void EntitiesDrawnAreQueriedBack()
        {
            CAD.AddLine(0, 0, 4, 0);
            // Read as pairs, the arguments are (1,0), (0,1) and (-1,0), all on the unit circle,
            // which matches the centre (0,0), radius 1 and half-turn span checked below.
            CAD.AddArc(1, 0, 0, 1, -1, 0);
            CAD.AddCircle(10, 10, 13, 14);
            CAD.AddText(2, 3, "FRONT");

            var h = Handles(CAD);
            Assert.Equal(4, h.Count);
            // The four kinds line up with the four Add calls because Handles keeps drawing order.
            Assert.Equal(new long[] { Entity.KIND_LINE, Entity.KIND_ARC, Entity.KIND_CIRCLE, Entity.KIND_TEXT }, new[] { CAD.GetKind(h[0]), CAD.GetKind(h[1]), CAD.GetKind(h[2]), CAD.GetKind(h[3]) });
            Assert.Equal(new[] { 4.0, 0.0 }, Point(CAD, h[0], 1));

            double cx, cy, r, start, span;
            Assert.True(CAD.GetArcData(h[1], out cx, out cy, out r, out start, out span));
            Assert.Equal(0.0, cx, 6);
            Assert.Equal(0.0, cy, 6);
            Assert.Equal(1.0, r, 6);
            // Only the size of the span is compared, so either direction of travel passes.
            Assert.Equal(Math.PI, Math.Abs(span), 6);

            double[] c = Point(CAD, h[2], 0), on = Point(CAD, h[2], 1);
            Assert.Equal(new[] { 10.0, 10.0 }, c);
            // Point 1 of the circle need not be (13,14) itself, so only its distance from the
            // centre is checked: offsets of 3 and 4 give 5.
            Assert.Equal(5.0, Math.Sqrt((on[0] - c[0]) * (on[0] - c[0]) + (on[1] - c[1]) * (on[1] - c[1])), 6);

            Assert.Equal("FRONT", CAD.GetTextString(h[3]));
        }

        [Fact]
        public void DrawingIsRenderedToABitmap()
        {
            CAD.AddLine(0, 0, 4, 4);
            CAD.AddCircle(2, 2, 3, 2);
            // Zooming to all fits both shapes into the view before the save, so their ink falls
            // inside the image.
            CAD.ZoomAllTool();
            string file = System.IO.Path.Combine(Dir, "view.png");
            long w, h;
            Assert.True(CAD.SaveBitmap(file, out w, out h));

            int inked = 0;
            using (var bmp = new System.Drawing.Bitmap(file))
            {
                // The width is the 400 set on the control by NewControl.
                Assert.Equal(400, bmp.Width);
                for (int y = 0; y < bmp.Height; y += 2)
                    for (int x = 0; x < bmp.Width; x += 2)
                        if (bmp.GetPixel(x, y).ToArgb() != System.Drawing.Color.White.ToArgb())
                            inked++;
            }
            // Sampling every other row and column visits 200 × 150 = 30000 pixels; at least 50
            // must be non-white and at most 15000, half of those sampled, so neither a blank nor a
            // filled image passes.
            Assert.InRange(inked, 50, 400 * 300 / 8);
        }

        [Fact]
        public void SymbolCreatedFromSelectionIsPlacedByName()
        {
            CAD.AddLine(0, 0, 1, 0);
            CAD.AddLine(1, 0, 1, 1);
            CAD.SelectAll();
            Assert.True(CAD.SymbolCreate("NOTCH", 0, 0));
            Assert.Equal(1, CAD.GetSymbolDefinitionCount());

            CAD.AddSymbol("NOTCH", 5, 5);
            // The count of 2 shows SymbolCreate left one placement where the selected lines were,
            // with AddSymbol adding the second.
            Assert.Equal(2, CAD.GetSymbolPlacementCount("NOTCH"));
            long last = Handles(CAD)[Handles(CAD).Count - 1];
            Assert.Equal(Entity.KIND_SYMBOL, CAD.GetKind(last));
            Assert.Equal("NOTCH", CAD.GetSymbolName(last));
        }

        [Fact]
        public void SortedSymbolOfAnOpenOutlineKeepsItsText()
        {
            // an outline with a gap in it, and the piece's name
            CAD.SetLayer(-1, 1);
            CAD.AddLine(0, 0, 4, 0);
            CAD.AddLine(4, 0, 4, 3);
            // This line starts at (3,3), not at (4,3) where the last one ended, and nothing joins
            // (0,3) back to (0,0).
            CAD.AddLine(3, 3, 0, 3);
            CAD.AddText(1, 1, "CUFF");
            CAD.SelectAll();
            bool sortOK;
            CAD.SymbolCreateSortedAutoRefPoint("CUFF", 0, 0, true, new[] { 1 }, out sortOK);

            // The sort reports failure for the open outline, yet the definition is still made.
            Assert.False(sortOK);
            EntList def;
            Assert.True(CAD.m_DB.GetSymEntList(out def, "CUFF"));
            // The three lines and the text all stay in the definition.
            Assert.Equal(4, def.Count);
            Assert.Contains(def, e => e.GetKind() == Entity.KIND_TEXT);
        }

        [Fact]
        public void OverlappingSymbolsAreSpreadApart()
        {
            CAD.AddLine(0, 0, 1, 0);
            CAD.AddLine(1, 0, 1, 1);
            CAD.SelectAll();
            Assert.True(CAD.SymbolCreate("PIECE", 0, 0));
            CAD.DeSelectAll();
            CAD.AddSymbol("PIECE", 0.2, 0);
            CAD.AddSymbol("PIECE", 0.4, 0.1);
            CAD.NonOverlapSymbols(0.5);
            var xs = new List<double>();
            foreach (long h in Handles(CAD))
            {
                Assert.Equal(Entity.KIND_SYMBOL, CAD.GetKind(h));
                Assert.True(CAD.GetPoint(h, 0, out double x, out double y));
                // Even the placement added at y 0.1 ends on y 0, so the spreading leaves all three
                // on one row.
                Assert.Equal(0.0, y, 6);
                xs.Add(x);
            }
            xs.Sort();
            // Three placements: the one SymbolCreate left plus the two added.
            Assert.Equal(3, xs.Count);
            // Sorted x values must differ by at least 1, the width of the L shape.
            Assert.True(xs[1] - xs[0] >= 1 && xs[2] - xs[1] >= 1, "the pieces stand at " + string.Join(", ", xs));
        }

        [Fact]
        public void ScrollBarsAskedForStayShown()
        {
            // a form shows the bars, then asks for them once more as it loads again
            CAD.ShowScrollBars(true);
            // The repeated call must leave the bars as they are rather than toggle them.
            CAD.ShowScrollBars(true);
            Assert.True(CAD.AutoScroll);
            CAD.ShowScrollBars(false);
            CAD.ShowScrollBars(false);
            Assert.False(CAD.AutoScroll);
        }
    }
}
