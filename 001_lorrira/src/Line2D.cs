using System;
using System.Drawing;

namespace lorrira
{
	//Line Entity Definition
	[Serializable]
	class Line2D : Entity
	{
		public Line2D() : base()
		{
			this.m_Layer = 1;
			this.m_Color = 1;
			//Note! Data must be pre-allocated, otherwise dynamic vector resize may cause unpredictable behavior!!
			base.m_Points.Add(new Point2D());
			base.m_Points[0] = new Point2D();
			base.m_Points.Add(new Point2D());
			base.m_Points[1] = new Point2D();
		}

		public override int GetKind() { return 1; }
		public override bool DropPointToEntity(ref Point2D dpCP, ref double tCP, Point2D drop)
		{
			// The foot of the perpendicular is returned along with its parameter. The result is
			// always true, even for a zero-length line.
			Math2D.DropPerpToLineWitht(out dpCP,
			GetPoint(0),
			GetPoint(1),
			drop,
			out tCP);
			return true;
		}//End of function

		//Return length
		public override double GetLength()
		{
			return Math2D.Dist(GetPoint(0), GetPoint(1));
		}//

		//Break apart the entity
		public override bool Break(out Entity pL0, out Entity pL1, double t)
		{
			Point2D q0 = new Point2D(), q1 = new Point2D(), q2 = new Point2D(), q3 = new Point2D();
			// Splits at parameter t into two clones that share the point at t. Values of t outside
			// 0..1 are extrapolated rather than rejected.
			this.Eval(ref q0, 0.0);//Line start
			this.Eval(ref q1, t);//Broken line start
			pL0 = this.Clone();
			pL0.SetPoint(0, q0);
			pL0.SetPoint(1, q1);
			this.Eval(ref q2, t);//Broken line end
			this.Eval(ref q3, 1.0);//Line end
			pL1 = this.Clone();
			pL1.SetPoint(0, q2);
			pL1.SetPoint(1, q3);

			return true;//Valid
		}//

		//Clone self -- polymorphically, should also transform any type of entity
		public override Entity Clone(Matrix M)
		{
			Line2D l = new Line2D();
			l.SetPoint(0, GetPoint(0) * M);
			l.SetPoint(1, GetPoint(1) * M);
			l.AssignBaseProperties(this);
			return l;
		}//

		//Generate points along curve along uniformly spaced parameters, with spacing dt
		public override Point2DArray GeneratePoints(ref DBase DB, double dt)
		{
			Point2DArray A = new Point2DArray();
			A.Add(GetPoint(0));
			A.Add(GetPoint(1));

			return A;
		}//

		//Draw function
		public override void Draw(ref System.Drawing.Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
		{
			Entity pE = this;
			Pen p = DB.m_PenMgr.GetPen(ref pE);
			// Vector linetypes are drawn dash by dash from world points. Solid lines are
			// transformed and drawn as a single GDI+ segment.
			if(this.HasVectorLinetype())
			{
				DrawWithLinetype(ref pE, ref graphics, ref DB, ref PL, M, this.GetPoint(0), this.GetPoint(1));
				return;
			}
			Point2D t0 = this.GetPoint(0) * M;
			Point2D t1 = this.GetPoint(1) * M;
			Point2D d0 = PL.WorldToScreenDouble(t0);
			Point2D d1 = PL.WorldToScreenDouble(t1);
			graphics.DrawLine(p, (float)d0.x, (float)d0.y, (float)d1.x, (float)d1.y);
		}//

		//Compute bounding box
		public override BRect2D ComputeBounds(ref DBase DB,//Database - needed for text bounding box
			Matrix M)//Composite matrix
		{
			BRect2D bbox = new BRect2D();
			Point2D t0 = this.GetPoint(0) * M;
			Point2D t1 = this.GetPoint(1) * M;

			// Adding the points grows the empty box to contain both transformed endpoints.
			return (bbox + t0 + t1);
		}//

		//For dim
		//Can be used to evaluate positions
		//t = 0.0 == GetPoint(0), t = 1.0 == GetPoint(1)
		public override bool Eval(ref Point2D p, double t)
		{
			Point2D a = this.GetPoint(0);
			Point2D b = this.GetPoint(1) - a;//Vector

			// Linear form a + (b - a)·t; with a=(0,0), b=(4,2) and t=0.5 it gives (2,1).
			p = a + b * t;
			return true;
		}//

		//Test to see if line crosses rectangle
		public override bool IntersectRect(ref DBase DB, ref BRect2D rect)
		{
			Point2D p0, p1;
			p0 = this.GetPoint(0);
			p1 = this.GetPoint(1);

 			// A line that lies inside the rectangle counts as intersecting. Otherwise it must
 			// cross one of the four edges.
 			if(!this.InsideRect(ref DB, ref rect))
			{
				if(Math2D.LineCrossing(rect.LL(), rect.LR(), p0, p1))
					return true;
				if(Math2D.LineCrossing(rect.LR(), rect.UR(), p0, p1))
					return true;
				if(Math2D.LineCrossing(rect.UR(), rect.UL(), p0, p1))
					return true;
				if(Math2D.LineCrossing(rect.UL(), rect.LL(), p0, p1))
					return true;
			}
			else
			{
				return true;
			}

			return false;
		}//End of function
	}//End of class line
}
