/*
 * Tests saving and loading drawings in LAS and in DXF (R11 and R2000). Each round trip writes into
 * the per-test folder and reads back into a second control from NewControl, so nothing the first
 * control holds leaks into what is checked. DrawSample and AssertSameSample are a pair: the sample
 * is a line, a half arc, a circle and a text on layer 4, and the checker expects just those four
 * in that order. Other tests cover text styles, a file held open elsewhere, an entity kind the
 * engine cannot draw, numbers under a comma culture, clashing block names, an unrecognised file
 * and symbol libraries merged at a point.
 */
using System;
using System.Globalization;
using System.IO;
using System.Threading;
using lorrira;
using Xunit;

namespace Engine.Tests
{
    public class FileTests : CadTestBase
    {
        private void DrawSample()
        {
            // Layer 4 applies to every entity drawn after it; AssertSameSample checks it on the
            // line only.
            CAD.SetLayer(-1, 4);
            CAD.AddLine(0, 0, 4, 0);
            CAD.AddArc(1, 0, 0, 1, -1, 0);
            CAD.AddCircle(10, 10, 13, 14);
            CAD.AddText(2, 3, "BACK");
        }

        private static void AssertSameSample(global::CADEngine.NET.CADControl cad)
        {
            var h = Handles(cad);
            Assert.Equal(4, h.Count);
            Assert.Equal(new long[] { Entity.KIND_LINE, Entity.KIND_ARC, Entity.KIND_CIRCLE, Entity.KIND_TEXT }, new[] { cad.GetKind(h[0]), cad.GetKind(h[1]), cad.GetKind(h[2]), cad.GetKind(h[3]) });
            // The layer must survive the round trip, not fall back to a default.
            Assert.Equal(4, cad.GetLayer(h[0]));
            Assert.Equal(new[] { 4.0, 0.0 }, Point(cad, h[0], 1));
            double cx, cy, r, start, span;
            Assert.True(cad.GetArcData(h[1], out cx, out cy, out r, out start, out span));
            Assert.Equal(0.0, cx, 6);
            Assert.Equal(0.0, cy, 6);
            Assert.Equal(1.0, r, 6);
            Assert.Equal(Math.PI, Math.Abs(span), 6);
            // Point 1 of the circle is checked by its distance 5 from the centre, as offsets of 3
            // and 4 give, not by its position.
            double[] c = Point(cad, h[2], 0), on = Point(cad, h[2], 1);
            Assert.Equal(10.0, c[0], 6);
            Assert.Equal(10.0, c[1], 6);
            Assert.Equal(5.0, Math.Sqrt((on[0] - c[0]) * (on[0] - c[0]) + (on[1] - c[1]) * (on[1] - c[1])), 6);
            Assert.Equal("BACK", cad.GetTextString(h[3]));
        }

        [Fact]
        public void LasFileIsSavedAndLoaded()
        {
            DrawSample();
            string file = Path.Combine(Dir, "sample.las");
            Assert.True(CAD.SaveLAS(file));

            var loaded = NewControl();
            // IsLAS is true here and false for the DXF file in the R11 test, so it tells the two
            // formats apart.
            Assert.True(loaded.IsLAS(file));
            Assert.True(loaded.LoadLAS(file));
            AssertSameSample(loaded);
        }

        [Fact]
        public void LasFileKeepsBoldAndItalicText()
        {
            CAD.AddText(0, 0, "PLAIN");
            // The flags sit in the current text settings and stay set, so the third text is bold
            // as well as italic.
            CAD.m_DB.m_Vars.m_TS.m_Bold = true;
            CAD.AddText(0, 2, "BOLD");
            CAD.m_DB.m_Vars.m_TS.m_Italic = true;
            CAD.AddText(0, 4, "BOLD ITALIC");
            string file = Path.Combine(Dir, "styled.las");
            Assert.True(CAD.SaveLAS(file));

            var loaded = NewControl();
            Assert.True(loaded.LoadLAS(file));
            var styles = new System.Collections.Generic.List<string>();
            foreach (long h in Handles(loaded))
            {
                Entity e;
                // The lookup takes an int, so the long handle is cast.
                loaded.m_DB.GetEntityByHandle(out e, (int)h);
                // GetTextSettings is called by reflection on the entity's runtime type and its
                // result cast to TextSettings.
                var ts = (TextSettings)e.GetType().GetMethod("GetTextSettings").Invoke(e, null);
                styles.Add(loaded.GetTextString(h) + ":" + ts.m_Bold + ":" + ts.m_Italic);
            }
            // Booleans concatenate as True and False, which the expected strings spell out.
            Assert.Equal(new[] { "PLAIN:False:False", "BOLD:True:False", "BOLD ITALIC:True:True" }, styles);
        }

