/*
 * Tests the selection edits (move, copy, rotate, scale, mirror), the interactive copy tool, undo
 * and redo, and colours and layers kept per entity. Most tests start from OneLineSelected, a line
 * from (1,1) to (3,1) that is the only entity and is selected, so each expected point follows from
 * those two ends.
 */
using System;
using Xunit;

namespace Engine.Tests
{
    public class EditTests : CadTestBase
    {
        /// <summary>
        /// Returns the handle of that line, the first and only entity in the drawing.
        /// </summary>
        private long OneLineSelected()
        {
            CAD.AddLine(1, 1, 3, 1);
            CAD.SelectAll();
            return Handles(CAD)[0];
        }

        private static void AssertPoint(double x, double y, double[] p)
        {
            Assert.Equal(x, p[0], 6);
            Assert.Equal(y, p[1], 6);
        }

        [Fact]
        public void SelectionIsMoved()
        {
            OneLineSelected();
            Assert.True(CAD.IsAnythingSelected());
            // Moving base point (1,1) to (4,5) shifts by (3,4): the ends go to (4,5) and (6,5).
            Assert.True(CAD.MoveSelected(1, 1, 4, 5));
            long moved = Handles(CAD)[0];
            AssertPoint(4, 5, Point(CAD, moved, 0));
            AssertPoint(6, 5, Point(CAD, moved, 1));
        }

        [Fact]
        public void SelectionIsCopied()
        {
            OneLineSelected();
            // the copies are spread evenly up to the offset: the last one lands on it
            Assert.True(CAD.CopySelected(0, 0, 0, 4, 2));
            // The offset (0,4) over 2 copies gives steps of 2, so the copies start at (1,3) and
            // (1,5).
            var h = Handles(CAD);
            Assert.Equal(3, h.Count);
            AssertPoint(1, 1, Point(CAD, h[0], 0));
            AssertPoint(1, 3, Point(CAD, h[1], 0));
            AssertPoint(1, 5, Point(CAD, h[2], 0));
        }

        [Fact]
        public void SelectionIsRotated()
        {
            OneLineSelected();
            // A quarter turn about (1,1) takes the far end (3,1), 2 along x, to (1,3), 2 along y.
            Assert.True(CAD.RotateSelected(1, 1, Math.PI / 2));
            long h = Handles(CAD)[0];
            AssertPoint(1, 1, Point(CAD, h, 0));
            AssertPoint(1, 3, Point(CAD, h, 1));
        }

        [Fact]
        public void SelectionIsScaled()
        {
            OneLineSelected();
            // Scaling by 3 about (1,1) stretches the 2 unit line to 6: the far end goes to (7,1).
            Assert.True(CAD.ScaleSelected(1, 1, 3, 3));
            long h = Handles(CAD)[0];
            AssertPoint(1, 1, Point(CAD, h, 0));
            AssertPoint(7, 1, Point(CAD, h, 1));
        }

        [Fact]
        public void SelectionIsMirroredWithCopy()
        {
            OneLineSelected();
            // The axis through (0,0) and (0,1) is the y axis; with copy set, the original stays
            // and the mirrored copy runs from (-1,1) to (-3,1).
            Assert.True(CAD.MirrorSelected(0, 0, 0, 1, true));
            var h = Handles(CAD);
            Assert.Equal(2, h.Count);
            AssertPoint(1, 1, Point(CAD, h[0], 0));
            AssertPoint(-1, 1, Point(CAD, h[1], 0));
            AssertPoint(-3, 1, Point(CAD, h[1], 1));
        }

        [Fact]
        public void CopyToolCopiesBetweenTwoPickedPoints()
        {
            OneLineSelected();
            CAD.CopyTool();
            // Dialogs are turned off before the two picks finish the tool, so the copy count comes
            // from SetToolNumCopies.
            CAD.SetUseToolDialogs(false);
            CAD.SetToolNumCopies(2);
            CAD.SetXYPoint(0, 0);
            CAD.SetXYPoint(0, 2);

            // each copy lies one picked distance further on
            var h = Handles(CAD);
            // Unlike CopySelected, which splits its offset over the copies, the tool repeats the
            // picked offset of 2 for each copy, giving (1,3) and (1,5).
            Assert.Equal(3, h.Count);
            AssertPoint(1, 3, Point(CAD, h[1], 0));
            AssertPoint(1, 5, Point(CAD, h[2], 0));
        }

        [Fact]
        public void UndoTakesBackTheLastChange()
        {
            OneLineSelected();
            // Moves by (10,0), so the start goes from (1,1) to (11,1).
            CAD.MoveSelected(0, 0, 10, 0);
            AssertPoint(11, 1, Point(CAD, Handles(CAD)[0], 0));

            CAD.UndoTool();
            var h = Handles(CAD);
            // Undo leaves one line, not the moved one beside the old, and puts it back at (1,1).
            Assert.Single(h);
            AssertPoint(1, 1, Point(CAD, h[0], 0));

            CAD.RedoTool();
            AssertPoint(11, 1, Point(CAD, Handles(CAD)[0], 0));
        }

        [Fact]
        public void EachUndoTakesBackOneOperation()
        {
            OneLineSelected();
            CAD.CopySelected(0, 0, 0, 4, 2);
            CAD.CopySelected(0, 0, 10, 0, 1);
            // The second call added one entity, so it copied only the one selected line.
            Assert.Equal(4, Handles(CAD).Count);

            CAD.UndoTool();
            Assert.Equal(3, Handles(CAD).Count);
            // Each undo takes back one call's copies: 4 to 3, then 3 to 1.
            CAD.UndoTool();
            Assert.Single(Handles(CAD));
        }

        [Fact]
        public void LastDrawnEntityIsColouredByItsHandle()
        {
            // as the stripe and locate routines do: draw, then colour or erase the last entity
            CAD.AddLine(0, 0, 1, 0);
            CAD.AddLine(0, 1, 1, 1);
            long last = CAD.GetLastHandle();
            // GetLastHandle gives the newest entity, the last in drawing order.
            Assert.Equal(Handles(CAD)[1], last);
            Assert.True(CAD.SetColor(last, 6));
            Assert.Equal(6, CAD.GetColor(last));
        }

        [Fact]
        public void LayersAndColoursAreKeptPerEntity()
        {
            // A handle of -1 sets the layer and colour that later entities take, as the new line
            // shows.
            CAD.SetLayer(-1, 5);
            CAD.SetColor(-1, 3);
            CAD.AddLine(0, 0, 1, 1);
            long h = Handles(CAD)[0];
            Assert.Equal(5, CAD.GetLayer(h));
            Assert.Equal(3, CAD.GetColor(h));

            Assert.True(CAD.SetLayer(h, 7));
            // With one entity in the drawing, h + 1 names none and SetLayer reports false.
            Assert.False(CAD.SetLayer(h + 1, 7));
            // The RGB colour is set and read apart from the colour number used above.
            CAD.SetColorRGB(h, 10, 20, 30);
            long r, g, b;
            CAD.GetColorRGB(h, out r, out g, out b);
            Assert.Equal(7, CAD.GetLayer(h));
            Assert.Equal(new long[] { 10, 20, 30 }, new[] { r, g, b });

            Assert.True(CAD.SetLayerName(7, "Cut lines"));
            Assert.Equal("Cut lines", CAD.GetLayerName(7));
            // Display is switched per layer number, here the layer the line was moved to.
            CAD.SetLayerDisplay(7, false);
            Assert.False(CAD.GetLayerDisplay(7));
        }
    }
}
