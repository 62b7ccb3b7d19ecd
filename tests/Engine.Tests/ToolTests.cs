using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;
using CADEngine.NET;
using lorrira;
using Xunit;

namespace Engine.Tests
{
    /// <summary>
    /// The tools the two-letter commands start by name: snaps, tilt, group, clipboard, guide
    /// lines, zoom to the paper and bitmaps.
    /// </summary>
    public class ToolTests : CadTestBase
    {
        public ToolTests()
        {
            // clicks given as absolute points, not offsets from the last one
            CAD.SetRelativeMode(false);
        }

        /// <summary>
        /// Types a two-letter command on the command line, as the keys reach the tool manager.
        /// </summary>
        private void Type(string command)
        {
            foreach (char c in command)
            {
                KeyPressEventArgs e = new KeyPressEventArgs(c);
                CAD.m_DB.m_ToolMgr.OnKeypress(ref e, ref CAD.m_DB, false);
            }
        }

        private static void AssertPoint(double x, double y, double[] p)
        {
            Assert.Equal(x, p[0], 6);
            Assert.Equal(y, p[1], 6);
        }

        private double[] Extents(long handle)
        {
            double xLL, yLL, xUR, yUR;
            Assert.True(CAD.GetEntityExtents(handle, out xLL, out yLL, out xUR, out yUR));
            return new[] { xLL, yLL, xUR, yUR };
        }

        [Fact]
        public void EachTwoLetterCommandStartsTheToolOfItsName()
        {
            CAD.AddLine(0, 0, 2, 0);
            CAD.SelectAll();
            var started = new List<int>();
            CAD.ToolInit += (id, nested) => started.Add(id);

            foreach (string command in new[] { "ZM", "BI", "G1", "G2", "SP", "T1", "T2", "C1", "GP" })
                Type(command);
            CAD.SelectAll();
            Type("C2");

            Assert.Equal(new[] { Defines.CMD_ZoomMarkerTool, Defines.CMD_BitmapTool, Defines.CMD_GuideLineTool,
                Defines.CMD_DeleteGuideLine, Defines.CMD_SnapPerpendicularTool, Defines.CMD_T1Tool, Defines.CMD_T2Tool,
                Defines.CMD_CBCopyTool, Defines.CMD_GroupTool, Defines.CMD_CBCutTool }, started);
        }

        [Fact]
        public void TypingTRStartsTheTrimTool()
        {
            var started = new List<int>();
            CAD.ToolInit += (id, nested) => started.Add(id);
            Type("TR");
            Assert.Equal(new[] { Defines.CMD_TrimTool }, started);
        }

        [Fact]
        public void SnapsGiveTheMidPointAndTheFootOfThePerpendicular()
        {
            CAD.AddLine(0, 0, 10, 0);
            CAD.ZoomAllTool();

            // perpendicular from the line's first point (3,5), clicked on the line far from the foot
            CAD.LineTool();
            CAD.SetXYPoint(3, 5);
            Type("SP");
            CAD.SetXYPoint(8, 0.01);
            long h = Handles(CAD)[1];
            AssertPoint(3, 5, Point(CAD, h, 0));
            AssertPoint(3, 0, Point(CAD, h, 1));

            // the foot may lie on the line's extension
            CAD.LineTool();
            CAD.SetXYPoint(-2, 4);
            Type("SP");
            CAD.SetXYPoint(1, 0);
            AssertPoint(-2, 0, Point(CAD, Handles(CAD)[2], 1));

            CAD.LineTool();
            CAD.SetXYPoint(3, 5);
            CAD.SnapMidPointTool();
            CAD.SetXYPoint(8, 0.01);
            AssertPoint(5, 0, Point(CAD, Handles(CAD)[3], 1));

            // a click on no line gives no point: the line still waits for its end
            CAD.LineTool();
            CAD.SetXYPoint(3, 5);
            Type("SP");
            CAD.SetXYPoint(5, 3);
            Assert.Equal(4, Handles(CAD).Count);
            Assert.Equal(Defines.CMD_LineTool, CAD.IsTool());
        }

