/*
 * Lays out and renders a drawing for printing as a grid of page-sized tiles. DrawPaper does the
 * layout: it sizes one page from the printer's printable area and the drawing bounds, and counts
 * the columns and rows that cover the drawing. It builds an outline entity for each tile in
 * DB.m_PaperA and registers each tile with DB.UpdateTile. PrintPreview draws that paper layout and
 * then the drawing on screen, while Print maps one tile, vars.m_TileRect, onto a page. Both set
 * the pen manager's all-black and bold-factor options just around DBDraw.Draw, then reset them to
 * false and 0.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;

namespace lorrira
{
    public class DBPrint
    {
        /// <summary>
        /// Remembers the paper size last installed by GetPrintableArea. It holds the shrunken
        /// custom size, so the next call sees a matching size and does not shrink the paper again.
        /// </summary>
        private static PaperSize m_currentPaperSize = new PaperSize();

        /// <summary>
        /// Style -1 draws nothing. Style 1 draws two 25-unit strokes pointing inward at each corner
        /// of the rectangle from p0 (lower-left) to p1 (upper-right). Any other style draws a
        /// filled disc of diameter 50 centred on each corner, because each disc's box starts 25
        /// units left of and above the corner.
        /// </summary>
        public static void PrintRegMarks(ref Graphics G, int PrintRefStyle, Point p0, Point p1)
        {
            int markLen = 25;
            Pen pen = new Pen(Color.Black, 2f)
            {
                EndCap = LineCap.Round
            };
            if (PrintRefStyle != -1)
            {
                Point p2;
                if (PrintRefStyle == 1)
                {
                    p2 = p0;
                    G.DrawLine(pen, p2.X + markLen, p2.Y, p2.X, p2.Y);
                    G.DrawLine(pen, p2.X, p2.Y - markLen, p2.X, p2.Y);
                    p2 = new Point(p1.X, p0.Y);
                    G.DrawLine(pen, p2.X - markLen, p2.Y, p2.X, p2.Y);
                    G.DrawLine(pen, p2.X, p2.Y - markLen, p2.X, p2.Y);
                    p2 = p1;
                    G.DrawLine(pen, p2.X - markLen, p2.Y, p2.X, p2.Y);
                    G.DrawLine(pen, p2.X, p2.Y + markLen, p2.X, p2.Y);
                    p2 = new Point(p0.X, p1.Y);
                    G.DrawLine(pen, p2.X + markLen, p2.Y, p2.X, p2.Y);
                    G.DrawLine(pen, p2.X, p2.Y + markLen, p2.X, p2.Y);
                    pen.Dispose();
                    return;
                }
                SolidBrush br = new SolidBrush(Color.Black);
                int markDiameter = 50;
                p2 = p0;
                G.FillEllipse(br, p2.X - markLen, p2.Y - markLen, markDiameter, markDiameter);
                p2 = new Point(p1.X, p0.Y);
                G.FillEllipse(br, p2.X - markLen, p2.Y - markLen, markDiameter, markDiameter);
                p2 = p1;
                G.FillEllipse(br, p2.X - markLen, p2.Y - markLen, markDiameter, markDiameter);
                p2 = new Point(p0.X, p1.Y);
                G.FillEllipse(br, p2.X - markLen, p2.Y - markLen, markDiameter, markDiameter);
                br.Dispose();
            }
            pen.Dispose();
        }

        public static void PrintPageNumber(ref Graphics G, string sPageNumber, Point p0)
        {
            FontStyle fs = FontStyle.Regular;
            // The 12-pixel label is centred both horizontally and vertically on p0, so callers
            // pass the point where the text's middle should sit.
            Font f = new Font("Arial", 12f, fs, GraphicsUnit.Pixel);
            SolidBrush br = new SolidBrush(Color.Black);
            StringFormat sf = new StringFormat
            {
                Alignment = StringAlignment.Center,
                LineAlignment = StringAlignment.Center
            };
            G.DrawString(sPageNumber, f, Brushes.Black, (float)p0.X, (float)p0.Y, sf);
            sf.Dispose();
            br.Dispose();
            f.Dispose();
        }

        /// <summary>
        /// Paper outlines are drawn first so the drawing is painted over them; the pen options are
        /// reset to false and 0 afterwards, not to their previous values.
        /// </summary>
        public static void PrintPreview(ref DBase DB, System.Drawing.Size DeviceSize, ref CADEngine.NET.PrintDlg.PrintVars vars, ref Graphics G)
        {
            Point2D p1 = new Point2D(0.0, 0.0);

            DB.SetPipeline(p1, DeviceSize.Width, DeviceSize.Height);
            DrawPaper(ref DB, ref G, ref vars);
            DB.m_PenMgr.m_AllBlack = vars.m_AllBlack;
            DB.m_PenMgr.m_BoldFactor = vars.m_BoldFactor;
            DBDraw.Draw(ref DB, ref G);
            DB.m_PenMgr.m_AllBlack = false;
            DB.m_PenMgr.m_BoldFactor = 0;
        }

        public static void Print(ref DBase DB, PrintPageEventArgs e, ref CADEngine.NET.PrintDlg.PrintVars vars, ref Graphics G)
        {
            if (!vars.m_PrintMe)
                return;
            if (vars.m_TileRect == null)
            {
                return;
            }
            else
            {
                Point loc = e.MarginBounds.Location;
                if (e.PageSettings.HardMarginX != 0.0)
                {
                    loc.X = 0;
                    loc.Y = 0;
                }
                else
                {
                    loc.X = 12;
                    loc.Y = 12;
                }
                loc.X = 0;
                loc.Y = 0;
                RectangleF printableArea = GetPrintableArea(ref vars.m_printDocument, vars.m_Landscape);
                int iWidth = (int)printableArea.Width;
                int iHeight = (int)printableArea.Height;
                // The page's lower-left (0, iHeight) and upper-right (iWidth, 0) receive the
                // tile's world corners; a printable area of 800 by 1050 gives p0 (0, 1050) and p1
                // (800, 0).
                Point p0 = new Point(loc.X, loc.Y + iHeight);
                Point p1 = new Point(loc.X + iWidth, loc.Y);
                DB.m_Pipeline.SetWorld2D(new Point2D(p0.X, p0.Y), new Point2D(p1.X, p1.Y), vars.m_TileRect.LL(), vars.m_TileRect.UR(), false);
                DB.m_PenMgr.m_AllBlack = vars.m_AllBlack;
                DB.m_PenMgr.m_BoldFactor = vars.m_BoldFactor;
                DB.m_PrintMode = true;
                DBDraw.Draw(ref DB, ref G);
                // Registration marks and the page number appear only when the layout has more than
                // one tile and the mark style is not -1; the number is centred horizontally, 4
                // units above the page bottom.
                if (DB.m_TileMgr.m_TileStore.Count > 1 && vars.m_PrintRefStyle != -1)
                {
                    PrintRegMarks(ref G, vars.m_PrintRefStyle, p0, p1);
                    PrintPageNumber(ref G, vars.m_PageNumberString, new Point(loc.X + iWidth / 2, loc.Y + iHeight - 4));
                }
                DB.m_PenMgr.m_BoldFactor = 0;
                DB.m_PenMgr.m_AllBlack = false;
                DB.m_PrintMode = false;
            }
        }

        /// <summary>
        /// Edges of B are divided by 100, turning System.Drawing.Printing hundredths of an inch
        /// into inches. The factor is the larger of extent width over right and extent height over
        /// bottom, so the extent fits both ways: 100 by 50 on 8.5 by 11 gives 11.76 against 4.55
        /// and takes 11.76. A positive ScaleBy replaces the factor before Expand.
        /// </summary>
        public static BRect2D GetPrintRect(Rectangle B, BRect2D Ext, double ScaleBy)
        {
            double worldToPage = 1.0;
            double Width = Ext.Width();
            double Height = Ext.Height();
            double top = (double)((double)B.Top / 100.0);
            double left = (double)((double)B.Left / 100.0);
            double right = (double)((double)B.Right / 100.0);
            double bottom = (double)((double)B.Bottom / 100.0);

            if (Width / right > Height / bottom)
            {
                worldToPage = Width / right;
            }
            else
            {
                worldToPage = Height / bottom;
            }
            BRect2D K = new BRect2D(new Point2D(left, top), new Point2D(right, bottom));
            if (ScaleBy > 0.0)
            {
                worldToPage = ScaleBy;
            }
            K.Expand(worldToPage);
            return K;
        }

        /// <summary>
        /// When the printer reports zero hard margins, the paper becomes a custom size 25
        /// hundredths of an inch smaller on every side, so 850 by 1100 becomes 800 by 1050, and the
        /// printable area is read again.
        /// </summary>
        public static RectangleF GetPrintableArea(ref PrintDocument printDocument, bool landscape)
        {
            float Width = printDocument.DefaultPageSettings.HardMarginX;
            float Height = printDocument.DefaultPageSettings.HardMarginY;
            RectangleF a = printDocument.DefaultPageSettings.PrintableArea;
            if ((double)Width == 0.0 && (double)Height == 0.0)
            {
                PaperSize ps = printDocument.DefaultPageSettings.PaperSize;
                if (m_currentPaperSize.Width != ps.Width || m_currentPaperSize.Height != ps.Height)
                {
                    int margin = 25;
                    printDocument.DefaultPageSettings.PaperSize = new PaperSize("custom", ps.Width - margin * 2, ps.Height - margin * 2);
                    m_currentPaperSize = printDocument.DefaultPageSettings.PaperSize;
                    a = printDocument.DefaultPageSettings.PrintableArea;
                }
            }
            // A printer that reports no printable area (Mono's printing does not) prints on the
            // whole paper.
            if (a.Width == 0 && a.Height == 0)
            {
                PaperSize paper = printDocument.DefaultPageSettings.PaperSize;
                a = new RectangleF(0, 0, paper.Width, paper.Height);
            }
            // Landscape swaps width and height so callers see the page as it will be oriented.
            if (landscape)
            {
                float tmp = a.Width;
                a.Width = a.Height;
                a.Height = tmp;
            }
            return a;
        }

        /// <summary>
        /// Only four factors are handled: 0 grows the extent with Expand(1.05), 1 passes 1, and 2
        /// and 4 pass their reciprocals 0.5 and 0.25; any other ScaleBy leaves Ext unchanged.
        /// </summary>
        public static void ScaleWorldExtents(ref BRect2D Ext, double ScaleBy)
        {
            if (ScaleBy == 0.0)
            {
                Ext.Expand(1.05);
                return;
            }
            if (ScaleBy == 1.0)
            {
                Ext.Expand(ScaleBy);
                return;
            }
            if (ScaleBy == 2.0)
            {
                Ext.Expand(1.0 / ScaleBy);
                return;
            }
            if (ScaleBy == 4.0)
            {
                Ext.Expand(1.0 / ScaleBy);
            }
        }

        /// <summary>
        /// ScaleBy 0 means a single page. Otherwise each count is the extent divided by the page
        /// size in inches, rounded up: 20 by 30 on an 800 by 1050 area gives 2.5 and 2.86, so 3
        /// columns and 3 rows.
        /// </summary>
        public static void CalcPaperCnt(out int RowCnt, out int ColCnt, BRect2D Ext, RectangleF P, double ScaleBy)
        {
            RowCnt = 1;
            ColCnt = 1;
            if (ScaleBy == 0.0)
            {
                return;
            }
            double derivedWidth = Ext.Width();
            double derivedHeight = Ext.Height();
            double aw = derivedWidth / ((double)P.Width / 100.0);
            double ah = derivedHeight / ((double)P.Height / 100.0);
            RowCnt = (int)Math.Ceiling(ah);
            ColCnt = (int)Math.Ceiling(aw);
        }

        /// <summary>
        /// The quick path redraws the outlines left by an earlier full call, and draws nothing if
        /// there are none yet. The full path rebuilds DB.m_PageRect, DB.m_BigPageRect, DB.m_PaperA
        /// and the tile records; only the row count is written back to vars.
        /// </summary>
        public static void DrawPaper(ref DBase DB, ref Graphics G, ref CADEngine.NET.PrintDlg.PrintVars vars)
        {
            double scaleBy = vars.m_ScaleBy;
            bool quickDrawPaper = vars.m_QuickDrawPaper;
            Matrix m = new Matrix();
            if (quickDrawPaper)
            {
                if (DB.m_PaperA != null)
                {
                    DB.m_PaperA.Draw(ref G, ref DB, ref DB.m_Pipeline, m);
                }
                return;
            }
            BRect2D ext = DB.GetBounds();
            ScaleWorldExtents(ref ext, scaleBy);
            RectangleF area = GetPrintableArea(ref vars.m_printDocument, vars.m_Landscape);
            DB.m_PageRect = GetPrintRect(Math2D.RectangleFToRectangle(area), ext, scaleBy);
            CalcPaperCnt(out int RowCnt, out int ColCnt, ext, area, scaleBy);
            vars.m_Rows = RowCnt;
            // The big rectangle spans ColCnt pages across and RowCnt pages down from the page
            // rectangle's minimum corner, and is then centred on the extent.
            double sx = DB.m_PageRect.Width() * ColCnt;
            double sy = DB.m_PageRect.Height() * RowCnt;
            DB.m_BigPageRect = new BRect2D
            {
                m_min =
                {
                    x = DB.m_PageRect.m_min.x,
                    y = DB.m_PageRect.m_min.y
                },
                m_max =
                {
                    x = sx + DB.m_PageRect.m_min.x,
                    y = sy + DB.m_PageRect.m_min.y
                }
            };
            DB.m_PaperA = new EntList();
            Point2D moveAmt = new Point2D(ext.Center() - DB.m_BigPageRect.Center());
            DB.m_BigPageRect.Move(moveAmt);

            moveAmt = new Point2D(DB.m_BigPageRect.UL() - DB.m_PageRect.UL());
            DB.m_PageRect.Move(moveAmt);
            moveAmt = new Point2D(0.0, 0.0);

            BRect2D temp = new BRect2D(DB.m_PageRect.LL(), DB.m_PageRect.UR());
            // Columns run in the outer loop and rows in the inner one. moveAmt is zero for the
            // first row of each column, then steps down one page height. After each column the
            // page rectangle shifts one width right and temp restarts from it, which leaves
            // DB.m_PageRect just right of the last column.
            for (int i = 0; i < ColCnt; i++)
            {
                for (int j = 0; j < RowCnt; j++)
                {
                    temp.Move(moveAmt);
                    // Highlighted tiles are filled pale yellow; point 4 repeats point 0 to close
                    // the outline.
                    bool hlit = DB.HightlightThisTile(j, i);
                    Paper2D p = new Paper2D();
                    p.SetColor(9);
                    p.SetLType(0);
                    p.SetIsLinear(true);
                    p.SetDrawFilled(hlit, Color.FromArgb(245, 255, 176));
                    p.SetPoint(0, temp.LL());
                    p.SetPoint(1, temp.LR());
                    p.SetPoint(2, temp.UR());
                    p.SetPoint(3, temp.UL());
                    p.SetPoint(4, temp.LL());
                    DB.m_PaperA.Add(p);
                    DB.UpdateTile(j, i, temp, hlit);
                    moveAmt = new Point2D(0.0, -DB.m_PageRect.Height());
                }
                DB.m_PageRect.Move(new Point2D(DB.m_PageRect.Width(), 0.0));
                temp = new BRect2D(DB.m_PageRect.LL(), DB.m_PageRect.UR());
                moveAmt = new Point2D(0.0, 0.0);
            }
            // The view is fitted to the big rectangle grown by Expand(1.05), and its screen area
            // is filled with the window colour as the paper background. DB.m_WhiteArea keeps that
            // area in world coordinates.
            DB.m_BigPageRect.Expand(1.05);
            DB.m_Pipeline.SetWorld2D(DB.m_BigPageRect.LL(), DB.m_BigPageRect.UR(), true);
            Point p2 = DB.m_Pipeline.WorldToScreen(DB.m_BigPageRect.UL());
            Point p3 = DB.m_Pipeline.WorldToScreen(DB.m_BigPageRect.LR());
            Rectangle B = new Rectangle(p2, new Size(p3.X - p2.X, p3.Y - p2.Y));
            G.FillRectangle(SystemBrushes.Window, B);
            DB.m_WhiteArea = DB.m_Pipeline.ScreenToWorld(B);
            DB.m_PaperA.Draw(ref G, ref DB, ref DB.m_Pipeline, m);
        }
    }
}
