/*
 * Renders the drawing database onto a Graphics surface, either directly or through a cached
 * back-buffer bitmap. Paint first maps the device rectangle onto the pipeline's current world
 * corners. While the tool manager holds rubber-band entities, it copies the cached bitmap and
 * draws those entities over it. Otherwise it rebuilds the bitmap through Draw only when the buffer
 * no longer matches the drawing hash and view, then copies it to the screen.
 */
using CADEngine.NET;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace lorrira
{
    public class DBDraw
    {
        public static void Draw(ref DBase DB, ref System.Drawing.Graphics G)
        {
            // Both kinds of point marker are off in print mode, whatever the user settings say.
            bool bShowConsPoints = DB.m_Vars.m_ShowConstPoints && !DB.m_PrintMode;
            bool bShowRefPoints	= DB.m_Vars.m_ShowHandlePoints && !DB.m_PrintMode;
            // Marker positions are gathered during the entity loop and drawn after it, so every
            // marker lands on top of all entities rather than under later ones.
            Point2DArray consPts = new Point2DArray();
            Point2DArray refPts	= new Point2DArray();
            Matrix m = new Matrix();
            BRect2D windowBounds = DB.m_Pipeline.GetWorldWindow();

            int iCount = DB.m_EntList.Count;
            for (int i = 0; i < iCount; i++)
            {
                Entity e = DB.m_EntList[i];
                // An entity is drawn only if it is not erased, its bounds intersect the visible
                // world window, and its layer passes DB.LayerOK; culled entities add no markers
                // either.
                if (!e.IsErased())
                {
                    BRect2D bounds = e.GetBounds(ref DB);
                    if (bounds.Intersect(ref windowBounds) && DB.LayerOK(e.GetLayer()))
                    {
                        e.Draw(ref G, ref DB, ref DB.m_Pipeline, m);
                        if (bShowConsPoints)
                            e.GetConstructionPoints(ref consPts);
                        if (bShowRefPoints)
                            e.GetReferencePoint(ref refPts);
                    }
                }
            }
            iCount = consPts.Count;
            for (int j = 0; j < iCount; j++)
            {
                DrawConstructionPoint(ref DB, ref G, consPts[j]);
            }
            iCount = refPts.Count;
            for (int k = 0; k < iCount; k++)
            {
                DrawReferencePoint(ref DB, ref G, refPts[k]);
            }
        }

        public static void OnPaint(ref DBase DB, System.Drawing.Size DeviceSize, PaintEventArgs pe)
        {
            var graphics = pe.Graphics;
            Paint(ref DB, DeviceSize, ref graphics);
        }

        public static void DrawConstructionPoint(ref DBase DB, ref Graphics G, Point2D p)
        {
            // Draws an X whose arms reach dotRadius pixels from the projected point, so its size
            // ignores zoom; a point mapped to (100, 50) gives segments (98, 48)-(102, 52) and (98,
            // 52)-(102, 48).
            int dotRadius = 2;
            Pen black = Pens.Black;
            Point p0 = DB.m_Pipeline.WorldToScreen(p);

            G.DrawLine(black, p0.X - dotRadius, p0.Y - dotRadius, p0.X + dotRadius, p0.Y + dotRadius);
            G.DrawLine(black, p0.X - dotRadius, p0.Y + dotRadius, p0.X + dotRadius, p0.Y - dotRadius);
        }

        public static void DrawReferencePoint(ref DBase DB, ref Graphics G, Point2D p)
        {
            int point_Dot_Radius = 3;
            Pen black = Pens.Black;
            Point p0 = DB.m_Pipeline.WorldToScreen(p);

            G.DrawLine(black, p0.X - point_Dot_Radius, p0.Y, p0.X + point_Dot_Radius, p0.Y);
            G.DrawLine(black, p0.X, p0.Y - point_Dot_Radius, p0.X, p0.Y + point_Dot_Radius);
            G.DrawLine(black, p0.X - point_Dot_Radius, p0.Y - point_Dot_Radius, p0.X + point_Dot_Radius, p0.Y + point_Dot_Radius);
            G.DrawLine(black, p0.X - point_Dot_Radius, p0.Y + point_Dot_Radius, p0.X + point_Dot_Radius, p0.Y - point_Dot_Radius);
        }

        public static void Paint(ref DBase DB, System.Drawing.Size DeviceSize, ref Graphics G)
        {

            // The device corners are taken as lower-left (0, Height) and upper-right (Width, 0)
            // because screen y grows downward; an 800 by 600 client gives p1 (0, 600) and p2 (800,
            // 0), which SetWorld2D pairs with the pipeline's current world corners.
            Point2D DevicePoint = new Point2D(0.0, 0.0);
            Point2D p1 = new Point2D
            {
                x = DevicePoint.x,
                y = DevicePoint.y + DeviceSize.Height
            };
            Point2D p2 = new Point2D
            {
                x = p1.x + DeviceSize.Width,
                y = DevicePoint.y
            };
            Point2D p3 = DB.m_Pipeline.GetWorldLL();
            Point2D p4 = DB.m_Pipeline.GetWorldUR();
            DB.m_Pipeline.SetWorld2D(p1, p2, p3, p4);
            EntList l = DB.m_ToolMgr.GetRubberList();
            Entity rubberLine = DB.m_ToolMgr.GetRubberLine();
            Matrix rubberMatrix = DB.m_ToolMgr.GetRubberMatrix();
            int Count = 0;
            if (l != null)
            {
                Count = l.GetCount();
            }
            // With rubber entities active, the cached bitmap is copied as-is and the temporary
            // entities are drawn over it, so a tool drag does not re-render the stored drawing.
            if (Count > 0 || rubberLine != null)
            {
                G.DrawImageUnscaled(DB.m_BackBuffer.m_Bitmap, 0, 0);
                Entity entity = null;
                if (l != null && l.First(out entity))
                {
                    do
                    {
                        // Each rubber entity is drawn with line type and width forced to 0, then
                        // gets its own values back, so its stored attributes are unchanged
                        // afterwards.
                        int lType = entity.GetLType();
                        entity.SetLType(0);
                        int width = entity.GetWidth();
                        entity.SetWidth(0);
                        entity.Draw(ref G, ref DB, ref DB.m_Pipeline, rubberMatrix);
                        entity.SetWidth(width);
                        entity.SetLType(lType);
                    }
                    while (l.Next(out entity));
                }
                if (rubberLine != null)
                {
                    Matrix m = new Matrix();
                    rubberLine.Draw(ref G, ref DB, ref DB.m_Pipeline, m);
                    return;
                }
            }
            else
            {
                // The cached bitmap is kept only when a buffer exists and reports itself
                // Equivalent to the current entity hash, pipeline and database; any other case
                // rebuilds it.
                bool bOK = false;
                int iEntHash = DB.ComputeDrawingHash();
                if (DB.m_BackBuffer == null)
                {
                    bOK = false;
                }
                else if (DB.m_BackBuffer.Equivalent(iEntHash, ref DB.m_Pipeline, ref DB))
                {
                    bOK = true;
                }
                if (!bOK)
                {
                    // The old bitmap is disposed before the buffer is replaced, releasing its GDI+
                    // memory now rather than at garbage collection.
                    if (DB.m_BackBuffer != null && DB.m_BackBuffer.m_Bitmap != null)
                    {
                        DB.m_BackBuffer.m_Bitmap.Dispose();
                    }
                    DB.m_BackBuffer = new BackBufferInfo(DeviceSize.Width, DeviceSize.Height, iEntHash, ref DB.m_Pipeline, ref DB);
                    Graphics graphic = Graphics.FromImage(DB.m_BackBuffer.m_Bitmap);
                    DBDraw.Draw(ref DB, ref graphic);
                    graphic.Dispose();
                }
                // Both the reuse and the rebuild case end here, copying the bitmap unscaled to the
                // top-left corner.
                G.DrawImageUnscaled(DB.m_BackBuffer.m_Bitmap, 0, 0);
            }
        }

    }
}
