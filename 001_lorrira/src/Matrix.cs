/*
 * Holds a 2D affine transform as four rows of three doubles. Rows 0 to 2 are the linear part and
 * row 3 is the translation. Det, Adjoint and operator * assume a fourth column of (0,0,0,1).
 * Points are row vectors, so p * M gives (x*m00 + y*m10 + m30, x*m01 + y*m11 + m31) and the z
 * column is ignored. The Concat methods multiply their step on the right, so it runs after the
 * existing transform; InsertSymbolTransformation puts its step on the left, so it runs before. An
 * identity flag lets point and entity multiplication return the input unchanged; every builder
 * clears it, but writing to the public m array leaves it as it was.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

namespace lorrira
{
	public class Matrix
	{
		/// <summary>
		/// Indexed m[row][column]. Reset replaces all four rows with new arrays, and the division
		/// operator gives its result copies of the rows.
		/// </summary>
		public double[][] m;

		/// <summary>
		/// True after Reset, or when the division operator copies an unscaled identity matrix.
		/// Every other builder sets it false, even if the result equals identity.
		/// </summary>
		private bool	identity;

		/// <summary>
		/// Return true if matric is an identity matric, false otherwise.
		/// </summary>
		public bool IsIdentity()
		{
			return this.identity;
		}

		///<summary>
		/// default ctor, reset the matrix.
		///</summary>
		public Matrix()
		{
			Reset();
		}

		/// <summary>
		/// Reset the matrix to identity matrix.
		/// </summary>
		public void Reset()
		{
			this.m = new double[4][];

			this.m[0] = new double[3];
			this.m[1] = new double[3];
			this.m[2] = new double[3];
			this.m[3] = new double[3];

			this.m[0][0] = 1.0;
			this.m[0][1] = 0.0;
			this.m[0][2] = 0.0;

			this.m[1][0] = 0.0;
			this.m[1][1] = 1.0;
			this.m[1][2] = 0.0;

			this.m[2][0] = 0.0;
			this.m[2][1] = 0.0;
			this.m[2][2] = 1.0;

			this.m[3][0] = 0.0;
			this.m[3][1] = 0.0;
			this.m[3][2] = 0.0;

			this.identity = true;
		}

		/// <summary>
		/// Builds the adjugate of the 4x4 form. Each entry is a signed 3x3 minor, stored
		/// transposed: the minor for row r and column c goes to M.m[c][r]. Only three columns are
		/// kept. For this affine shape the adjugate's fourth column is (0,0,0,det), which becomes
		/// the assumed (0,0,0,1) once GetInvert divides by det.
		/// </summary>
		public Matrix Adjoint()
		{
			Matrix	M = new Matrix();

			double	a, b, c, d;
			double	e, f, g, h;
			double	i, j, k, l;

			a = this.m[0][0]; e = this.m[0][1]; i = this.m[0][2]; double n = 0.0;
			b = this.m[1][0]; f = this.m[1][1]; j = this.m[1][2]; double o = 0.0;
			c = this.m[2][0]; g = this.m[2][1]; k = this.m[2][2]; double p = 0.0;
			d = this.m[3][0]; h = this.m[3][1]; l = this.m[3][2]; double q = 1.0;
			
			M.m[0][0] = Det3x3(f, g, h, j, k, l, o, p, q);
			M.m[1][0] = -Det3x3(b, c, d, j, k, l, o, p, q);
			M.m[2][0] = Det3x3(b, c, d, f, g, h, o, p, q);
			M.m[3][0] = -Det3x3(b, c, d, f, g, h, j, k, l);

			M.m[0][1] = -Det3x3(e, g, h, i, k, l, n, p, q);
			M.m[1][1] = Det3x3(a, c, d, i, k, l, n, p, q);
			M.m[2][1] = -Det3x3(a, c, d, e, g, h, n, p, q);
			M.m[3][1] = Det3x3(a, c, d, e, g, h, i, k, l);

			M.m[0][2] = Det3x3(e, f, h, i, j, l, n, o, q);
			M.m[1][2] = -Det3x3(a, b, d, i, j, l, n, o, q);
			M.m[2][2] = Det3x3(a, b, d, e, f, h, n, o, q);
			M.m[3][2] = -Det3x3(a, b, d, e, f, h, i, j, l);

			M.identity = false;

			return M;
		}

		/// <summary>
		/// Calculate the invert matrix of a matrix.
		/// </summary>
		public static Matrix GetInvert(Matrix m)
		{
			Matrix	M = new Matrix();
			double	d = m.Det();

			// A determinant of size 1e-15 or less skips the division and returns the identity
			// built above, so a singular matrix, such as one scaled by ConcatScale(0, 1), inverts
			// to identity.
			if(Math.Abs(d) > 1e-15)
			{
				// The division returns a new matrix, so the argument m is left untouched.
				M = m.Adjoint() / d;
			}

			return M;
		}
		
		#region Overload Operators
		
		/// <summary>
		/// Scale matrix by a number.
		/// </summary>
		public static Matrix operator / (Matrix M, double d)
		{
			Matrix	S = new Matrix();
			// S takes a copy of M's rows, so the division leaves the caller's matrix untouched.
			for (int i = 0; i < 4; i++)
				S.m[i] = (double[])M.m[i].Clone();
			S.identity = M.identity;

			// Dividing by a value at or below 1e-15 is skipped, and a copy of M comes back unscaled.
			if(Math.Abs(d) > 1e-15)
			{
				S.m[0][0] /= d;
				S.m[1][0] /= d;
				S.m[2][0] /= d;
				S.m[3][0] /= d;

				S.m[0][1] /= d;
				S.m[1][1] /= d;
				S.m[2][1] /= d;
				S.m[3][1] /= d;

				S.m[0][2] /= d;
				S.m[1][2] /= d;
				S.m[2][2] /= d;
				S.m[3][2] /= d;

				S.identity = false;
			}

			return S;
		}

		/// <summary>
		/// Multiply Matrix by Matrix.
		/// </summary>
		public static Matrix operator * (Matrix m, Matrix n)
		{
			// Returns m·n, so p * r equals (p * m) * n: m runs first. Only row 3 adds n's
			// translation, because m's fourth column is (0,0,0,1). Example: m translates by (1,0)
			// and n scales by 2, so r.m[3][0] = 1*2 + 0 = 2, and (0,0) maps to (2,0) by either
			// route.
			Matrix	r = new Matrix();
			r.m[0][0] = m.m[0][0] * n.m[0][0] + m.m[0][1] * n.m[1][0] + m.m[0][2] * n.m[2][0];
			r.m[0][1] = m.m[0][0] * n.m[0][1] + m.m[0][1] * n.m[1][1] + m.m[0][2] * n.m[2][1];
			r.m[0][2] = m.m[0][0] * n.m[0][2] + m.m[0][1] * n.m[1][2] + m.m[0][2] * n.m[2][2];
			r.m[1][0] = m.m[1][0] * n.m[0][0] + m.m[1][1] * n.m[1][0] + m.m[1][2] * n.m[2][0];
			r.m[1][1] = m.m[1][0] * n.m[0][1] + m.m[1][1] * n.m[1][1] + m.m[1][2] * n.m[2][1];
			r.m[1][2] = m.m[1][0] * n.m[0][2] + m.m[1][1] * n.m[1][2] + m.m[1][2] * n.m[2][2];
			r.m[2][0] = m.m[2][0] * n.m[0][0] + m.m[2][1] * n.m[1][0] + m.m[2][2] * n.m[2][0];
			r.m[2][1] = m.m[2][0] * n.m[0][1] + m.m[2][1] * n.m[1][1] + m.m[2][2] * n.m[2][1];
			r.m[2][2] = m.m[2][0] * n.m[0][2] + m.m[2][1] * n.m[1][2] + m.m[2][2] * n.m[2][2];

			r.m[3][0] = m.m[3][0] * n.m[0][0] + m.m[3][1] * n.m[1][0] + m.m[3][2] * n.m[2][0] + n.m[3][0];
			r.m[3][1] = m.m[3][0] * n.m[0][1] + m.m[3][1] * n.m[1][1] + m.m[3][2] * n.m[2][1] + n.m[3][1];
			r.m[3][2] = m.m[3][0] * n.m[0][2] + m.m[3][1] * n.m[1][2] + m.m[3][2] * n.m[2][2] + n.m[3][2];	

			r.identity = false;

			return r;
		}

		/// <summary>
		/// Multiply Point2D by Matrix.
		/// </summary>
		public static Point2D operator * (Point2D p, Matrix m) 
		{
			// A matrix flagged as identity skips the arithmetic and returns p as given. Row 2 and
			// column 2 never enter a 2D result.
			if(m.identity)
			{
				return p;
			}
			
			return new Point2D(	m.m[0][0] * p.x + m.m[1][0] * p.y + m.m[3][0],
				m.m[0][1] * p.x + m.m[1][1] * p.y + m.m[3][1]);
		}

		/// <summary>
		/// Multiply Entity by Matrix.
		/// </summary>
		public static Entity operator * (Entity e, Matrix m)
		{
			// Both branches return the same entity object e. A non-identity matrix goes to
			// e.ApplyMatrix and no new entity is made.
			if(m.identity)
				return e;

			e.ApplyMatrix(m);  

			return e;
		}

		/// <summary>
		/// Multiply System.Drawing.Point by Matrix.
		/// </summary>
		public static Point2D operator * (System.Drawing.Point pIn, Matrix m) 
		{
			Point2D p = new Point2D(pIn);

			if(m.identity)
			{
				return p;
			}
			
			return new Point2D(	m.m[0][0] * p.x + m.m[1][0] * p.y + m.m[3][0],
				m.m[0][1] * p.x + m.m[1][1] * p.y + m.m[3][1]);
		}
		#endregion


		#region Private Area

		/// <summary>
		/// Determine the determinant of a 2x2 matrix.
		/// </summary>
		private double Det2x2(double a, double b, double c, double d)
		{
			return a * d - b * c;
		}

		/// <summary>
		/// Determine the determinant of a 3x3 matrix.
		/// </summary>
		private double Det3x3(	double a1, double a2, double a3,
									double b1, double b2, double b3,
									double c1, double c2, double c3)
		{
			// Expands along a1, b1 and c1, reading each triple as one column of the 3x3 matrix.
			return a1 * Det2x2(b2, b3, c2, c3) - b1 * Det2x2(a2, a3, c2, c3) + c1 * Det2x2(a2, a3, b2, b3);
		}


		/// <summary>
		/// Calculate the determinant of a matrix.
		/// </summary>
		private double Det()
		{
			double	a, b, c, d;
			double	e, f, g, h;
			double	i, j, k, l;

			a = this.m[0][0]; e = this.m[0][1]; i = this.m[0][2]; double n = 0.0;
			b = this.m[1][0]; f = this.m[1][1]; j = this.m[1][2]; double o = 0.0;
			c = this.m[2][0]; g = this.m[2][1]; k = this.m[2][2]; double p = 0.0;
			d = this.m[3][0]; h = this.m[3][1]; l = this.m[3][2]; double q = 1.0;

			// n is 0, so the last term drops and the result equals the determinant of the top-left
			// 3x3 part.
			return	a * Det3x3(f, g, h, j, k, l, o, p, q)
				- e * Det3x3(b, c, d, j, k, l, o, p, q)
				+ i * Det3x3(b, c, d, f, g, h, o, p, q) 
				- n * Det3x3(b, c, d, f, g, h, j, k, l);
		}


		/// <summary>
		/// Calculate the world->logical space matrix.
		/// </summary>
		public void WorldToLogical(Point2D worldll, Point2D worldur, Point2D logllIn, Point2D logurIn, bool shrinkage)
		{
			Point2D logll = new Point2D(logllIn);
			Point2D logur = new Point2D(logurIn);
			// With shrinkage, each world extent is widened by this fraction before the fit, which
			// leaves a margin around the world box.
			double	rScaleCompensator = 0.1;

			Point2D LD	= Math2D.MidPoint(logll, logur);
			Point2D MD	= Math2D.MidPoint(worldll, worldur);

			double	lx = logur.x - logll.x;
			double	wx = worldur.x - worldll.x;

			if(shrinkage)
				wx += rScaleCompensator * wx;
			
			double	sx;
			// A zero-width world axis gets scale 1. That 1 can then cap the other axis through the
			// smaller-scale rule below.
			if(wx != 0)
				sx = lx / wx;
			else
				sx = 1.0;

			double	ly = logur.y - logll.y;
			double	wy = worldur.y - worldll.y;

			if(shrinkage)
				wy += rScaleCompensator * wy;

			double	sy;
			if(wy != 0)
				sy = ly / wy;
			else
				sy = 1.0;

			// One scale is used for both axes: the smaller of |sx| and |sy|. The whole world box
			// then fits without distortion, and each axis keeps its own sign. Example: world
			// 0..100 by 0..50 into logical 0..200 by 0..200 gives sx 2 and sy 4, so both become 2.
			double	maxS = Math.Abs(sx);

			if(Math.Abs(maxS) > Math.Abs(sy))
				maxS = Math.Abs(sy);

			if(sx < 0.0)
				sx = maxS * -1.0;
			else
				sx = maxS;

			if(sy < 0.0)
				sy = maxS * -1.0;
			else
				sy = maxS;

			this.m[0][0] = sx; this.m[0][1] = 0.0; this.m[0][2] = 0.0;
			this.m[1][0] = 0.0; this.m[1][1] = sy; this.m[1][2] = 0.0;
			this.m[2][0] = 0.0; this.m[2][1] = 0.0; this.m[2][2] = 1.0;

			// Maps the world centre onto the logical centre. In the example, the centres (50,25)
			// and (100,100) give m30 = -50*2 + 100 = 0 and m31 = -25*2 + 100 = 50.
			this.m[3][0] = -MD.x * sx + LD.x;
			this.m[3][1] = -MD.y * sy + LD.y;
			this.m[3][2] = 0.0;

			this.identity = false;
		}


		/// <summary>
		/// Insert symbol reference coordinate system transformation data to a matrix.
		/// </summary>
		public void InsertSymbolTransformation(Point2D dpRef, double sx, double sy, double dAngle, Point2D dpBasePoint)
		{			
			if(this.identity)
			{
				ConcatSymbolTransformation(dpRef, sx, sy, dAngle, dpBasePoint);
				return;
			}

			double m00 = this.m[0][0];
			double m01 = this.m[0][1];
			double m02 = this.m[0][2];
			double m10 = this.m[1][0];
			double m11 = this.m[1][1];
			double m12 = this.m[1][2];
			double m30 = this.m[3][0];
			double m31 = this.m[3][1];
			double m32 = this.m[3][2];

			double cos_A = Math.Cos(dAngle);
			double sin_A = Math.Sin(dAngle);
			double sin_A_sx = sx * sin_A;
			double cos_A_sx = sx * cos_A;

			// The new linear rows are S·M, where S is a scale followed by a rotation. Row 0
			// becomes sx·cos·row0 + sx·sin·row1 and row 1 becomes -sy·sin·row0 + sy·cos·row1, so
			// the symbol step runs before the existing transform.
			this.m[0][0] = cos_A_sx * m00 + sin_A_sx * m10;
			this.m[0][1] = cos_A_sx * m01 + sin_A_sx * m11;
			this.m[0][2] = cos_A_sx * m02 + sin_A_sx * m12;

			double cos_A_sy = sy * cos_A;
			double sin_A_sy = sy * sin_A;

			this.m[1][0] = - sin_A_sy * m00 + cos_A_sy * m10;
			this.m[1][1] = - sin_A_sy * m01 + cos_A_sy * m11;
			this.m[1][2] = - sin_A_sy * m02 + cos_A_sy * m12;

			double X00 = dpBasePoint.x * sx * cos_A;
			double Y00 = dpBasePoint.y * sy * sin_A;
			double X01 = dpBasePoint.x * sx * sin_A;
			double Y01 = dpBasePoint.y * sy * cos_A;

			// Row 3 gets S's translation: the base point, scaled, rotated, negated and moved by
			// dpRef. That value is passed through the old linear rows and added to the old
			// translation.
			this.m[3][0] = -m00 * X00 + m00 * Y00 - m10 * X01 - m10 * Y01 + m00 * dpRef.x + m10 * dpRef.y + m30;
			this.m[3][1] = -m01 * X00 + m01 * Y00 - m11 * X01 - m11 * Y01 + m01 * dpRef.x + m11 * dpRef.y + m31;
			this.m[3][2] = -m02 * X00 + m02 * Y00 - m12 * X01 - m12 * Y01 + m02 * dpRef.x + m12 * dpRef.y + m32;		
	        
			this.identity = false;
		}


		/// <summary>
		/// Concatenate a rotation to current matrix.
		/// </summary>
		public void ConcatRotation(double rot)
		{
			double cosRot = Math.Cos(rot);
			double sinRot = Math.Sin(rot);

			double m00 = this.m[0][0];
			double m01 = this.m[0][1];
			double m10 = this.m[1][0];
			double m11 = this.m[1][1];
			double m20 = this.m[2][0];
			double m21 = this.m[2][1];
			double m30 = this.m[3][0];
			double m31 = this.m[3][1];

			// Right-multiplies by a rotation of rot radians. On identity with rot = π/2, (1,0)
			// maps to (0,1). Row 3 rotates too, so the turn is about the origin after the existing
			// transform.
			this.m[0][0] = m00 * cosRot - m01 * sinRot;
			this.m[0][1] = m00 * sinRot + m01 * cosRot;
			this.m[1][0] = m10 * cosRot - m11 * sinRot;
			this.m[1][1] = m10 * sinRot + m11 * cosRot;
			this.m[2][0] = m20 * cosRot - m21 * sinRot;
			this.m[2][1] = m20 * sinRot + m21 * cosRot;
			this.m[3][0] = m30 * cosRot - m31 * sinRot;
			this.m[3][1] = m30 * sinRot + m31 * cosRot;

			this.identity = false;
		}

		
		///<summary>
		/// Concatenate a scale to current matrix.
		///</summary>
		public void ConcatScale(double x, double y)
		{
			// Scales column 0 by x and column 1 by y, row 3 included. A translation of (3,4)
			// scaled by (2,1) becomes (6,4).
			this.m[0][0] *= x;
			this.m[0][1] *= y;
			this.m[1][0] *= x;
			this.m[1][1] *= y;
			this.m[2][0] *= x;
			this.m[2][1] *= y;
			this.m[3][0] *= x;
			this.m[3][1] *= y;

			this.identity = false;
		}


		///<summary>
		/// Concatenate a translation to current matrix.
		///</summary>
		public void ConcatTranslation(Point2D t)
		{
			double	a0 = this.m[0][0]; 
			double	a1 = this.m[0][1]; 
			double	a2 = this.m[0][2]; 
			double	b0 = 0.0; 
			double	c0 = this.m[1][0]; 
			double	c1 = this.m[1][1]; 
			double	c2 = this.m[1][2]; 
			double	d0 = 0.0; 
			double	e0 = this.m[2][0]; 
			double	e1 = this.m[2][1]; 
			double	e2 = this.m[2][2]; 
			double	f0 = 0.0; 
			double	g0 = this.m[3][0]; 
			double	g1 = this.m[3][1]; 
			double	g2 = this.m[3][2]; 
			double	h0 = 1.0; 
			
			// b0, d0 and f0 are 0 and h0 is 1, so rows 0 to 2 stay unchanged and only row 3 gains
			// (t.x, t.y, 0).
			this.m[0][0] = a0 +	b0 * t.x; 
			this.m[0][1] = a1 +	b0 * t.y; 
			this.m[0][2] = a2 +	b0 * 0.0;
			this.m[1][0] = c0 +	d0 * t.x; 
			this.m[1][1] = c1 +	d0 * t.y; 
			this.m[1][2] = c2 +	d0 * 0.0;
			this.m[2][0] = e0 +	f0 * t.x; 
			this.m[2][1] = e1 +	f0 * t.y; 
			this.m[2][2] = e2 +	f0 * 0.0;
			this.m[3][0] = g0 +	h0 * t.x; 
			this.m[3][1] = g1 +	h0 * t.y; 
			this.m[3][2] = g2 +	h0 * 0.0;

			this.identity = false;
		}

		
		/// <summary>
		/// Concatenate a symbol reference coordinate system transformation to current matrix.
		/// </summary>
		public void ConcatSymbolTransformation(Point2D dpRef, double sx, double sy, double dAngle, Point2D dpBasePoint)
		{
			// Runs in order: move the base point to the origin, scale, rotate, then move to dpRef,
			// so dpBasePoint lands on dpRef. Example: base (1,0), ref (10,10), scale 2 and angle 0
			// send (2,0) to (1,0), then (2,0), then (12,10).
			this.ConcatTranslation(-dpBasePoint);
			this.ConcatScale(sx, sy);
			this.ConcatRotation(dAngle);
			this.ConcatTranslation(dpRef);

			this.identity = false;
		}
	
	
	
		///<summary>
		/// Build transformation matrix.
		///</summary>
		public void Transformation2D(Point2D dpRef, double sx, double sy, double dAngle, Point2D dpBasePoint) 
		{
			ConcatSymbolTransformation(dpRef, sx, sy, dAngle, dpBasePoint);
		}
		public void Transformation2D(Point2D dpRef, double sx, double sy, double dAngle) 
		{
			// Using dpRef as the base point keeps dpRef fixed, so the scale and rotation happen
			// about it.
			Point2D dpBasePoint = dpRef;
			ConcatSymbolTransformation(dpRef, sx, sy, dAngle, dpBasePoint);
		}

		public Point2D GetScale()
		{
			Point2D result = new Point2D(1.0, 1.0);

			Matrix M = this;

			Point2D prpPerp = new Point2D(1.0, 1.0);
			Point2D prpPara = new Point2D(1.0, 1.0);
			double d = 1.0;
			
			Point2D p0 = new Point2D(0.0, 0.0);
			Point2D dp1 = new Point2D(1.0, 0.0);
			Point2D dp2 = new Point2D(0.0, 1.0);

			// Sends the origin and both unit points through the matrix, then takes them relative
			// to the transformed origin. What remains is the linear part's image of each axis.
			p0 *= M;
			dp1 *= M;
			dp2 *= M;
			Point2D ptTmpRef = p0;
			p0 -= ptTmpRef;
			dp1 -= ptTmpRef;
			dp2 -= ptTmpRef;

			Math2D.NormPerp(out prpPerp, p0, dp1);
			Math2D.NormPar(out prpPara, p0, dp2);

			// d is -1 when the dot product of the two Math2D results is negative. It flips dp1
			// before its angle is measured and restores the sign of the x scale at the end.
			if(Math2D.DotProduct(prpPerp, prpPara) < 0.0)
				d = -1.0;
			else
				d = 1.0;

			dp1 = dp1 * d;
			double a = Math2D.StdAngle(p0, dp1);
			dp1 = Math2D.PolarPointFromBacksight(p0, dp1, Math2D.Dist(p0, dp1), -a);
			dp2 = Math2D.PolarPointFromBacksight(p0, dp2, Math2D.Dist(p0, dp2), -a);

			result.x = dp1.x * d;
			result.y = dp2.y;
			
			return result;
		}
		
		public double GetAngle()
		{
			Point2D Norm_y = new Point2D();
			Point2D Norm_x = new Point2D();

			double d = 1.0;

			Point2D p0 = new Point2D(0.0, 0.0);
			Point2D dp1 = new Point2D(1.0, 0.0);
			Point2D dp2 = new Point2D(0.0, 1.0);
			Matrix M = this;		

			p0 *= M;
			dp1 *= M;
			dp2 *= M;
			Point2D ptTmpRef = p0;
			p0 -= ptTmpRef;
			dp1 -= ptTmpRef;
			dp2 -= ptTmpRef;

			Math2D.NormPerp(out Norm_y, p0, dp1);
			Math2D.NormPar(out Norm_x, p0, dp2);

			if(Math2D.DotProduct(Norm_y, Norm_x) < 0.0)
				d = -1.0;
			else
				d = 1.0;

			// Same steps as GetScale up to the flip by d. The result is Math2D.StdAngle of the
			// possibly flipped x-axis image.
			dp1 = dp1 * d;
			return Math2D.StdAngle(p0, dp1);
		} 
		
		#endregion
	}
}
