/*
 * Axis-aligned bounding rectangle stored as a min corner and a max corner, used for entity bounds,
 * window tests and scaling views. A new or Reset rectangle is inverted (min 1e36, max -1e36), so
 * it stays invalid until a point is added with +. The first point added sets both corners.
 * Constructors taking two corners swap coordinates per axis so that min does not exceed max.
 */
using System;
using System.Linq;

namespace lorrira
{
    [Serializable]
    public class BRect2D
    {
        public Point2D m_min;
        public Point2D m_max;

        public BRect2D()
        {
            m_min = new Point2D();
            m_max = new Point2D();
            m_min.x = 1.0E+36;
            m_min.y = 1.0E+36;
            m_max.x = -1.0E+36;
            m_max.y = -1.0E+36;
        }

        /// <summary>
        /// p0 and p1 may be any two opposite corners.
        /// </summary>
        public BRect2D(Point2D p0, Point2D p1)
        {
            m_min = p0;
            m_max = p1;
            Normalize();
        }

        public BRect2D(BRect2D br)
        {
            m_min = br.LL();
            m_max = br.UR();
            Normalize();
        }

        /// <summary>
        /// Uses exact comparison; an inverted empty rectangle is not zero.
        /// </summary>
        public bool IsZero()
        {
            if (m_min.x != 0.0) return false;
            if (m_min.y != 0.0) return false;
            if (m_max.x != 0.0) return false;
            if (m_max.y != 0.0) return false;
            return true;
        }
        /// <summary>
        /// Does nothing on an invalid rectangle, so an empty box is not turned into a small real
        /// one.
        /// </summary>
        public void GrowByDistance(double dist)
        {
            if (IsValid())
            {
                m_min.x -= dist;
                m_min.y -= dist;
                m_max.x += dist;
                m_max.y += dist;
            }
        }
        public void Reset()
        {
            m_min = new Point2D();
            m_max = new Point2D();
            m_min.x = 1.0E+36;
            m_min.y = 1.0E+36;
            m_max.x = -1.0E+36;
            m_max.y = -1.0E+36;
        }
        public BRect2D(double x0, double y0, double x1, double y1)
        {
            m_min = new Point2D(x0, y0);
            m_max = new Point2D(x1, y1);
            Normalize();
        }
        public double DeltaX()
        {
            return Width();
        }

        public double DeltaY()
        {
            return Height();
        }

        void Normalize()
        {
            double t;
            if (m_max.x < m_min.x)
            {
                t = m_max.x;
                m_max.x = m_min.x;
                m_min.x = t;
            }
            if (m_max.y < m_min.y)
            {
                t = m_max.y;
                m_max.y = m_min.y;
                m_min.y = t;
            }
        }

        /// <summary>
        /// Points on the edges count as inside.
        /// </summary>
        public bool Inside(Point2D pt)
        {
            return (pt.x >= m_min.x && pt.x <= m_max.x && pt.y >= m_min.y && pt.y <= m_max.y);
        }
        /// <summary>
        /// br is contained only if all four of its corners are inside, edges included.
        /// </summary>
        public bool Inside(ref BRect2D br)
        {
            if (Inside(br.LL()) == false)
            {
                return false;
            }
            if (Inside(br.UL()) == false)
            {
                return false;
            }
            if (Inside(br.UR()) == false)
            {
                return false;
            }
            if (Inside(br.LR()) == false)
            {
                return false;
            }
            return true;
        }
        /// <summary>
        /// Touching edges count as intersecting; only a strict gap on either axis returns false.
        /// </summary>
        public bool Intersect(ref BRect2D br)
        {
            if (m_max.x < br.m_min.x)
                return false;
            if (m_max.y < br.m_min.y)
                return false;
            if (m_min.x > br.m_max.x)
                return false;
            if (m_min.y > br.m_max.y)
                return false;
            return true;
        }

