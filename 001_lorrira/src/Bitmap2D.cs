/*
 * Places a raster image in the drawing as an entity anchored at its lower-left point, with a world
 * size per axis and a rotation angle. A negative size marks that axis as mirrored. The encoded
 * bytes are held in m_ImageBytes: they are read from m_Filename when absent, and saved and loaded
 * with the entity. InitImage decodes them lazily into m_Image. ApplyMatrix and Clone change the
 * anchor, angle and sizes rather than the pixels, and ComputeCorners turns those values into the
 * four corners that drawing, bounds and picking use.
 */
using System;
using System.Drawing;
using System.IO;
using System.Drawing.Imaging;

namespace lorrira
{
    [Serializable]
    class Bitmap2D : Entity
    {
        public string m_Filename = "";
        private Image m_Image;
        /// <summary>
        /// World extents. The sign marks a mirrored axis, and near zero means the size is derived
        /// from the pixel size at the next InitImage.
        /// </summary>
        public double m_SizeX;
        public double m_SizeY;
        /// <summary>
        /// Angle of the bottom edge in radians, as used by Math2D.PolarPoint.
        /// </summary>
        public double m_Angle;
        /// <summary>
        /// Raw encoded file contents; these, not the file, are saved and decoded.
        /// </summary>
        public byte[] m_ImageBytes;
        public void SetFilename(string filename)
        {
            m_Filename = filename;
        }
        /// <summary>
        /// Runs only while no decoded image is cached. Bytes are read from m_Filename only if none
        /// are held, and an unreadable file leaves them null. The catch blocks absorb every failure
        /// and leave m_Image null, so a later call tries again.
        /// </summary>
        private void InitImage(ref DBase DB, ref Pipeline PL)
        {
            if (m_Image == null)
            {
                try
                {
                    if (m_ImageBytes == null)
                    {
                        try
                        {
                            using (FileStream f = File.OpenRead(m_Filename))
                            {
                                System.Int32 size = (int)f.Length;
                                m_ImageBytes = new byte[size];
                                f.Read(m_ImageBytes, 0, size);
                            }
                        }
                        catch
                        {
                            m_Image = null;
                        }
                    }
                    if (m_ImageBytes != null)
                    {
                        MemoryStream stream = new MemoryStream(m_ImageBytes);
                        try
                        {
                            m_Image = System.Drawing.Image.FromStream(stream);
                        }

                        catch
                        {
                            m_Image = null;
                        }
                    }
                    // Both sizes are recomputed as pixels divided by
                    // DB.m_Sys.m_BitmapPixelsPerInch, so 600 pixels at 300 gives 2.0. That setting
                    // is first raised to at least LORRIRA0001. If decoding failed, m_Image is null
                    // here and the exception reaches the outer catch, so the sizes stay zero.
                    if (Math.Abs(m_SizeX) <= LORRIRA0001 || Math.Abs(m_SizeY) < LORRIRA0001)
                    {
                        if (DB.m_Sys.m_BitmapPixelsPerInch < LORRIRA0001)
                        {
                            DB.m_Sys.m_BitmapPixelsPerInch = LORRIRA0001;
                        }
                        m_SizeX = (m_Image.Width / DB.m_Sys.m_BitmapPixelsPerInch);
                        m_SizeY = (m_Image.Height / DB.m_Sys.m_BitmapPixelsPerInch);
                    }

                    // Mirroring is applied to the cached image itself. Both sizes negative rotates
                    // it 180 degrees, a negative X flips it horizontally, and a negative Y alone
                    // uses Rotate180FlipX, which is a vertical flip.
                    if (m_Image != null)
                    {
                        if (m_SizeX < 0 && m_SizeY < 0)
                        {
                            m_Image.RotateFlip(RotateFlipType.Rotate180FlipNone);
                        }
                        else if (m_SizeX < 0)
                        {
                            m_Image.RotateFlip(RotateFlipType.RotateNoneFlipX);
                        }
                        else if (m_SizeY < 0)
                        {
                            m_Image.RotateFlip(RotateFlipType.Rotate180FlipX);
                        }
                    }
                }
                catch (Exception)
                {
                }

            }
        }

