/*
 * Represents a single line of text anchored at one insertion point (point 0), with its font,
 * height, angle, justification and styles kept in a TextSettings object. Its on-screen extent is
 * not stored. ComputeTextCorners builds a pixel font through CreateFont, measures the string with
 * GDI+, and turns the justified, rotated box back into world corners; outline drawing, bounds and
 * hit distance all reuse those corners. Draw renders through a temporary GDI+ transform that it
 * saves and restores. WriteLASEntityData writes an int byte size and then the fields, in the order
 * ReadLASEntityData reads them back.
 */
using System;
using System.IO;

namespace lorrira
{
    [Serializable()]
    class Text2D : Entity
    {
        /// <summary>
        /// This entity owns its settings object: SetTextSettings and GetTextSettings copy on the
        /// way in and out, so no other object shares this instance.
        /// </summary>
        TextSettings m_TS;
        string m_Str;

        public Text2D()
        {
            m_TS = new TextSettings();
            // Starts as a single space rather than empty, the same value WriteLASEntityDataCore
            // writes in place of empty text.
            m_Str = " ";
        }

        public override void ApplyCurrentSettings(ref DBase DB)
        {
            base.ApplyCurrentSettings(ref DB);
            // Replaces font, height, angle, justification and styles, including any angle this
            // entity had before.
            SetTextSettings(DB.m_Vars.m_TS);
        }

        public override int GetKind()
        {
            return 7;
        }

        public override Entity Clone(Matrix M)
        {
            Text2D newText = new Text2D();

            // The raw point is copied so that ApplyMatrix below transforms it exactly once;
            // ApplyMatrix also adds M's rotation to the angle.
            newText.SetPoint(0, GetPoint(0)); // don't transform!

            newText.AssignBaseProperties(this);

            newText.SetTextSettings(GetTextSettings());
            newText.SetText(GetText());

            newText.ApplyMatrix(M);

            return newText;
        }


        public void SetHeight(Double d)
        {
            m_TS.m_Height = d;
            ResetBounds();
        }

        public Double GetHeight()
        {
            return m_TS.m_Height;
        }

        public void SetFont(String font)
        {
            m_TS.m_Font = font;
            ResetBounds();
        }

        public String GetFont()
        {
            return m_TS.m_Font;
        }

        public Char GetJust()
        {
            return m_TS.m_Just;
        }

        public void SetJust(Char j)
        {
            m_TS.m_Just = j;
            ResetBounds();
        }

        public void SetText(String s)
        {
            m_Str = s;
        }

        public String GetText()
        {
            return m_Str;
        }

        /// <summary>
        /// Moves the insertion point through M and adds M's rotation to the text angle. The height
        /// is left as it is here; Draw scales the height by its own matrix's y scale at draw time.
        /// </summary>
        public override void ApplyMatrix(Matrix M)
        {
            Point2D p = new Point2D(GetPoint(0));
            p *= M;
            SetPoint(0, p);

            SetAngle(GetAngle() + M.GetAngle());
            ResetBounds();
        }

        public override Double GetAngle()
        {
            return m_TS.m_Angle;
        }

        public void SetAngle(Double a)
        {
            m_TS.m_Angle = a;
            ResetBounds();
        }

        /// <summary>
        /// Corners come from ComputeTextCorners using the database pipeline and are then moved by
        /// M. They come out in perimeter order, so joining p0-p1-p2-p3-p0 on screen with the
        /// entity's pen outlines the box.
        /// </summary>
        void DrawBox(ref System.Drawing.Graphics G, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            Point2D p0 = new Point2D();
            Point2D p1 = new Point2D();
            Point2D p2 = new Point2D();
            Point2D p3 = new Point2D();

            ComputeTextCorners(ref DB.m_Pipeline, ref G, ref p0, ref p1, ref p2, ref p3);
            p0 *= M;
            p1 *= M;
            p2 *= M;
            p3 *= M;

            System.Drawing.Point sp0 = PL.WorldToScreen(p0);
            System.Drawing.Point sp1 = PL.WorldToScreen(p1);
            System.Drawing.Point sp2 = PL.WorldToScreen(p2);
            System.Drawing.Point sp3 = PL.WorldToScreen(p3);

            Entity ME = this as Entity;
            System.Drawing.Pen pen = DB.m_PenMgr.GetPen(ref ME);

            G.DrawLine(pen, sp0.X, sp0.Y, sp1.X, sp1.Y);
            G.DrawLine(pen, sp1.X, sp1.Y, sp2.X, sp2.Y);
            G.DrawLine(pen, sp2.X, sp2.Y, sp3.X, sp3.Y);
            G.DrawLine(pen, sp3.X, sp3.Y, sp0.X, sp0.Y);
        }