        [Fact]
        public void LasFileOpenForReadingElsewhereIsLoaded()
        {
            DrawSample();
            string file = Path.Combine(Dir, "open.las");
            // File.OpenRead shares the file for reading only, so this passes only if IsLAS and
            // LoadLAS open it without asking for write access.
            Assert.True(CAD.SaveLAS(file));

            // another window has the drawing open for reading
            using (FileStream other = File.OpenRead(file))
            {
                var loaded = NewControl();
                Assert.True(loaded.IsLAS(file));
                Assert.True(loaded.LoadLAS(file));
                AssertSameSample(loaded);
            }
        }

        [Fact]
        public void LasFileWithAKindTheEngineDoesNotDrawLoadsTheRest()
        {
            CAD.AddLine(0, 0, 4, 0);
            CAD.AddCircle(10, 10, 13, 14);
            string file = Path.Combine(Dir, "knit.las");
            Assert.True(CAD.SaveLAS(file));
            // the first entity record (after the two ids and the definition and entity counts)
            // is of the knit kind, as an older program wrote it
            byte[] bytes = File.ReadAllBytes(file);
            // Only this one byte changes; the circle record after it stays as saved.
            bytes[16] = (byte)Entity.KIND_KNIT;
            File.WriteAllBytes(file, bytes);

            // the user answers the boxes the load shows
            int boxes = 0;
            // A WinForms timer ticks on this thread, also through the loop of a modal box shown
            // during the load, and each tick closes the first modal form it finds and counts it.
            var answer = new System.Windows.Forms.Timer { Interval = 200 };
            answer.Tick += (s, e) =>
            {
                foreach (System.Windows.Forms.Form f in System.Windows.Forms.Application.OpenForms)
                    if (f.Modal) { boxes++; f.Close(); break; }
            };
            answer.Start();
            var loaded = NewControl();
            // LoadLAS does not return while its box is up, so the timer has to close it.
            bool ok = loaded.LoadLAS(file);
            // Disposing stops the timer before the asserts run.
            answer.Dispose();

            Assert.True(ok);
            // Exactly one box was shown for the unknown kind.
            Assert.Equal(1, boxes);
            var h = Handles(loaded);
            // The line whose record was overwritten is gone and the circle after it still loads.
            Assert.Single(h);
            Assert.Equal(Entity.KIND_CIRCLE, loaded.GetKind(h[0]));
        }

        [Fact]
        public void DxfNumbersAreWrittenWithAPointUnderACommaCulture()
        {
            CultureInfo culture = Thread.CurrentThread.CurrentCulture;
            // de-DE writes a comma as the decimal separator, so culture-bound formatting would put
            // 4,25 in the file.
            Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
            try
            {
                CAD.AddLine(0.5, 0, 4.25, 1.5);
                string r11 = Path.Combine(Dir, "r11.dxf"), r2000 = Path.Combine(Dir, "r2000.dxf");
                Assert.True(CAD.SaveDXF(r11));
                Assert.True(CAD.SaveDxfR2000(r2000));

                foreach (string file in new[] { r11, r2000 })
                {
                    string[] lines = File.ReadAllLines(file);
                    // Contains on the lines array matches whole lines, so each number must stand
                    // alone on its line.
                    Assert.Contains("4.25", lines);
                    // The 2.375 checked next is (0.5 + 4.25) / 2, the middle of the line's x
                    // range.
                    Assert.Contains("1.5", lines);
                    // the centre of the view
                    Assert.Contains("2.375", lines);
                    Assert.DoesNotContain("4,25", lines);
                }
            }
            finally
            {
                // Restored in finally so later tests on this thread get their own culture back.
                Thread.CurrentThread.CurrentCulture = culture;
            }
        }

        [Fact]
        public void DxfR11FileIsSavedAndLoadedBack()
        {
            DrawSample();
            string file = Path.Combine(Dir, "sample.dxf");
            Assert.True(CAD.SaveDXF(file));

            var loaded = NewControl();
            Assert.False(loaded.IsLAS(file));
            Assert.True(loaded.LoadDXF(file));
            AssertSameSample(loaded);
        }

