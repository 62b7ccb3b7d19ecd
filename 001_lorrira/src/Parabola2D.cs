/*
 * Represents a parabolic arc as a quadratic Bézier curve over three control points. It is
 * evaluated in power form, P(t) = A·t² + B·t + C, with A = p0 - 2p1 + p2, B = 2(p1 - p0) and C =
 * p0, so t = 0 gives p0 and t = 1 gives p2. Drawing and distance lookup sample that polynomial
 * into points. Break rebuilds control points for each piece through ComputeParams, a three-point
 * fit and ComputeParabolaPointsFromParameters.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

namespace lorrira
{
	[Serializable]
	class Parabola2D : Entity
	{
		public Parabola2D()
		{
			m_Points.Add(new Point2D());
			m_Points.Add(new Point2D());
			m_Points.Add(new Point2D());
		}
		

		public override double GetLength()
		{
			return Math2D.QuadraticLength(this.GetPoint(0), this.GetPoint(1), this.GetPoint(2)); 				
		}

		
		public override int GetKind()
		{
			return 102;
		}


		public override Entity Clone(Matrix M)
		{
			Parabola2D dstObj = new Parabola2D();

			// Transforming the three control points is enough, because a quadratic Bézier curve
			// keeps its form under affine maps.
			dstObj.SetPoint(0, this.GetPoint(0) * M);
			dstObj.SetPoint(1, this.GetPoint(1) * M);
			dstObj.SetPoint(2, this.GetPoint(2) * M);

			dstObj.AssignBaseProperties(this);

			return dstObj;
		}

		
		public override void Draw(ref System.Drawing.Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
		{
			Entity entWithPen = (Entity)this;
			System.Drawing.Pen pen = DB.m_PenMgr.GetPen(ref entWithPen);

			double	rStep = GetStep(ref graphics, ref PL, M);

			if(this.HasVectorLinetype() == true)
			{
				Point2DArray pa;
				pa = this.GeneratePoints(ref DB, rStep);
				Entity.DrawWithLinetype(ref entWithPen, ref graphics, ref DB, ref PL, M, ref pa);
			}
			else
			{
				Point2DArray points = this.GeneratePoints(ref DB, rStep);
				int nrPoints = points.Count;
				Point[] realPoints = new Point[nrPoints];

				for(int i = 0; i < nrPoints; i++)
				{
					Point2D p = points[i] * M;
					realPoints[i] = PL.WorldToScreen(p);
				}

				graphics.DrawCurve(pen, realPoints);
 			}
		}

		public override BRect2D ComputeBounds(ref DBase DB, Matrix M)
		{
			BRect2D	brect = new BRect2D();

			// Bounds are taken from the control points. These enclose the curve, but the middle
			// point can push the box past it.
			int pointCount = GetPointCount(); 
			
			for(int i = 0; i < pointCount; i++)
			{
				Point2D p = GetPoint(i) * M;
				brect += p;				
			}

			return brect;
		}

		public override Point2DArray GeneratePoints(ref DBase DB, double dt)
		{
			Point2DArray res = new Point2DArray();
		    
			Point2D p0 = this.GetPoint(0);
			Point2D p1 = this.GetPoint(1);
			Point2D p2 = this.GetPoint(2);
			Point2D ret;

			double calc = 0.0;

			Point2D A = p0 - p1 * 2.0 + p2;
			Point2D B = (p1 - p0) * 2.0;
			Point2D C = p0;
		    
			// dt must be positive or this loop never ends. Samples start at t = 0 and continue
			// while t is below 1, then p2 is appended: dt 0.25 gives t = 0, 0.25, 0.5, 0.75 and
			// then p2.
			while(calc < 1.0)
			{
				ret = A * calc * calc + B * calc + C;

				res.Add(ret);

				calc += dt;				
			}

			res.Add(p2);

			return res;

		}


		public Point2D Eval(double t, out bool okay)
		{
			Point2D p = new Point2D();

			Point2D A = GetPoint(0) - GetPoint(1) * 2.0 + GetPoint(2);
			Point2D B = (GetPoint(1) - GetPoint(0)) * 2.0;
			Point2D C = GetPoint(0);

            okay = true;
			p = new Point2D(A * t * t + B * t + C);

			return p;
		}


		///<summary>
		/// Evaluate the 1st derivite of t.
		///</summary>
		public override bool FirstDerivativeEval(ref Point2D p, double t)
		{
			Point2D A = GetPoint(0) - GetPoint(1) * 2.0 + GetPoint(2);
			Point2D B = (GetPoint(1) - GetPoint(0)) * 2.0;
			Point2D C = GetPoint(0);

			// The derivative of A·t² + B·t + C is 2A·t + B.
			p = A * t * 2.0 + B;

			return true;
		}


		public override bool Eval(ref Point2D p, double t)
		{
			bool okay = false;
			p = this.Eval(t, out okay);

			return okay; 
		}
		
		
		private double ComputeSectionLength(double start, double end, double step)
		{
			double calc = 0.0;

			bool	check	= false;
			Point2D	A		= this.GetPoint(0) - this.GetPoint(1) * 2.0 + this.GetPoint(2);
			Point2D	B		= (this.GetPoint(1) - this.GetPoint(0)) * 2.0;
			Point2D	C		= this.GetPoint(0);
			// Samples begin at start + step and continue until t first passes end. Start 0, end
			// 0.5 and step 0.1 sum the chords from about t = 0.1 to about t = 0.6.
			double	t		= start + step;
			Point2D	p2		= new Point2D();
			Point2D	p1		= new Point2D();

			p1 = p2	= this.Eval(t, out check); 

			while(t <= end)
			{
				p2 = p1;
				t += step;
				p1 = Eval(t, A, B, C);
				
				calc += Math2D.Dist(p2, p1);
			}


			return calc;
		}


		public Point2D LocatePointAlong(double distance)
		{
			bool okay = false;
			double	t  = 0.5;
			double	t1 = this.GetLength();

             
			// A distance at or beyond the total length gives t = 1, which evaluates to p2.
			if(distance < t1)
			{
				double	len_step = 0.1;
				double	t_step = 1.0;
				double	len = 1e36;
				int		maxCount = 0;	//增加计数，避免filelet点时陷入死循环
             
				// A halving search on t. The first pass measures [0, 0.5] and moves t to 0.75 or
				// 0.25; each later move is half the previous one. The sampling step halves each
				// pass until it drops below 1e-5. The loop stops within 1e-4 of the target
				// distance or after 32 passes.
				do 
				{
					maxCount++;
					len = this.ComputeSectionLength(0, t, len_step);
					double a = (Math.Abs(t - t_step)) / 2.0;
					t_step = t;

					if(distance > len)
						t += a;
					else
						t -= a;                    
                    
					if(len_step > 0.00001)
						len_step /= 2;

					if(Math.Abs(len - distance) <= 0.0001)
						break;
                    

				} while (maxCount < 32);

			}
			else
			    t = 1.0;
            
			return this.Eval(t, out okay);
		}

		
		///<summary>
		/// To build a parabola, use a squiggly function P(t) to interpolate A, B, and C,
		/// where A is the initial point, C is the final point, and B is the control 
		/// point off the opposite corner.
		/// </summary>
		public static void ComputeParabolaPointsFromParameters(ref Point2D p0, ref Point2D p1, ref Point2D p2, Point2D A, Point2D B, Point2D C)
		{
			// Inverts ComputeParams: p0 = C, p1 = C + B/2, and p2 works out to A + B + C, the
			// value at t = 1.
			p0 = C;
			p1 = C + B / 2.0;
			p2 = A - C + p1 * 2.0; 
		}

		public static Point2D Eval(double t, Point2D A, Point2D B, Point2D C)
		{
			return A * t * t + B * t + C;
		}

		public static void ComputeParams(ref Point2D A, ref Point2D B, ref Point2D C, Point2D p0, Point2D p1, Point2D p2)
		{
			A = p0 - (p1 + p1) + p2;
			B = 2.0 * (p1 - p0);
			C = p0;
		} 

		public static void ComputeReparam(ref Point2D p0Ret, ref Point2D p1Ret, ref Point2D p2Ret, double t0, double t2)
		{
			Point2D	A = new Point2D();
			Point2D	B = new Point2D();
			Point2D	C = new Point2D();

			ComputeParams(ref A, ref B, ref C, p0Ret, p1Ret, p2Ret);

			// Fits a new quadratic Q(s), with s from 0 to 1, through the old curve's points at t0,
			// the midpoint t1 and t2. The coefficients A = 2A0 - 4A1 + 2A2, C = A0 and B = A2 - A
			// - A0 make Q(0), Q(0.5) and Q(1) match those points. The fit is exact because the
			// piece is itself quadratic. Example: t0 = 0 and t2 = 0.5 sample t = 0, 0.25 and 0.5.
			double	t1	= Math.Abs(t2 - t0) / 2.0 + t0;
			Point2D	A0	= Eval(t0, A, B, C);
			Point2D	A1	= Eval(t1, A, B, C);
			Point2D	A2	= Eval(t2, A, B, C);

			A = -4.0 * A1 + 2.0 * A2 + 2.0 * A0;
			C = A0;
			B = A2 - A - A0;

			ComputeParabolaPointsFromParameters(ref p0Ret, ref p1Ret, ref p2Ret, A, B, C);
		}


		public override bool Break(out Entity pB0, out Entity pB1, double t)
		{
			pB0 = null;
			pB1 = null;

			// Only a t strictly inside (0, 1) splits the curve; otherwise both outputs stay null
			// and false is returned. pB0 covers [0, t] and pB1 covers [t, 1], each made by Clone()
			// and given refit control points.
			if(t > 0.0 && t < 1.0)
			{
				Point2D p0, p1, p2;
			    
				p0 = this.GetPoint(0);
				p1 = this.GetPoint(1);
				p2 = this.GetPoint(2);

				ComputeReparam(ref p0, ref p1, ref p2, 0.0, t);
			    
				pB0 = this.Clone();
				pB0.SetPoint(0, p0);
				pB0.SetPoint(1, p1);
				pB0.SetPoint(2, p2);

				p0 = this.GetPoint(0);
				p1 = this.GetPoint(1);
				p2 = this.GetPoint(2);

				ComputeReparam(ref p0, ref p1, ref p2, t, 1.0);
			    
				pB1 = this.Clone();
				pB1.SetPoint(0, p0);
				pB1.SetPoint(1, p1);
				pB1.SetPoint(2, p2);
				
				return true;
			}

			return false;
		}
	}
}