        /// <summary>
        /// Only the insertion point is tested, so text whose box crosses the rectangle while its
        /// point lies outside does not count as inside.
        /// </summary>
        public override bool InsideRect(ref DBase DB, ref BRect2D rect)
        {
            Point2D p = GetPoint(0);
            if (rect.Inside(p) == true)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Text width in world units: the length of the p1-p2 edge, which is the bottom of the box.
        /// Rotation does not change that length.
        /// </summary>
        public Double ComputeTextLength(Double dInternalLeading, Double dAscent, ref System.Drawing.Font font, ref Pipeline PL, ref System.Drawing.Graphics G)
        {
            Point2D p0 = new Point2D();
            Point2D p1 = new Point2D();
            Point2D p2 = new Point2D();
            Point2D p3 = new Point2D();

            ComputeTextCorners(dInternalLeading, dAscent, ref font, ref PL, ref G, ref p0, ref p1, ref p2, ref p3);

            Double dl = Math2D.Dist(p1, p2);
            return dl;
        }

        /// <summary>
        /// Steps from the insertion point's pixel left by the internal leading and up by the ascent
        /// to reach the top-left of the glyph cell, then adds the measured size. Example: point
        /// (100,200), leading 2 px, ascent 15 px and measured 60.7 x 18.4 give x from 98 to
        /// 98+60-4=154 and y from 185 to 203.
        /// </summary>
        public void ComputeTextCorners(Double dInternalLeading, Double dAscent, ref System.Drawing.Font font, ref Pipeline PL, ref System.Drawing.Graphics G, ref Point2D p0, ref Point2D p1, ref Point2D p2, ref Point2D p3)
        {
            G.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            System.Drawing.Point sp = PL.WorldToScreen(GetPoint(0));
            Double dAngle = GetAngle();

            int pixInternalLeading = PL.WorldToScreen(dInternalLeading);
            int pixAscent = PL.WorldToScreen(dAscent);

            // We need to unrotate the point before computing the string bounds box
            System.Drawing.Point scrPoint = PL.WorldToScreen(GetPoint(0));
            scrPoint.X -= pixInternalLeading;
            scrPoint.Y -= pixAscent;

            System.Drawing.SizeF size = MeasureDisplayString(ref G, m_Str, ref font);
            float w = size.Width;
            float h = size.Height;

            System.Drawing.Point scrPoint2 = scrPoint;
            // The width loses one internal leading on each side, and the float size is truncated
            // to whole pixels before it is added.
            scrPoint2.X = scrPoint.X + (int)w - (2 * pixInternalLeading);
            scrPoint2.Y = scrPoint.Y + (int)h;

            System.Drawing.Point scrUL = new System.Drawing.Point(scrPoint.X, scrPoint.Y);
            System.Drawing.Point scrLL = new System.Drawing.Point(scrPoint.X, scrPoint2.Y);
            System.Drawing.Point scrUR = new System.Drawing.Point(scrPoint2.X, scrPoint2.Y);
            System.Drawing.Point scrLR = new System.Drawing.Point(scrPoint2.X, scrPoint.Y);

            // Back to world units in perimeter order. p1 to p2 is the bottom edge, so its length
            // is the width used for justification.
            p0 = PL.ScreenToWorld(scrUL);
            p1 = PL.ScreenToWorld(scrLL);
            p2 = PL.ScreenToWorld(scrUR);
            p3 = PL.ScreenToWorld(scrLR);

            Double dl = Math2D.Dist(p1, p2);

            Double a = GetAngle();
            Point2D p = GetPoint(0);
            Matrix M = new Matrix();
            // 'C' shifts the box left by half the width and 'R' by the whole width. Any other
            // value leaves the box starting at the point, as for 'L'.
            if (m_TS.m_Just == 'C')
            {
                Point2D offset = new Point2D(-dl / 2.0, 0.0);
                M.ConcatTranslation(offset);
            }
            else if (m_TS.m_Just == 'R')
            {
                Point2D offset = new Point2D(-dl, 0.0);
                M.ConcatTranslation(offset);
            }

            // After the justification shift, the box is turned by the text angle about the
            // insertion point: move it to the origin, rotate, move it back.
            M.ConcatTranslation(-p);
            M.ConcatRotation(a);
            M.ConcatTranslation(p);

            p0 = p0 * M;
            p1 = p1 * M;
            p2 = p2 * M;
            p3 = p3 * M;
        }

        public void ComputeTextCorners(ref Pipeline PL, ref System.Drawing.Graphics G, ref Point2D p0, ref Point2D p1, ref Point2D p2, ref Point2D p3)
        {
            Double dInternalLeading = 0.0, dAscent = 0.0;
            Double dHeight = GetHeight();

            // The font uses the unscaled height; callers apply their own matrix to the returned
            // corners afterwards.
            System.Drawing.Font font = CreateFont(ref PL, dHeight, out dInternalLeading, out dAscent);


            ComputeTextCorners(dInternalLeading, dAscent, ref font, ref PL, ref G, ref p0, ref p1, ref p2, ref p3);
            // This font is created only for measuring, so it is disposed here, as Draw disposes its own.
            font.Dispose();
        }

        public override void Draw(ref System.Drawing.Graphics G, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            G.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Entity ME = this as Entity;
            System.Drawing.Pen pen = DB.m_PenMgr.GetPen(ref ME);

            // sp is the insertion point on screen and serves as the rotation centre; sp2 below is
            // the top-left of the glyph cell.
            System.Drawing.Point sp = PL.WorldToScreen(GetPoint(0) * M);
            Double ang = GetAngle() + M.GetAngle();

            // Only the matrix's y scale sets the glyph height, so a different x scale does not
            // stretch the text.
            Point2D M_scale = M.GetScale();
            Double dHeight = GetHeight() * M_scale.y;

            Double dInternalLeading = 0.0, dAscent = 0.0;
            System.Drawing.Font font = CreateFont(ref PL, dHeight, out dInternalLeading, out dAscent);

            int pixInternalLeading = PL.WorldToScreen(dInternalLeading);
            int pixAscent = PL.WorldToScreen(dAscent);

            // We need to unrotate the point before computing the string bounds box

            Point2D scrPoint = GetPoint(0) * M;

            System.Drawing.Point sp2 = PL.WorldToScreen(scrPoint);
            sp2.X -= pixInternalLeading;
            sp2.Y -= pixAscent;

            System.Drawing.Brush brush = new System.Drawing.SolidBrush(DB.m_PenMgr.GetColor(ref ME));

            float angle_deg = (float)Math2D.RadToDeg(ang);

            System.Drawing.Drawing2D.Matrix matrix =
                new System.Drawing.Drawing2D.Matrix();
            System.Drawing.PointF rotate_at_point = new System.Drawing.PointF(sp.X, sp.Y);
            // The angle is negated because GDI+ turns positive angles clockwise on a screen whose
            // y grows downward. Translate prepends by default, so text drawn at (0,0) is first
            // moved to sp2 and then rotated about sp.
            matrix.RotateAt(-angle_deg, rotate_at_point);
            matrix.Translate(sp2.X, sp2.Y);

            // The transform applies to this string only and is restored afterwards, so later
            // entities drawn on the same Graphics don't inherit it.
            System.Drawing.Drawing2D.GraphicsState saveState = G.Save();
            G.Transform = matrix;

            System.Drawing.PointF pt = new System.Drawing.PointF(0.0f, 0.0f);
            System.Drawing.StringFormat format = new System.Drawing.StringFormat();
            format.Alignment = System.Drawing.StringAlignment.Near;
            // Here justification comes from GDI+ alignment around the draw point: Far ends the
            // text at that point and Center centres it on it. ComputeTextCorners instead shifts
            // its box by the measured width.
            if (m_TS.m_Just == 'R')
            {
                format.Alignment = System.Drawing.StringAlignment.Far;
            }
            else if (m_TS.m_Just == 'C')
            {
                format.Alignment = System.Drawing.StringAlignment.Center;
            }

            G.DrawString(m_Str, font, brush, pt, format);

            G.Restore(saveState);
            font.Dispose();
            brush.Dispose();
            format.Dispose();
            matrix.Dispose();
        }

        System.Drawing.SizeF MeasureDisplayString(ref System.Drawing.Graphics G, String text, ref System.Drawing.Font font)
        {
            // Uses the same rendering hint as Draw, so the measured size matches what is rendered.
            G.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            System.Drawing.SizeF size = G.MeasureString(text, font);
            return size;
        }

        public override BRect2D GetBounds(ref DBase DB)
        {
            // An identity matrix gives the bounds in the entity's own coordinates.
            Matrix M = new Matrix();

            return ComputeBounds(ref DB, M);
        }

        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            try
            {

                BRect2D bounds = new BRect2D();
                // When this database flag is set, the bounds shrink to the transformed insertion
                // point and no font is measured.
                if (DB.m_RefPointOnlyForTextBoundsCompute)
                {
                    bounds = bounds + (GetPoint(0) * M);
                }
                else
                {
                    int iWidth = DB.m_Pipeline.GetScreenWidth();
                    int iHeight = DB.m_Pipeline.GetScreenHeight();



                    // The screen-sized bitmap only supplies a Graphics to measure with. Nothing is
                    // drawn on it, and both are disposed once the corners are known.
                    System.Drawing.Bitmap b = new System.Drawing.Bitmap(iWidth, iHeight);
                    System.Drawing.Graphics examinationGraphics =
                        System.Drawing.Graphics.FromImage(b);

                    Point2D p0 = new Point2D();
                    Point2D p1 = new Point2D();
                    Point2D p2 = new Point2D();
                    Point2D p3 = new Point2D();
                    ComputeTextCorners(ref DB.m_Pipeline, ref examinationGraphics, ref p0, ref p1, ref p2, ref p3);
                    // Each transformed corner widens the box, so rotated text gets the
                    // axis-aligned box around all four corners.
                    bounds = bounds + (p0 * M);
                    bounds = bounds + (p1 * M);
                    bounds = bounds + (p2 * M);
                    bounds = bounds + (p3 * M);
                    examinationGraphics.Dispose();
                    b.Dispose();
                }


                return bounds;
            }
            catch
            {
                // Any failure, such as a zero screen width or height making the Bitmap constructor
                // throw, returns a fixed box from (0,0) to (10,10) instead of an exception.
                return new BRect2D() + new Point2D(0.0, 0.0) + new Point2D(10.0, 10.0);
            }
        }