        public Bitmap2D()
        {
            m_Image = null;
            m_Layer = 1;
            m_Color = 1;
            m_SizeX = 0;
            m_SizeY = 0;
            m_Angle = 0;
            m_Points.Add(new Point2D());
            m_Filename = "";
        }

        public override int GetKind() { return 125; }


        /// <summary>
        /// Disposes the decoded image after the base reset. m_ImageBytes remain, so the next
        /// InitImage decodes them again with the current size signs.
        /// </summary>
        public override void ResetBounds()
        {
            base.ResetBounds();
            if (m_Image != null)
            {
                m_Image.Dispose();
            }
            m_Image = null;
        }
        /// <summary>
        /// Layout: the filename length as Int32, then its characters, then the image byte count as
        /// Int32, then the bytes, then angle, SizeX and SizeY as doubles. ReadLASEntityData reads
        /// them in this same order.
        /// </summary>
        private void WriteLASEntityDataCore(ref System.IO.BinaryWriter binWriter)
        {
            int size = m_Filename.Length;
            binWriter.Write(size);
            if (size > 0)
            {
                char[] cData = new char[size];
                LASFormat.StringToChars(m_Filename.Length, ref cData, m_Filename);
                binWriter.Write(cData);
            }
            int imageBytesLength = 0;
            if (m_ImageBytes != null)
            {
                imageBytesLength = m_ImageBytes.Length;
            }
            binWriter.Write(imageBytesLength);
            if (imageBytesLength > 0)
            {
                binWriter.Write(m_ImageBytes);
            }
            binWriter.Write(m_Angle);
            binWriter.Write(m_SizeX);
            binWriter.Write(m_SizeY);
        }
        /// <summary>
        /// Writes the core once into a scratch memory stream only to learn its byte length. It then
        /// writes that length as a prefix and writes the core again to the real stream.
        /// </summary>
        public override void WriteLASEntityData(ref System.IO.BinaryWriter binWriter)
        {
            System.IO.MemoryStream memstream = new System.IO.MemoryStream();
            BinaryWriter mbinWriter = new BinaryWriter(memstream);

            WriteLASEntityDataCore(ref mbinWriter);
            int bytesToWrite = (Int32)(mbinWriter.BaseStream.Length);
            binWriter.Write(bytesToWrite);
            WriteLASEntityDataCore(ref binWriter);
        }
        /// <summary>
        /// A zero count leaves the filename or the image bytes as they were before the read.
        /// </summary>
        public override void ReadLASEntityData(ref BinaryReader binReader, int size)
        {
            Int32 len = (Int32)(binReader.ReadInt32());
            if (len > 0)
            {
                // Checking first rejects a stored length larger than what remains in the stream
                // before any buffer is allocated.
                EnsureAvailable(binReader, len);
                m_Filename = LASFormat.ReadString(ref binReader, len);
            }
            Int32 imageSize = (Int32)(binReader.ReadInt32());
            if (imageSize > 0)
            {
                EnsureAvailable(binReader, imageSize);
                m_ImageBytes = (Byte[])(binReader.ReadBytes(imageSize));
            }
            m_Angle = (Double)(binReader.ReadDouble());
            m_SizeX = (Double)(binReader.ReadDouble());
            m_SizeY = (Double)(binReader.ReadDouble());
        }


        /// <summary>
        /// Throws EndOfStreamException when a seekable stream has fewer than count bytes left; a
        /// non-seekable stream is not checked.
        /// </summary>
        private static void EnsureAvailable(BinaryReader binReader, long count)
        {
            Stream s = binReader.BaseStream;
            if (s.CanSeek && count > s.Length - s.Position)
            {
                throw new EndOfStreamException();
            }
        }