        public Point2D LL()
        {
            return (new Point2D(m_min.x, m_min.y));
        }
        public Point2D LR()
        {
            return (new Point2D(m_max.x, m_min.y));
        }
        public Point2D UL()
        {
            return (new Point2D(m_min.x, m_max.y));
        }
        public Point2D UR()
        {
            return (new Point2D(m_max.x, m_max.y));
        }
        public Point2D Min()
        {
            return m_min;
        }
        public Point2D Max()
        {
            return m_max;
        }
        public double Top()
        {
            return m_max.y;
        }
        public double Bottom()
        {
            return m_min.y;
        }
        public double Left()
        {
            return m_min.x;
        }
        public double Right()
        {
            return m_max.x;
        }
        /// <summary>
        /// BRect2D is a class, so b is the same object as b1. The left operand is widened in place
        /// and returned, which means B += P grows B itself.
        /// </summary>
        public static BRect2D operator +(BRect2D b1, Point2D pt)
        {
            BRect2D b = b1;
            if (pt.x < b.m_min.x)
                b.m_min.x = pt.x;
            if (pt.y < b.m_min.y)
                b.m_min.y = pt.y;
            if (pt.x > b.m_max.x)
                b.m_max.x = pt.x;
            if (pt.y > b.m_max.y)
                b.m_max.y = pt.y;
            return b;
        }

        /// <summary>
        /// An invalid b2 is ignored; otherwise its two corners widen b1 in place.
        /// </summary>
        public static BRect2D operator +(BRect2D b1, BRect2D b2)
        {
            if (!b2.IsValid())
                return b1;
            BRect2D b = b1;
            Point2D min = b2.Min();
            Point2D max = b2.Max();
            return b + min + max;
        }
        public bool Equal(BRect2D b2)
        {
            if (b2 == null)
                return false;
            if (LL().Equal(b2.LL()) == false)
                return false;
            if (UR().Equal(b2.UR()) == false)
                return false;
            return true;
        }

        public bool IsValid()
        {
            return m_max.x >= m_min.x && m_max.y >= m_min.y;
        }
        /// <summary>
        /// True only when both axes are inverted, as after construction. A box with one inverted
        /// axis is invalid but not empty.
        /// </summary>
        public bool IsEmpty()
        {
            return m_max.x < m_min.x && m_max.y < m_min.y;
        }
        public double Width()
        {
            return m_max.x - m_min.x;
        }
        public double Height()
        {
            return m_max.y - m_min.y;
        }
        public Point2D Center()
        {
            return (new Point2D()
            {
                x = (m_max.x + m_min.x) / 2,
                y = (m_max.y + m_min.y) / 2
            });
        }

        /// <summary>
        /// Scales about the center: width 10 at scale 2 gives a half-width of 10, so a width of 20.
        /// A zero extent takes 1/20 of the other half-extent, so 0 by 10 at scale 1 becomes 0.5 by
        /// 10. If both extents are zero, the box stays a point.
        /// </summary>
        public void Expand(double scale)
        {
            double dx = Width() * scale / 2;
            double dy = Height() * scale / 2;
            if (dx == 0)
                dx = dy / 20;
            if (dy == 0)
                dy = dx / 20;
            Point2D c = Center();
            m_max.x = c.x + dx;
            m_min.x = c.x - dx;
            m_max.y = c.y + dy;
            m_min.y = c.y - dy;
        }

        /// <summary>
        /// Works like Expand, but keeps the lower-left corner fixed and uses the full extents, so
        /// scale 2 doubles the width and height toward the upper right.
        /// </summary>
        public void ExpandFromLL(double scale)
        {
            double dx = Width() * scale;
            double dy = Height() * scale;
            if (dx == 0)
                dx = dy / 20;
            if (dy == 0)
                dy = dx / 20;
            Point2D c = LL();
            m_max.x = c.x + dx;
            m_min.x = c.x;
            m_max.y = c.y + dy;
            m_min.y = c.y;
        }
        public void Move(Point2D Offset)
        {
            m_min.x += Offset.x;
            m_max.x += Offset.x;
            m_min.y += Offset.y;
            m_max.y += Offset.y;
        }
    }
}