        System.Drawing.Font CreateFont(ref Pipeline PL, Double dHeight, out Double dInternalLeading, out Double dAscent)
        {
            // A world height under one pixel is clamped to 1, since GDI+ rejects font sizes of
            // zero or less.
            int iHeight = PL.WorldToScreen(dHeight);
            if (iHeight <= 0)
            {
                iHeight = 1;
            }

            System.Drawing.FontStyle style = System.Drawing.FontStyle.Regular;
            if (m_TS.m_Bold == true || m_TS.m_Italic == true || m_TS.m_Underline == true)
            {
                if (m_TS.m_Bold == true)
                {
                    style = style | System.Drawing.FontStyle.Bold;
                }
                if (m_TS.m_Italic == true)
                {
                    style = style | System.Drawing.FontStyle.Italic;
                }
                if (m_TS.m_Underline == true)
                {
                    style = style | System.Drawing.FontStyle.Underline;
                }
            }
            else
            {
                style = System.Drawing.FontStyle.Regular;
            }

            System.Drawing.Font font = new System.Drawing.Font(m_TS.m_Font, iHeight, style,
                        System.Drawing.GraphicsUnit.Pixel);

            // Family metrics are in design units. Their ratios to the em height, scaled by the
            // world height, give the internal leading and ascent in world units. Example: em 2000,
            // ascent 1800, descent 400 and height 10 give leading (2200-2000)/2000*10 = 1.0 and
            // ascent 1800/2000*10 = 9.0.
            int iCellAscent = font.FontFamily.GetCellAscent(style);
            int iCellDescent = font.FontFamily.GetCellDescent(style);
            int iEmHeight = font.FontFamily.GetEmHeight(style);
            int iLineSpacing = font.FontFamily.GetLineSpacing(style);

            int iCellSpacing = iCellAscent + iCellDescent;
            int iInternalLeading = iCellSpacing - iEmHeight;

            Double dLineSpacing = font.GetHeight();

            dInternalLeading = ((Double)iInternalLeading / (Double)iEmHeight) * dHeight;
            dAscent = ((Double)iCellAscent / (Double)iEmHeight) * dHeight;

            return font;
        }