        /// <summary>
        /// The untransformed lower-left, lower-right and upper-right corners are mapped by M. The
        /// new angle is that of the transformed bottom edge, and each size is scaled by the ratio
        /// of the new edge length to the old one, so a uniform scale of 2 doubles both sizes.
        /// ResetBounds at the end drops the decoded image so the mirroring is reapplied on the next
        /// draw.
        /// </summary>
        public override void ApplyMatrix(Matrix M)
        {
            Point2D a = null;
            Point2D b = null;
            Point2D c = null;
            Point2D d = null;
            Matrix m = new Matrix();
            ComputeCorners(out a, out b, out c, out d, m);
            Point2D w = a * M;
            Point2D p1 = b * M;
            Point2D p2 = c * M;
            double dnewangle = Math2D.StdAngle(w, p1);

            double dOldLengthX = Math2D.Dist(a, b);
            double dOldLengthY = Math2D.Dist(b, c);
            double dNewLengthX = Math2D.Dist(w, p1);
            double dNewLengthY = Math2D.Dist(p1, p2);
            double dnewSizeX = m_SizeX * (dNewLengthX / dOldLengthX);
            double dnewSizeY = m_SizeY * (dNewLengthY / dOldLengthY);
            // A negative diagonal entry in M flips the sign of the matching size. In this branch
            // the anchor is set to the untransformed corner and the angle is left unchanged.
            if (M.m[0][0] < 0 || M.m[1][1] < 0)
            {
                if (M.m[0][0] < 0)
                {
                    dnewSizeX *= -1;
                }
                if (M.m[1][1] < 0)
                {
                    dnewSizeY *= -1;
                }
                SetPoint(0, a);
                m_SizeX = dnewSizeX;
                m_SizeY = dnewSizeY;
            }
            else
            {
                SetPoint(0, w);
                m_Angle = dnewangle;
                m_SizeX = dnewSizeX;
                m_SizeY = dnewSizeY;
            }

            ResetBounds();
        }

        /// <summary>
        /// Copies the anchor, sizes, angle and filename, and copies the image bytes element by
        /// element, then applies M to the copy. The decoded image is not shared, so the clone
        /// decodes its own.
        /// </summary>
        public override Entity Clone(Matrix M)
        {
            Bitmap2D P = new Bitmap2D();
            P.SetPoint(0, GetPoint(0));
            P.AssignBaseProperties(this);
            P.m_SizeX = m_SizeX;
            P.m_SizeY = m_SizeY;
            P.m_Filename = m_Filename;
            P.m_Angle = m_Angle;
            if (m_ImageBytes != null && m_ImageBytes.Length != 0)
            {
                P.m_ImageBytes = new Byte[m_ImageBytes.Length];
                for (int i = 0; i < m_ImageBytes.Length; i++)
                {
                    P.m_ImageBytes[i] = m_ImageBytes[i];
                }
            }
            P.ApplyMatrix(M);
            return P;
        }

        /// <summary>
        /// Uses absolute sizes, so the frame is the same whether or not the image is mirrored.
        /// Lower-right lies SizeX along the angle from the anchor, upper-left lies SizeY at the
        /// angle plus 90 degrees, and upper-right lies SizeX from upper-left. The out order is ll,
        /// lr, ur, ul, and M is applied only after all four corners are built.
        /// </summary>
        private void ComputeCorners(out Point2D wll, out Point2D wlr, out Point2D wur, out Point2D wul, Matrix M)
        {
            // if size is negative, picture is flipped
            double dAngle = m_Angle;
            double dSizeX = Math.Abs(m_SizeX);
            double dSizeY = Math.Abs(m_SizeY);
            wll = GetPoint(0);
            wlr = Math2D.PolarPoint(wll, dSizeX, dAngle); // lower right
            wul = Math2D.PolarPoint(wll, dSizeY, dAngle + Math2D.PIover2);       // upper left
            wur = Math2D.PolarPoint(wul, dSizeX, dAngle);         // upper right
            wll = wll * M;
            wlr = wlr * M;
            wul = wul * M;
            wur = wur * M;
        }

