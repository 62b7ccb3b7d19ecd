using System;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;

//
// A circle in 2D is defined by two points: 
// [0] is the center point.
// [1] is a point that defines the radius of the circle.
//

namespace lorrira
{
  [Serializable]
  class Circle2D : Entity
  {
    public Circle2D()
    {
      m_Layer = 1;
      m_Color = 1;
      m_Points.Add(new Point2D()); // Center pt.
      m_Points.Add(new Point2D()); // Pt on circle.
    }

    // Parametric constructor.
    public Circle2D(Point2D p0, Point2D p1)
    {
      m_Layer = 1;
      m_Color = 1;
      m_Points.Add(new Point2D(p0)); // Center pt.
      m_Points.Add(new Point2D(p1)); // Point on circle.
    }

    //-----------------------------------------------
    // Entity Interface
    //-----------------------------------------------

    public override double GetArea(ref DBase DB)
    {
      double r = Math2D.Dist(GetPoint(0), GetPoint(1));
      return Math.PI * r * r;
    }

    // Returns the center pt of the circle.
    public override Point2D GetCenter()
    {
      return GetPoint(0);
    }

    public override int GetKind()
    {
      // Kind code 3 identifies this entity as a circle.
      return 3;
    }

    // Doesn't really make sense.
    public override void ReversePoints()
    {
    }

    public override double GetLength()
    {
      return Math.Abs(Math2D.Dist(GetPoint(0), GetPoint(1)) * 2.0 * Math.PI);
    }
    public override Entity Clone(Matrix M)
    {
      Circle2D CL = new Circle2D();
      // Both points go through M, so the radius is taken from the transformed rim point.
      CL.SetPoint(0, GetPoint(0) * M);
      CL.SetPoint(1, GetPoint(1) * M);
      CL.AssignBaseProperties(this);
      return CL;
    }

    // Screen-coordinate drawing.
    public override void Draw(ref Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
    {
      Entity Ent = (Entity)this;

      // Render a circle with a vector linetype.
      if (this.HasVectorLinetype())
      {
        // Zero-radius circles are skipped so no degenerate point list reaches the linetype
        // renderer.
        if (this.GetLength() > 0.0001)
        {
          Point2DArray polypoints = this.GeneratePoints(ref DB, this.GetStep(ref graphics, ref PL, M));
          Entity.DrawWithLinetype(ref Ent, ref graphics, ref DB, ref PL, M, ref polypoints);
        }
      }
      else // Circle with continuous linetype.
      {
        Pen pen = DB.m_PenMgr.GetPen(ref Ent);
        Point2D P0 = GetPoint(0) * M;
        Point2D P1 = GetPoint(1) * M;
        double dist = Math2D.Dist(P0, P1);
        // Radius is converted to screen units separately from the center; a radius under one pixel
        // yields size zero and nothing is drawn.
        int radius = PL.WorldToScreen(dist);
        Point pt0 = PL.WorldToScreen(P0);
        int siz = 2 * radius;
        if (siz > 0)
        {
          Rectangle rect = new Rectangle(pt0.X - radius, pt0.Y - radius, siz, siz);
          graphics.DrawEllipse(pen, rect);
        }
      }
    }

    public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
    {
      BRect2D Result = new BRect2D();
      // Bounds come from a 0.1 step sample, so the box is built from sampled rim points and may
      // fall slightly inside the true circle.
      Point2DArray polypoints = GeneratePoints(0.1, M);
      for (int i = 0, cnt = polypoints.Count; i < cnt; i++)
      {
        Point2D P = polypoints[i];
        Result += P;
      }
      return Result;
    }

    public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
    {
      Point2D P0 = GetPoint(0) * M;
      Point2D P1 = GetPoint(1) * M;
      double d0 = P0.Distance(p);
      double d1 = P0.Distance(P1);
      // Distance to the rim: distance to the center minus the radius, taken as an absolute value
      // so points inside count too.
      return Math.Abs(d0 - d1);
    }

    public override Point2DArray GeneratePoints(ref DBase DB, double dt)
    {
      Matrix xform = new Matrix();
      return GeneratePoints(dt, xform);
    }

    // Evaluates the equation of the curve at parameterized T-value in PR space.
    public override bool Eval(ref Point2D p, double t)
    {
      Point2D P0 = GetPoint(0);
      Point2D P1 = GetPoint(1);
      double radius = Math2D.Dist(P0, P1);
      double ang0 = 0.0;
      double dang = Math.PI * 2.0;
      // t runs 0..1 over a full turn starting at angle zero, e.g. t = 0.25 gives the point at
      // pi/2.
      p = Math2D.PolarPoint(P0, radius, ang0 + dang * t);
      return true;
    }

    // Step is (0.0->1.0) in the circles internal coordinate system.
    public Point2DArray GeneratePoints(double dStep, Matrix M)
    {
      Point2DArray Result = new Point2DArray();
      Point2D Center = GetPoint(0) * M;
      Point2D Pt0 = GetPoint(1) * M;
      double a0 = 0.0;
      double da = Math.PI * 2.0;
      double r = Math2D.Dist(Center, Pt0);

      // One step is this fraction of a full turn, e.g. dStep 0.1 gives 0.2*pi radians and about 10
      // segments.
      double dang = dStep * da; //  In radians.
      double cos = Math.Cos(dang);
      double sin = Math.Sin(dang);
      // Translation part of a rotation about Center, so each point is rotated around the center
      // rather than the origin.
      double xa = Center.x - cos * Center.x + sin * Center.y;
      double ya = Center.y - cos * Center.y - sin * Center.x;

      Point2D Pt = Math2D.PolarPoint(Center, r, a0);
      Result.Add(Pt);
      double accum = Math.Abs(dang);
      // Do-while always adds at least one rotated point, even when dStep is 1 or larger.
      do
      {
        Point2D P1 = new Point2D();
        P1.x = cos * Pt.x - sin * Pt.y + xa;
        P1.y = cos * Pt.y + sin * Pt.x + ya;
        Result.Add(P1);
        Pt = P1;
        accum += Math.Abs(dang);
      } while (accum <= Math.Abs(da));

      // The closing point is computed exactly at a0 + 2*pi so the polygon ends on its start point
      // despite rotation drift.
      Pt = Math2D.PolarPoint(Center, r, a0 + da);
      Result.Add(Pt);
      return Result;
    }

    // Rectangle intersection tests (e.g. does selection rect enclose or intersect this thing?)
    public override bool IntersectRect(ref DBase DB, ref BRect2D rect)
    {
      // If the circle's center is inside the selection rectangle, return true.
      Point2D P0 = GetPoint(0);
      if (rect.Inside(P0))
        return true;

      // See if rectangle intersects the border of the circle.
      double step = 0.05;
      // Sampled in untransformed space with step 0.05, about 20 segments; a rect lying wholly
      // inside the circle, away from both center and rim, is not detected.
      Point2DArray polypoints = GeneratePoints(ref DB, step);
      for (int i = 0, cnt = polypoints.Count; i < cnt; i++)
      {
        if (rect.Inside(polypoints[i]))
          return true;
      }
      return false;
    }
  }

}