        public override Point2DArray GeneratePoints(ref DBase DB, Double dt)
        {
            BRect2D box = GetBounds(ref DB);
            // These are the corners of the axis-aligned bounds, not the rotated text corners.
            return new Point2DArray() { box.LL(), box.LR(), box.UL(), box.UR() };
        }

        public override bool IntersectRect(ref DBase DB, ref BRect2D rect)
        {
            // The insertion point alone is enough for a hit; otherwise the base class decides.
            Point2D p = GetPoint(0);
            if (rect.Inside(p) == true)
            {
                return true;
            }
            return base.IntersectRect(ref DB, ref rect);
        }

        public override Double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            Double mind = Double.MaxValue;

            int iWidth;
            int iHeight;

            iWidth = DB.m_Pipeline.GetScreenWidth();
            iHeight = DB.m_Pipeline.GetScreenHeight();


            System.Drawing.Bitmap b = new System.Drawing.Bitmap(iWidth, iHeight);
            System.Drawing.Graphics examinationGraphics =
                System.Drawing.Graphics.FromImage(b);

            Point2D p0 = new Point2D();
            Point2D p1 = new Point2D();
            Point2D p2 = new Point2D();
            Point2D p3 = new Point2D();
            ComputeTextCorners(ref DB.m_Pipeline, ref examinationGraphics, ref p0, ref p1, ref p2, ref p3);