        private void DrawNoTransform(ref System.Drawing.Graphics g, ref DBase DB, ref Pipeline PL)
        {
            Matrix I = new Matrix();
            Entity E = this;
            InitImage(ref DB, ref PL);
            if (m_Image != null)
            {
                Point2D wll, wlr, wul, wur;
                ComputeCorners(out wll, out wlr, out wur, out wul, I);
                Point pll = PL.WorldToScreen(wll);
                Point plr = PL.WorldToScreen(wlr);
                Point pul = PL.WorldToScreen(wul);
                Point pur = PL.WorldToScreen(wur);
                // DrawImage with three points maps the image's upper-left, upper-right and
                // lower-left corners onto them and infers the fourth, which carries the rotation.
                Point[] p = new Point[]{
                  pul,pur,pll};

                g.DrawImage(m_Image, p);

                // A selected image gets a translucent overlay, alpha 96 of the entity colour, over
                // the whole frame.
                if (IsSelected() == true)
                {
                    System.Drawing.Color color = DB.m_PenMgr.GetColor(ref E);
                    System.Drawing.Color c = System.Drawing.Color.FromArgb(96, color);
                    SolidBrush fill = new SolidBrush(c);
                    Point[] pa1 = new Point[]{
                        pul,pur,plr,pll};
                    g.FillPolygon(fill, pa1);
                    fill.Dispose();
                }
            }
        }

        /// <summary>
        /// Outlines the transformed frame in red, with a pen created on each call.
        /// </summary>
        private void DrawBoxCorners(ref System.Drawing.Graphics g, ref Pipeline PL, Matrix M)
        {
            Point2D wll;
            Point2D wlr;
            Point2D wul;
            Point2D wur;
            ComputeCorners(out wll, out wlr, out wur, out wul, M);
            System.Drawing.Pen redPen = new System.Drawing.Pen(System.Drawing.Color.Red);
            Point pll = PL.WorldToScreen(wll);
            Point plr = PL.WorldToScreen(wlr);
            Point pul = PL.WorldToScreen(wul);
            Point pur = PL.WorldToScreen(wur);
            g.DrawLine(redPen, pll, plr);
            g.DrawLine(redPen, plr, pur);
            g.DrawLine(redPen, pur, pul);
            g.DrawLine(redPen, pul, pll);
        }

        /// <summary>
        /// With a non-identity M, a transformed clone is drawn instead, and the image it decoded is
        /// disposed right after drawing.
        /// </summary>
        public override void Draw(ref System.Drawing.Graphics g, ref DBase DB, ref Pipeline PL, Matrix M)
        {
            if (M.IsIdentity())
            {
                DrawNoTransform(ref g, ref DB, ref PL);
            }
            else
            {
                Bitmap2D np = (Bitmap2D)Clone(M);
                np.DrawNoTransform(ref g, ref DB, ref PL);
                if (np.m_Image != null)
                {
                    np.m_Image.Dispose();
                }
            }
        }
        /// <summary>
        /// InitImage runs first so that zero sizes are filled in from the pixel dimensions before
        /// the corners are computed.
        /// </summary>
        public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
        {
            InitImage(ref DB, ref DB.m_Pipeline);
            Point2D wll;
            Point2D wlr;
            Point2D wur;
            Point2D wul;
            ComputeCorners(out wll, out wlr, out wur, out wul, M);
            return new BRect2D() + wll + wlr + wur + wul;
        }
        /// <summary>
        /// This is a hit test rather than a true distance. A point inside the rotated frame gets a
        /// value just below the pixel search tolerance in world units, so it counts as a pick; any
        /// other point gets Double.MaxValue. The bounding-box check rejects distant points before
        /// the polygon test.
        /// </summary>
        public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
        {
            double dResult = Double.MaxValue;
            BRect2D b = ComputeBounds(ref DB, M);
            if (b.Inside(p))
            {
                // Good Pick
                // Now is it inside the bitmap's corners
                Point2D wll, wlr, wur, wul;
                ComputeCorners(out wll, out wlr, out wur, out wul, M);
                Point2DArray pts = new Point2DArray();
                // The polygon is closed by repeating the first corner.
                pts.Add(wll); pts.Add(wlr); pts.Add(wur); pts.Add(wul); pts.Add(wll);
                if (GeomUtils.PointInsidePolygon(ref pts, p))
                {
                    dResult = DB.m_Pipeline.ScreenToWorld(DB.GetPixelSearchTolerance()) - LORRIRA0001;
                }
            }
            return dResult;
        }

        /// <summary>
        /// Only the anchor point is returned; DB and dt are not used.
        /// </summary>
        public override Point2DArray GeneratePoints(ref DBase DB, double dt)
        {
            Point2DArray list = new Point2DArray();
            list.Add(GetPoint(0));
            return list;
        }
    }
}