        /// <summary>
        /// Right-clicks at a screen point, as the mouse reaches the control.
        /// </summary>
        private void RightClick(Point2D world)
        {
            System.Drawing.Point sp = CAD.m_DB.m_Pipeline.WorldToScreen(world);
            foreach (string handler in new[] { "OnMouseDown", "OnMouseUp" })
                typeof(CADControl).GetMethod(handler, System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                    .Invoke(CAD, new object[] { new MouseEventArgs(MouseButtons.Right, 1, sp.X, sp.Y, 0) });
        }

        [Fact]
        public void RightClickWithNoPointToSnapToGivesTheToolNoPoint()
        {
            // a right click snaps to the nearest point of the drawing; on an empty drawing there
            // is none, so the line tool is given no points and still waits for its start
            CAD.LineTool();
            RightClick(new Point2D(3, 5));
            RightClick(new Point2D(8, 1));
            Assert.Empty(Handles(CAD));
            Assert.Equal(Defines.CMD_LineTool, CAD.IsTool());
        }

        [Fact]
        public void TiltTurnsTheSelectionOneDegreeAboutItsCentre()
        {
            CAD.AddLine(0, 0, 2, 0);
            CAD.SelectAll();
            double c = Math.Cos(Math.PI / 180), s = Math.Sin(Math.PI / 180);

            Type("T1");
            long h = Handles(CAD)[0];
            AssertPoint(1 - c, -s, Point(CAD, h, 0));
            AssertPoint(1 + c, s, Point(CAD, h, 1));
            Assert.True(CAD.IsAnythingSelected());

            Type("T2");
            Type("T2");
            h = Handles(CAD)[0];
            Assert.Single(Handles(CAD));
            AssertPoint(1 - c, s, Point(CAD, h, 0));
            AssertPoint(1 + c, -s, Point(CAD, h, 1));

            // each tilt is one undo step
            CAD.UndoTool();
            AssertPoint(0, 0, Point(CAD, Handles(CAD)[0], 0));
        }

        [Fact]
        public void GroupAndClipboardTakeTheSelection()
        {
            CAD.AddLine(1, 1, 3, 1);
            CAD.AddLine(3, 1, 3, 4);
            CAD.SelectAll();

            // copy: the drawing stays, the clipboard holds a LAS drawing of the selection
            Type("C1");
            Assert.Equal(2, Handles(CAD).Count);
            MemoryStream data = (MemoryStream)Clipboard.GetDataObject().GetData(ToolCBCopy.CLIPBOARD_FORMAT);
            string las = Path.Combine(Dir, "clip.las");
            File.WriteAllBytes(las, data.ToArray());
            CADControl pasted = NewControl();
            Assert.True(pasted.LoadLAS(las));
            var ph = Handles(pasted);
            Assert.Equal(2, ph.Count);
            AssertPoint(3, 4, Point(pasted, ph[1], 1));
            pasted.Dispose();

            // group: one insert of a new definition, placed at the lower left of the selection
            Type("GP");
            var h = Handles(CAD);
            Assert.Single(h);
            Assert.Equal(Entity.KIND_SYMBOL, CAD.GetKind(h[0]));
            Assert.Equal("GROUP", CAD.GetSymbolName(h[0]));
            AssertPoint(1, 1, Point(CAD, h[0], 0));
            Assert.Equal(new[] { 1.0, 1.0, 3.0, 4.0 }, Extents(h[0]));

            // the next group takes the next free name; cut erases, and undo brings it back
            CAD.AddLine(5, 5, 6, 6);
            CAD.SelectAll();
            Type("GP");
            Assert.Equal("GROUP-1", CAD.GetSymbolName(Handles(CAD)[0]));
            CAD.SelectAll();
            Type("C2");
            Assert.Empty(Handles(CAD));
            CAD.UndoTool();
            Assert.Single(Handles(CAD));
        }

        [Fact]
        public void GuideLinesGoOnTheGuidesLayerAndOnlyGuidesAreDeleted()
        {
            CAD.SetLayer(-1, 4);
            CAD.AddLine(0, 0.1, 10, 0.1);
            CAD.AddLine(0, 0, 0, 8);
            CAD.ZoomAllTool();

            Type("G1");
            CAD.SetXYPoint(0, 0);
            CAD.SetXYPoint(10, 0);
            var h = Handles(CAD);
            Assert.Equal(3, h.Count);
            Assert.Equal(LayerMgr.GUIDES, CAD.GetLayer(h[2]));
            Assert.Equal(4, CAD.GetLayer(h[0]));
            CAD.AddLine(1, 1, 2, 1);
            Assert.Equal(4, CAD.GetLayer(Handles(CAD)[3]));

            // a pick nearer the drawn line still takes the guide; a pick far from it takes nothing
            Type("G2");
            CAD.SetXYPoint(5, 5);
            Assert.Equal(4, Handles(CAD).Count);
            Type("G2");
            CAD.SetXYPoint(5, 0.09);
            h = Handles(CAD);
            Assert.Equal(3, h.Count);
            Assert.DoesNotContain(LayerMgr.GUIDES, new[] { CAD.GetLayer(h[0]), CAD.GetLayer(h[1]), CAD.GetLayer(h[2]) });

            CAD.UndoTool();
            Assert.Equal(4, Handles(CAD).Count);
        }

        [Fact]
        public void WindowSelectReplacesTheEarlierSelection()
        {
            CAD.AddLine(0, 0, 2, 0);
            CAD.AddLine(0, 5, 2, 5);
            CAD.AddLine(0, 9, 2, 9);
            CAD.ZoomAllTool();
            CAD.SelectAll();

            // a window round the middle line only, drawn left to right
            CAD.SelectWindowTool();
            CAD.SetXYPoint(-1, 4);
            CAD.SetXYPoint(3, 6);
            var h = Handles(CAD);
            Assert.False(CAD.IsSelected(h[0]));
            Assert.True(CAD.IsSelected(h[1]));
            Assert.False(CAD.IsSelected(h[2]));
        }

        [Fact]
        public void BreakThatCutsNothingLeavesTheLineShown()
        {
            CAD.AddLine(0, 0, 10, 0);
            CAD.ZoomAllTool();

            // both break points beyond the line's ends: no piece is made, the line stays
            CAD.BreakEntityTool();
            CAD.SetXYPoint(5, 0);
            CAD.SetXYPoint(-3, 2);
            CAD.SetXYPoint(13, 2);
            var h = Handles(CAD);
            Assert.Single(h);
            AssertPoint(10, 0, Point(CAD, h[0], 1));
        }

        [Fact]
        public void ZoomMarkerShowsThePaperAndBitmapFillsTheClickedCorners()
        {
            Assert.True(PrinterSettings.InstalledPrinters.Count > 0, "printing needs a CUPS printer (see README)");
            CAD.AddLine(0, 0, 4, 0);
            CAD.ZoomAllTool();
            double[] before = new double[4];
            CAD.GetCurrentZoom(out before[0], out before[1], out before[2], out before[3]);

            // no paper laid out yet: the view stays
            CAD.ZoomMarkerTool();
            double[] z = new double[4];
            CAD.GetCurrentZoom(out z[0], out z[1], out z[2], out z[3]);
            Assert.Equal(before, z);

            // the print preview lays out the pages; the zoom shows them all, centred
            var vars = new PrintDlg.PrintVars { m_printDocument = new PrintDocument(), m_ScaleBy = 1.0 };
            using (Bitmap page = new Bitmap(400, 300))
            {
                Graphics g = Graphics.FromImage(page);
                DBPrint.PrintPreview(ref CAD.m_DB, page.Size, ref vars, ref g);
            }
            BRect2D paper = CAD.m_DB.m_BigPageRect;
            CAD.ZoomAllTool();
            CAD.ZoomMarkerTool();
            CAD.GetCurrentZoom(out z[0], out z[1], out z[2], out z[3]);
            Assert.True(z[0] <= paper.LL().x + 1e-6 && z[1] <= paper.LL().y + 1e-6);
            Assert.True(z[2] >= paper.UR().x - 1e-6 && z[3] >= paper.UR().y - 1e-6);
            Assert.Equal(paper.Center().x, (z[0] + z[2]) / 2, 6);
            Assert.Equal(paper.Center().y, (z[1] + z[3]) / 2, 6);
            Assert.True(Math.Abs(z[2] - z[0] - paper.Width()) < 1e-6 || Math.Abs(z[3] - z[1] - paper.Height()) < 1e-6);

            // bitmap: with the tool dialogs off the previous image is placed between the corners
            string png = Path.Combine(Dir, "label.png");
            using (Bitmap image = new Bitmap(20, 10))
                image.Save(png, System.Drawing.Imaging.ImageFormat.Png);
            CAD.m_DB.m_PreviousImagePath = png;
            Type("BI");
            CAD.SetUseToolDialogs(false);
            CAD.SetXYPoint(4, 3);
            CAD.SetXYPoint(1, 1);
            long b = Handles(CAD)[1];
            Assert.Equal(Entity.KIND_BITMAP, CAD.GetKind(b));
            Assert.Equal(new[] { 1.0, 1.0, 4.0, 3.0 }, Extents(b));
            CAD.UndoTool();
            Assert.Single(Handles(CAD));
        }
    }
}