            // The polygon is closed by repeating p0.
            Point2DArray list = new Point2DArray();
            list.Add(p0 * M);
            list.Add(p1 * M);
            list.Add(p2 * M);
            list.Add(p3 * M);
            list.Add(p0 * M);

            // Only a point inside the rotated box scores. It gets a distance just below the pick
            // tolerance (converted from pixels to world units), so any click inside counts as a
            // hit. Every outside point gets Double.MaxValue, however close it is.
            if (GeomUtils.PointInsidePolygon(ref list, p))
            {
                mind = DB.m_Pipeline.ScreenToWorld(DB.GetPixelSearchTolerance()) - 0.0001;
            }

            examinationGraphics.Dispose();
            b.Dispose();
            return mind;
        }

        /// <summary>
        /// Stores a copy, so later edits to the caller's object don't reach this entity. Bounds are
        /// reset because the settings change the box.
        /// </summary>
        public void SetTextSettings(TextSettings ts)
        {
            m_TS = new TextSettings(ts);
            ResetBounds();
        }

        public TextSettings GetTextSettings()
        {
            return new TextSettings(m_TS);
        }

        /// <summary>
        /// Writes in this order: text length as int, the characters, 8 placeholder chars, an
        /// 80-char font field, height, a zero second height, angle, four int attributes, the
        /// justification char and 7 placeholder chars.
        /// </summary>
        void WriteLASEntityDataCore(ref BinaryWriter binWriter)
        {
            // writelas can put a work string, but we really don't wnat a null ...

            string str = GetText();
            // Empty text is written as a single space, so the written length is never zero.
            if (str.Length == 0)
            {
                str = " ";
            }

            int len = str.Length;
            binWriter.Write(len);
            char[] strArray = new char[len];
            LASFormat.StringToChars(len, ref strArray, str);
            binWriter.Write(strArray);

            // the following is 8 bytes of unused (on local machine) info "The second eight characters is unknown or unused and will soon become considered Flags. (Data not seen or documented)"
            const int unknownLen = 8;
            char[] unknown8 = new char[unknownLen];
            LASFormat.InitChars(unknownLen, ref unknown8);
            binWriter.Write(unknown8);

            // font is 80 bytes in length
            string str2 = GetFont();
            // make sure not NULL
            if (str2.Length == 0)
            {
                // An empty font name is written as Arial.
                str2 = "Arial";
            }
            char[] strArray2 = new char[80];
            LASFormat.StringToChars(80, ref strArray2, str2);
            binWriter.Write(strArray2);

            double height = m_TS.m_Height; // base height
            double height2 = 0.0; // obsolete
            double angle = m_TS.m_Angle;
            int attr0 = (m_TS.m_Bold ? 1 : 0) | (m_TS.m_Italic ? 2 : 0); // = text attribute (see manual 4.24.5.4)
            // = 0 = normal
            // = 1 = bold
            // = 2 = italic
            // = 3 = bold / italic
            int attr1 = 0; // Factor (width?) modification
            int attr2 = 0; // Slant modification
            int attr3 = 0; // Fill color
            char just = m_TS.m_Just; // L, R center

            binWriter.Write(height);
            binWriter.Write(height2);
            binWriter.Write(angle);
            binWriter.Write(attr0);
            binWriter.Write(attr1);
            binWriter.Write(attr2);
            binWriter.Write(attr3);
            binWriter.Write(just);

            const int unknown7Len = 7;
            char[] unknown7 = new char[unknown7Len];
            LASFormat.InitChars(unknown7Len, ref unknown7);
            binWriter.Write(unknown7);
        }