        [Fact]
        public void DxfR2000FileWithSymbolsIsLoadedBack()
        {
            CAD.AddLine(0, 0, 1, 0);
            CAD.AddLine(1, 0, 1, 1);
            CAD.SelectAll();
            // SymbolCreate leaves a placement, so the AddSymbol at (5,6) is the second entity,
            // h[1].
            CAD.SymbolCreate("BUTTON", 0, 0);
            CAD.AddSymbol("BUTTON", 5, 6);
            string file = Path.Combine(Dir, "symbols.dxf");
            Assert.True(CAD.SaveDxfR2000(file));

            var loaded = NewControl();
            Assert.True(loaded.LoadDXF(file));
            Assert.Equal(1, loaded.GetSymbolDefinitionCount());
            Assert.Equal("BUTTON", loaded.GetSymbolDefName(0));
            Assert.Equal(2, loaded.GetSymbolPlacementCount("BUTTON"));
            var h = Handles(loaded);
            Assert.Equal(Entity.KIND_SYMBOL, loaded.GetKind(h[1]));
            // The insertion point survives the R2000 round trip.
            Assert.Equal(new[] { 5.0, 6.0 }, Point(loaded, h[1], 0));
        }

        [Fact]
        public void DxfBlockWithATakenNameIsRenamedWithItsInserts()
        {
            CAD.AddLine(0, 0, 1, 0);
            CAD.SelectAll();
            CAD.SymbolCreate("BUTTON", 0, 0);
            string file = Path.Combine(Dir, "button.dxf");
            CAD.SaveDXF(file);

            var loaded = NewControl();
            Assert.True(loaded.LoadDXF(file));
            // The second load of the same file brings a block named BUTTON into a control that
            // already has one.
            Assert.True(loaded.LoadDXF(file));

            Assert.Equal(2, loaded.GetSymbolDefinitionCount());
            string second = loaded.GetSymbolDefName(1);
            // Only that the new name differs is checked, not what it is.
            Assert.NotEqual("BUTTON", second);
            var h = Handles(loaded);
            Assert.Equal("BUTTON", loaded.GetSymbolName(h[0]));
            // Each placement points at its own definition: the first keeps BUTTON, the second
            // takes the new name.
            Assert.Equal(second, loaded.GetSymbolName(h[1]));
        }

        [Fact]
        public void FileThatIsNeitherLasNorDxfLoadsNothing()
        {
            string file = Path.Combine(Dir, "notes.dxf");
            // 999 is the DXF comment group code, so the text opens like DXF but holds no drawing.
            File.WriteAllText(file, "999\nnot a drawing\n");

            Assert.False(CAD.LoadDXF(file));
            // The failed load leaves the drawing empty.
            Assert.Empty(Handles(CAD));
        }

        [Fact]
        public void SymbolDefinitionsAreLoadedAndMergedAtAPoint()
        {
            // a symbol library: the definition, placed at the origin by SymbolCreate, and a line
            CAD.AddLine(0, 0, 1, 0);
            CAD.AddLine(1, 0, 1, 1);
            CAD.SelectAll();
            CAD.SymbolCreate("POCKET", 0, 0);
            CAD.DeSelectAll();
            CAD.AddLine(2, 2, 3, 3);
            string file = Path.Combine(Dir, "library.las");
            CAD.SaveLAS(file);

            var target = NewControl();
            // From the LAS library only the definition comes in: neither its placement nor the
            // loose line is drawn.
            Assert.True(target.LoadDXFDefs(file));
            Assert.Equal(1, target.GetSymbolDefinitionCount());
            Assert.Equal("POCKET", target.GetSymbolDefName(0));
            Assert.Empty(Handles(target));

            target.SymbolPlace("POCKET", 20, 20);
            var placed = Handles(target);
            Assert.Single(placed);
            Assert.Equal("POCKET", target.GetSymbolName(placed[0]));
            // SymbolPlace puts the insertion point on the given point.
            Assert.Equal(new[] { 20.0, 20.0 }, Point(target, placed[0], 0));

            // merging puts the lower left of what the file holds on the point
            target.MergeDXFWithPoint(file, 10, 10);
            var merged = Handles(target);
            // The file spans (0,0) to (3,3), so its lower left moves to (10,10): the placement
            // lands there and the line runs from (12,12) to (13,13), after the placement already
            // at (20,20).
            Assert.Equal(3, merged.Count);
            Assert.Equal(Entity.KIND_SYMBOL, target.GetKind(merged[1]));
            Assert.Equal(new[] { 10.0, 10.0 }, Point(target, merged[1], 0));
            Assert.Equal(new[] { 12.0, 12.0 }, Point(target, merged[2], 0));
            Assert.Equal(new[] { 13.0, 13.0 }, Point(target, merged[2], 1));
        }
    }
}