        public override void WriteLASEntityData(ref BinaryWriter binWriter)
        {
            // do a dummy write and get the byte count for future seek

            BinaryWriter binDummy = new BinaryWriter(new MemoryStream());
            // BinaryWriter writes char arrays through its text encoding, so the record's byte size
            // is not a plain character count. A dry run into a memory stream measures it, and that
            // size goes first so a reader can seek past the record.
            WriteLASEntityDataCore(ref binDummy);
            int size = (int)binDummy.BaseStream.Length;

            // now write the actual data

            binWriter.Write(size);
            // This must produce the same bytes as the dry run, so the two calls have to stay
            // identical.
            WriteLASEntityDataCore(ref binWriter);
        }

        public override void ReadLASEntityData(ref BinaryReader binReader, int size)
        {
            // Position just after the size prefix; the end of the record is computed from it
            // below.
            long startPos = binReader.BaseStream.Position;

            int str_length = binReader.ReadInt32();

            // A length of zero or less leaves the existing text unchanged.
            if (str_length > 0)
            {
                m_Str = LASFormat.ReadString(ref binReader, str_length);
            }

            byte[] bytes = new byte[8];
            bytes = binReader.ReadBytes(8);

            byte[] str2 = new byte[80];
            str2 = binReader.ReadBytes(80);
            m_TS.m_Font = "";

            // The font field is read byte by byte as single-byte characters, stopping at the first
            // zero byte or after 80 bytes.
            for (int i = 0; i < 80; i++)
            {
                if (str2[i] == 0) break;
                m_TS.m_Font += ((char)str2[i]).ToString();
            }

            m_TS.m_Height = binReader.ReadDouble();

            // The second height, like attributes 1 to 3 below, is read only to advance the stream.
            Double height2 = binReader.ReadDouble();
            m_TS.m_Angle = binReader.ReadDouble();

            int attr0 = binReader.ReadInt32();
            // Bit 1 is bold and bit 2 is italic. Underline has no bit in this record, so it keeps
            // its current value.
            m_TS.m_Bold = (attr0 & 1) != 0;
            m_TS.m_Italic = (attr0 & 2) != 0;
            int attr1 = binReader.ReadInt32();
            int attr2 = binReader.ReadInt32();
            int attr3 = binReader.ReadInt32();
            m_TS.m_Just = binReader.ReadChar();


            byte[] unknown7 = new byte[7];
            unknown7 = binReader.ReadBytes(7);

            long finalPos = startPos + size;
            // Seeking to start plus the declared size leaves the reader at the end of the record,
            // even if the bytes consumed differ from size.
            binReader.BaseStream.Seek(finalPos, SeekOrigin.Begin);
        }
    }

    /// <summary>
    /// A plain bag of text settings. Text2D copies it through the second constructor rather than
    /// sharing an instance.
    /// </summary>
    [Serializable()]
    public class TextSettings
    {
        public string m_Font; // Character name. MS Sans Serif
        public double m_Height; // 0.1
        public double m_Angle; // 0 to PI*2.0, in radians
        public Char m_Just; // Location relative to point, (L)eft, (R)ight, (C)enter
        public bool m_Bold;
        public bool m_Italic;
        public bool m_Underline;

        /// <summary>
        /// Defaults are Arial, height 1.0, angle 0, left justification and no styles.
        /// </summary>
        public TextSettings()
        {
            m_Font = "Arial";
            m_Height = 1.0;
            m_Angle = 0.0;
            m_Just = 'L';
            m_Angle = Math2D.DegToRad(0.0);
            m_Bold = false;
            m_Italic = false;
            m_Underline = false;
        }


        public TextSettings(TextSettings ts)
        {
            m_Font = ts.m_Font;
            m_Height = ts.m_Height;
            m_Angle = ts.m_Angle;
            m_Just = ts.m_Just;
            m_Angle = ts.m_Angle;
            m_Bold = ts.m_Bold;
            m_Italic = ts.m_Italic;
            m_Underline = ts.m_Underline;
        }
    }
}
