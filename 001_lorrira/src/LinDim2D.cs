using System;
using System.Drawing;
using System.Windows.Forms;

namespace lorrira
{
	//Linear Dimension
	[Serializable]
	class LinDim2D : Entity
	{
		//Point 0 - extension line point
		//Point 1 - extension line point
		//Point 2 - Mouse drop location - for automatic alignment; used when placing dim

		public DimSettings m_D;//Dim Setting for this individual diemnsion

		/// <summary>
		/// Four points are allocated up front so that SetPoint and GetPoint with index 0 to 3 are
		/// valid on any new dimension; Clone copies all four.
		/// </summary>
		public LinDim2D() : base()
		{
			this.m_Layer = 1;
			this.m_Color = 1;
			base.m_Points.Add(new Point2D());
			base.m_Points[0] = new Point2D();
			base.m_Points.Add(new Point2D());
			base.m_Points[1] = new Point2D();
			base.m_Points.Add(new Point2D());
			base.m_Points[2] = new Point2D();
			base.m_Points.Add(new Point2D());
			base.m_Points[3] = new Point2D();
			m_D = new DimSettings();
		}

		//*** Parameterized dimensioning ***//
		//***********************************//
		private void SetDimSettings(DimSettings D) { m_D = new DimSettings(D); }//

		/// <summary>
		/// Kind code 123 identifies a linear dimension; Line2D reports 1.
		/// </summary>
		public override int GetKind() { return 123; }

		//Initialization
		//Apply current style settings
		public override void ApplyCurrentSettings(ref DBase DB)
		{
			base.ApplyCurrentSettings(ref DB);
			// Each dimension takes its own copy of the current style, so a later change to
			// DB.m_Vars.m_DS leaves dimensions already placed unchanged.
			this.SetDimSettings(DB.m_Vars.m_DS);
		}//

		//Compute text position
		//Flag is for true 0 = center, 1 = above, 2 = below
		private Point2D ComputeTextPointAndRotation(out double rot, //Rotation; output
			double length, //Length taken up text box
			double height, //Height taken up by text box
			Point2D a0, Point2D a1) //Dimension endpoints
		{
			// Returns the lower-left corner of the text box in world units and sets rot; text
			// positions other than CENTER, ABOVE and BELOW keep the midpoint and a rotation of
			// zero.
			Point2D p = Math2D.MidPoint(a0, a1);//Linear dimension text center
			Point2D pt = new Point2D(p);//Dimension text box left lower corner

			rot = 0.0;//Dimension text box rotation

			//Center dimension text box around computed point p
			double dl = 0.5 * length;
			double dh = 0.5 * height;

			//Position of text box
			switch(m_D.m_textPosition)
			{
				//Center of dimension
				case DimSettings.CENTER:
					rot = 0.0;
					// CENTER keeps the text horizontal whatever the dimension angle. With length 2
					// and height 0.5 the corner is the midpoint moved by (-1, -0.25).
					pt = p;//Position at the middle of dimension line
					pt.x -= dl;//- 0.5 * text box
					pt.y -= dh;//- 0.5 * text box
					break;
				//Above dimension
				case DimSettings.ABOVE:
					rot = Math2D.StdAngle(a0, a1);
					// ABOVE and BELOW both step half the text length from the midpoint, using a0
					// as the backsight. ABOVE then also steps half the height at a right angle, so
					// the box sits on the rotated dimension line.
					Point2D pc = Math2D.PolarPointFromBacksight(p, a0, dl, 0.0);//Center of box
					pt = Math2D.PolarPointFromBacksight(pc, a0, dh, 0.5 * Math.PI);//Lower corner finally
					break;
				case DimSettings.BELOW:
					rot = Math2D.StdAngle(a0, a1);
					// BELOW stops after the step along the line, so the corner is returned without
					// the half-height step.
					pt = Math2D.PolarPointFromBacksight(p, a0, dl, 0.0);
					break;
			}

			return pt;
		}//

		//True Linear Dim Endpoints
		private void ComputeLinDimEndPoints(ref Point2D p0, ref Point2D p1, ref Point2D p2,//In
			out Point2D end0, out Point2D end1)
		{
			// Projects p0 and p1 onto the dimension line through the placement point p2 and
			// returns the arrow points. p0 and p1 are passed by ref and may come back swapped, so
			// callers see the reordered pair.
			end0 = new Point2D();
			end1 = new Point2D();

			//Relative positions needed later for proximity correction
			//Ensure p0 is to left/down of p1
			if(p0.x > p1.x)
				Math2D.Swap(ref p0, ref p1);
			//If X different, make sure Y are ordered as well
			if(Math.Abs((p1.x - p0.x)) < 0.0001
				&& p0.y > p1.y)
				Math2D.Swap(ref p0, ref p1);

			// s only sets the direction of the helper line (temp, otemp). Its length does not
			// affect where the projected endpoints fall, as long as s is not zero.
			double rot = 0.0;//Angle of rotation for p0,p1; same as s
			double s = Math2D.Dist(p0, p1);//Stretch to new dim line length; length of line orig dim.

			Point2D temp = new Point2D(), otemp = new Point2D();

			double xl = Math.Min(p0.x, p1.x), yl = Math.Min(p0.y, p1.y);//Min X and Min Y
			double xg = Math.Max(p0.x, p1.x), yg = Math.Max(p0.y, p1.y);//Max X and Max Y

			//Test to see if points are defined right for vertical/horizontal dims
			Point2D A = new Point2D();
			Point2D B = new Point2D();
			Point2D M = new Point2D();

			//Rotation angle evaluation
			if(m_D.m_linearAlignment == DimSettings.HORIZONTAL)
			{
				// HORIZONTAL and VERTICAL use a fixed angle. The measured distance is then the
				// spread along that axis, not the true distance between p0 and p1.
				rot = 0.0;
			}
			else if(m_D.m_linearAlignment == DimSettings.VERTICAL)
			{
				rot = 0.5 * Math.PI;
			}
			else if(m_D.m_linearAlignment == DimSettings.ALIGNED)
			{
				rot = Math2D.StdAngle(p0, p1);
			}

			M = Math2D.MidPoint(p0, p1);

			//Correct case - positions proximity to dimension
			if(m_D.m_proximityFixed)
			{
				//For ALIGNED dimensions, use simpler correction
				Point2D a0 = new Point2D(), a1 = new Point2D();
				Point2D b0 = new Point2D(), b1 = new Point2D();

				double dg;
				// dg is the offset plus the below-extension, which is the gap kept between the
				// measured points and the dimension line.
				dg = (double)(m_D.m_extOffset + m_D.m_extBelow);

				if(m_D.m_linearAlignment == DimSettings.ALIGNED)
				{//Use M as base

					// For ALIGNED, two candidate lines are built parallel to p0-p1, one dg to each
					// side of the midpoint. p2 is dropped onto both and the nearer foot is kept.
					a0 = Math2D.PolarPointFromBacksight(M, p1, dg, 0.5 * Math.PI);
					a1 = Math2D.PolarPointFromBacksight(a0, M, s, -0.5 * Math.PI);

					b0 = Math2D.PolarPointFromBacksight(M, p1, dg, -0.5 * Math.PI);
					b1 = Math2D.PolarPointFromBacksight(b0, M, s, -0.5 * Math.PI);
				}
				else//Use p0,p1
				{
					xl -= dg;
					yl -= dg;
					xg += dg;
					yg += dg;

					// A and B are the widened lower and upper bounds, so the candidate lines
					// run dg outside the measured points on either side.
					A = new Point2D(xl, yl); B = new Point2D(xg, yg);
					a0 = A; a1 = Math2D.PolarPoint(a0, s, rot);
					b0 = B; b1 = Math2D.PolarPoint(b0, s, rot);
				}

				Point2D drop0 = new Point2D(), drop1 = new Point2D();

				//Drop p2 to lines parallel to dimension going through points
				Math2D.DropPointToLine(out drop0, a0, a1, p2);
				Math2D.DropPointToLine(out drop1, b0, b1, p2);

				//Decide which one is closest
				//Which one is greater -> drop that one
				temp = Math2D.EuclidianCloser(p2, drop0, drop1);
				otemp = Math2D.PolarPoint(temp, s, rot);
			}
			else
			{
				// When proximity is not fixed, the dimension line runs through p2 exactly.
				temp = p2;
				otemp = Math2D.PolarPoint(temp, s, rot);
			}

			// When p0 and p1 coincide, s is 0 and temp equals otemp, so the line to drop onto has
			// no direction.
			Math2D.DropPointToLine(out end0, temp, otemp, p0);
			Math2D.DropPointToLine(out end1, temp, otemp, p1);
		}//

		//Add a line
		private void AddLine(ref EntList A,
				 Point2D p0,//Line endpoints
				 Point2D p1)
		{
			// Each generated piece takes the dimension's base properties through
			// AssignBaseProperties.
			Entity pL = new Line2D();
			pL.SetPoint(0, p0);
			pL.SetPoint(1, p1);
			pL.AssignBaseProperties(this);//Base properties 
			A.Add(ref pL);
		}//

		//Compute Arrows
		//Arrow Point triplets - for ease of use
		private void ComputeArrow(ref EntList A,
				  Point2D a0, 
				  Point2D a1)//Point of arrow and opposite arrow point, angle based off that
		{
			//In this function, a0 - pointing arrow point, a1 - the other one for angle computation
			//Arrows occur on extension lines

			Point2D p0 = new Point2D(), p1 = new Point2D();//Triangle points
			switch(m_D.m_arrowType)
			{
				// Types 0 and 1 give a closed triangle (two sides plus the base); type 2 gives an
				// open V. Any other value adds no arrow lines.
				case 0:
				{
					// The arrow sides are measured back from the tip a0 toward a1 and turned by
					// plus and minus m_arrowAngle.
					p0 = Math2D.PolarPointFromBacksight(a0, a1, m_D.m_arrowLength, m_D.m_arrowAngle);
					this.AddLine(ref A, a0, p0);

					p1 = Math2D.PolarPointFromBacksight(a0, a1, m_D.m_arrowLength, -m_D.m_arrowAngle);
					this.AddLine(ref A, a0, p1);
					this.AddLine(ref A, p0, p1);
					return;
				}
				case 2:
				{
					p0 = Math2D.PolarPointFromBacksight(a0, a1, m_D.m_arrowLength, m_D.m_arrowAngle);
					this.AddLine(ref A, a0, p0);

					p1 =  Math2D.PolarPointFromBacksight(a0, a1, m_D.m_arrowLength, -m_D.m_arrowAngle);
					this.AddLine(ref A, a0, p1);
					return;
				}
				case 1:
				{
					p0 =  Math2D.PolarPointFromBacksight(a0, a1, m_D.m_arrowLength, m_D.m_arrowAngle);
					this.AddLine(ref A, a0, p0);

					p1 =  Math2D.PolarPointFromBacksight(a0, a1, m_D.m_arrowLength, -m_D.m_arrowAngle);
					this.AddLine(ref A, a0, p1);
					this.AddLine(ref A, p0, p1);
					return;
				}
			}
		}//

		//Compute extension lines
		//p0 - original point, a0 - arrow point
		private void ComputeExtLine(ref EntList A, Point2D p0, Point2D a0, Point2D otherArrowPoint)
		{
			//In this function, a0 - arrow point - point computed earlier, p0 - original point - point given by user

			bool equal = (Math2D.Dist(p0, a0) < 0.0001);
			Point2D p1 = new Point2D(), p2 = new Point2D();

			if(equal)
			{
				p1 = Math2D.PolarPointFromBacksight(a0, otherArrowPoint, m_D.m_extAbove, -0.5 * Math.PI);//Internal offset; part of extension line beyond a0
				p2 = Math2D.PolarPointFromBacksight(a0, otherArrowPoint, m_D.m_extBelow, 0.5 * Math.PI);//External extensions ex = below + above
			}
			else
			{
				if(m_D.m_extStretch)//Stretch until line is met
				{
					// In stretch mode the line starts m_extOffset from p0 and runs m_extAbove past
					// the arrow point.
					p1 = Math2D.PolarPointFromBacksight(p0, a0, m_D.m_extOffset, 0.0);//Internal offset; measure on segment between p0,a0
					p2 = Math2D.PolarPointFromBacksight(p0, a0, Math2D.Dist(p0, a0) + m_D.m_extAbove, 0.0);//External extensions ex = below + above
				}
				else
				{
					// Without stretch the line has a fixed length of below plus above. It starts
					// m_extBelow back from a0 toward p0, whatever the distance to p0.
					p1 = Math2D.PolarPointFromBacksight(a0, p0, m_D.m_extBelow, 0.0);//Internal offset; measure on p0,p1 line
					p2 = Math2D.PolarPointFromBacksight(p1, a0, m_D.m_extBelow + m_D.m_extAbove, 0.0);//External extensions ex = below + above
				}
			}

			this.AddLine(ref A, p1, p2);
		}//

		//Compute Dim Text String
		//Helper function for computing the dimension text length for positioning purposes
		private string ComputeDimTextString(Point2D a0, Point2D a1)//Linear dimension endpoints
		{
			//Format string with appropriate number of decimals and compute its length
			//(String.Format() usage)
			double dim = Math2D.Dist(a0, a1);
			// Always three decimals (12.5 gives "12.500"); m_decimalPrecision is not used here.
			string numString = String.Format("{0:0.000}", dim);//In inches
			
			if(m_D.m_showDimUnits){numString += '\"'; }

			//No special overwrites, just return the string
			if(m_D.m_Overwrite != "")
				return m_D.m_Overwrite;

			//Otherwise return the string
			return numString;
		}


		//Returns actual formatted string
		public string ComputeDimString(ref double DimDist)
		{
			// Returns the displayed text and, through DimDist, the distance between the projected
			// endpoints. This is not GetLength, which measures the raw points.
			Point2D end0 = new Point2D(), end1 = new Point2D();//Dimension endpoints

			//Get dimension data
			Point2D p0 = this.GetPoint(0), p1 = this.GetPoint(1), proximity = this.GetPoint(2);

			//Adjust points to location on dimline
			this.ComputeLinDimEndPoints(ref p0, ref p1, ref proximity, out end0, out end1);

			DimDist = Math2D.Dist(end0, end1);

			return ComputeDimTextString(end0, end1);
		}

		//Dim Text
		private Text2D ComputeDimText(ref DBase DB,//Database - for bounding box functions
			Point2D a0, Point2D a1)//Linear dimension endpoints
		{
			// The text is laid out at the origin first so that its bounds give the size. It is
			// then moved to the computed corner.
			Text2D T = new Text2D();
			T.SetPoint(0, new Point2D(0.0, 0.0));
			T.SetHeight(m_D.m_textSize);

			//Format string with appropriate number of decimals and compute its length
			string numString = ComputeDimTextString(a0, a1);
			
			T.SetText(numString);//p0

			Matrix M = new Matrix();
			BRect2D bBox = T.GetBounds(ref DB);
			double length = bBox.Width();
			double height = bBox.Height();

			double rot = 0.0;
			Point2D ringLeft = this.ComputeTextPointAndRotation(out rot, length, height, a0, a1);
			T.SetPoint(0, ringLeft);
			T.SetAngle(rot);

			T.AssignBaseProperties(this);

			return T;
		}//

		//Compute text box coordinates
		private void ComputeDimBoxPoints(ref DBase DB,//Database for bounding box getting
			Point2DArray P,//Text box coordinates for rotated, position text box entity
			Point2D a0, Point2D a1,//Linear dimension endpoints
			double inflate)//How much to inflate results, may be negative
		{
			// Fills P with five corners: the last repeats the first, so P[i] to P[i+1] covers all
			// four edges. P is expected to be empty on entry.
			Text2D T = new Text2D();
			T.SetPoint(0, new Point2D(0.0, 0.0));
			T.SetHeight(m_D.m_textSize);

			//Format string with appropriate number of decimals and compute its length
			string numString = ComputeDimTextString(a0, a1);
			
			T.SetText(numString);//p0

			Matrix M = new Matrix();
			BRect2D bBox = T.GetBounds(ref DB);
			// DeltaX/DeltaY are used here, while ComputeDimText uses Width/Height. The box and the
			// placed text match only if both pairs return the same size.
			double length = bBox.DeltaX();
			double height = bBox.DeltaY();

			double rot = 0.0;
			Point2D ringLeft = this.ComputeTextPointAndRotation(out rot, length, height, a0, a1);

			Point2D tmp;

			//Now, compute box points, so we know whether to draw lines using these
			tmp = Math2D.PolarPoint(ringLeft, length, rot);
			P.Add(ringLeft); P.Add(tmp);

			// Each corner is reached by turning a right angle from the previous edge and walking
			// the other side length.
			Point2D redirect = Math2D.PolarPointFromBacksight(tmp, ringLeft, height, -0.5 * Math.PI);
			ringLeft = tmp; tmp = redirect; P.Add(tmp);

			redirect = Math2D.PolarPointFromBacksight(tmp, ringLeft, length, -0.5 * Math.PI);
			ringLeft = tmp; tmp = redirect; P.Add(tmp);

			redirect = Math2D.PolarPointFromBacksight(tmp, ringLeft, height, -0.5 * Math.PI);
			ringLeft = tmp; tmp = redirect; P.Add(tmp);

			Point2D cen = Math2D.MidPoint(P[0], P[2]);//Text box center
			
			//Slide all points inwards about center
			P[0] = Math2D.PolarPointFromBacksight(P[0], cen, inflate, -Math.PI);
			P[1] = Math2D.PolarPointFromBacksight(P[1], cen, inflate, -Math.PI);
			P[2] = Math2D.PolarPointFromBacksight(P[2], cen, inflate, -Math.PI);
			P[3] = Math2D.PolarPointFromBacksight(P[3], cen, inflate, -Math.PI);

			P[4] = P[0];
		}//

		//Helper function that computes the dimension entities
		private void ComputeDimensionEntities(ref DBase DB, ref EntList A)
		{
			Point2D end0 = new Point2D(), end1 = new Point2D();//Dimension endpoints

			//Get dimension data
			Point2D p0 = new Point2D(this.GetPoint(0)), p1 = new Point2D(this.GetPoint(1)), proximity = new Point2D(this.GetPoint(2));

			//Horizontal and vertical case - swap X or Y coordinates to match nearest point
			//This disables out-of-dimension defintion
			//To allow this, make the p2 point automatically follow the cursor during dimension placement
			if(m_D.m_linearAlignment == DimSettings.HORIZONTAL || 
				m_D.m_linearAlignment == DimSettings.VERTICAL)
			{
				double xl = Math.Min(p0.x, p1.x), yl = Math.Min(p0.y, p1.y);//Min X and Min Y
				double xg = Math.Max(p0.x, p1.x), yg = Math.Max(p0.y, p1.y);//Max X and Max Y

				//Make p0 lines up with p1
				p0.x = xl; p0.y = yl;
				p1.x = xg; p1.y = yg;
			}

			//Adjust points to location on dimline
			this.ComputeLinDimEndPoints(ref p0, ref p1, ref proximity, out end0, out end1);

			//First get the arrow entities
			this.ComputeArrow(ref A, end0, end1);
			// Each arrow is aimed using the opposite endpoint, so it points outward along the
			// dimension line.
			this.ComputeArrow(ref A, end1, end0);

			//Then get the extension lines
			this.ComputeExtLine(ref A, p0, end0, end1);
			this.ComputeExtLine(ref A, p1, end1, end0);

			// For any other position value, only arrows and extension lines are
			// produced. There is no dimension line, no text, and no selection or erase copy.
			if(m_D.m_textPosition == DimSettings.CENTER || 
				m_D.m_textPosition == DimSettings.ABOVE ||
				m_D.m_textPosition == DimSettings.BELOW)
			{
				//Then fracture the dimension based off the text box coordinates

				//The points are NOT badly ordered (text task order) 
				//but will be fractured so that the dimline layer does NOT get text drawn over it
				//Only test max 4 different lines at that!
				Point2DArray P = new Point2DArray();//Text box coordinates
				double inf = 0.0;
				this.ComputeDimBoxPoints(ref DB, P, end0, end1, inf);

				Point2D[] x = new Point2D[2];
				int nx = 0;//2 max expected

				double tl = 0.0, ts = 0.0;
				// The dimension line is tested against the four edges. At most two crossings that
				// lie within both segments are kept.
				for(int i=0; i<4 && nx<2; i++)
				{
					//These MUST intersect to be included
					if(Math2D.LineIntersect(out x[nx], end0, end1,//Line 0
						P[i], P[i + 1],//Line 1
						out tl, out ts))
						if(Math2D.ColinearBetween(end0, end1, x[nx], 0.0001) &&//Point between dim line
							Math2D.ColinearBetween(P[i], P[i+1], x[nx], 0.0001))//Point between text box line
						if(nx < 2)
							nx++;//Another crossining
				}

				//Line crosses twice
				if(nx == 2)
				{
					//Draw dimension line with props

					Point2D x0 = Math2D.EuclidianCloser(end0, x[0], x[1]);//Point closer to original point
					Point2D x1 = Math2D.EuclidianCloser(end1, x[0], x[1]);//Point closer to end point

					//Break dim line
					this.AddLine(ref A, end0, x0);
					this.AddLine(ref A, x1, end1);
				}
				//Line crosses none
				else
				{
					//Draw linearDim with props
					this.AddLine(ref A, end0, end1);
				}

				//Add dimension text
				Entity dimText = this.ComputeDimText(ref DB, end0, end1);
				A.Add(ref dimText);

				//Set selected to all to the dimension
				int N = A.GetCount();
				bool sel = this.GetSelected();
				int erased = this.GetErase();

				// Generated pieces take the parent's selected and erase state so that they draw
				// the same way as the dimension.
				for(int i=0; i<N; i++)
				{
					Entity pE = null;
					if(A.Get(out pE, i))
					{
						pE.SetErase(erased);
						pE.SetSelected(sel);
					}
				}
			}
		}//

		//Entity class derivation functions
		public override double DistanceToPoint(ref DBase DB, Point2D p, Matrix M)
		{
			// Result is the smallest distance to any generated piece. It stays Double.MaxValue if
			// nothing was generated.
			double dist = Double.MaxValue;

			EntList A = new EntList();
			this.ComputeDimensionEntities(ref DB, ref A);
			Entity pE = null;
			if(A.First(out pE))
				do
				{
					double d = pE.DistanceToPoint(ref DB, p, M);
					if(d < dist)
						dist = d;
				}while(A.Next(out pE));

			return dist;
		}//

		//Return length
		public override double GetLength()
		{
			// This is the distance between the raw picked points, not the measured value shown in
			// the text.
			return Math2D.Dist(this.GetPoint(0), this.GetPoint(1));
		}//

		//Clone self -- polymorphically, should also transform any type of entity
		public override Entity Clone(Matrix M)
		{
			LinDim2D l = new LinDim2D();
			l.SetPoint(0, this.GetPoint(0) * M);
			l.SetPoint(1, this.GetPoint(1) * M);
			l.SetPoint(2, this.GetPoint(2) * M);
			l.SetPoint(3, this.GetPoint(3) * M);

			l.AssignBaseProperties(this);
			// The settings are deep-copied so that the clone and the source never share a
			// DimSettings.
			l.SetDimSettings(m_D);//internal derived parameters for dim entity

			return l;
		}//

		//Generate points along curve along uniformly spaced parameters, with spacing dt
		public override Point2DArray GeneratePoints(ref DBase DB, double dt)
		{
			// dt is not used; only the two measured points are returned.
			Point2DArray A = new Point2DArray();
			A.Add(this.GetPoint(0));
			A.Add(this.GetPoint(1));

			return A;
		}//

		//Draw function
		public override void Draw(ref System.Drawing.Graphics graphics, ref DBase DB, ref Pipeline PL, Matrix M)
		{
			Entity pE = this;
			Pen p = DB.m_PenMgr.GetPen(ref pE);

			EntList A = new EntList();
			this.ComputeDimensionEntities(ref DB, ref A);

			int n = A.GetCount();
			for(int i=0; i<n; i++)
			{
				Entity pB = null;
				A.Get(out pB, i);
				pB.Draw(ref graphics, ref DB, ref PL, M);
			}
		}//

		//Compute entire figure bounding box
		//Created by computing the internal dimension object to derive entity bounds
		public override BRect2D ComputeBounds(ref DBase DB,//Database - needed for text bounding box
			Matrix M)//Composite matrix
		{
			BRect2D e = new BRect2D();
			EntList A = new EntList();
			this.ComputeDimensionEntities(ref DB, ref A);
			int n = A.GetCount();
			
			for(int i=0; i<n; i++)
			{
				Entity pE = null;
				A.Get(out pE, i);
				e += pE.ComputeBounds(ref DB, M);
			}
			return e;
		}//

		//Test to see if line crosses rectangle
		public override bool IntersectRect(ref DBase DB, ref BRect2D rect)
		{
			Point2D p0, p1;
			p0 = this.GetPoint(0);
			p1 = this.GetPoint(1);

			// Only the segment from point 0 to point 1 is tested; arrows, extension lines and text
			// are ignored.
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
		}//

		//LAS File import write
		//Helper entity data function
		private void WriteLASEntityDataCore(ref System.IO.BinaryWriter binWriter)
		{
			//**ent1data
			//unused integer(8 bytes)
			char[] unused = new char[8];
			LASFormat.InitChars(8, ref unused);
			binWriter.Write(unused);//(entity unused0)

			//dimalign(integer) 4 bytes
			binWriter.Write(m_D.m_linearAlignment);//2 - ALIGN default;

			//proximityfix(integer) 4 bytes
			int prox = 0;
			if(m_D.m_proximityFixed)
				prox = 1;
			binWriter.Write(prox);

			//offsetbelow(double) 8 bytes
			binWriter.Write(m_D.m_extOffset);

			//offsetbelow(double) 8 bytes
			binWriter.Write(m_D.m_extBelow);

			//offsetabove(double) 8 bytes
			binWriter.Write(m_D.m_extAbove);

			//arrowtype(integer) 4 bytes
			binWriter.Write(m_D.m_arrowType);//7 - arrow default

			//unused integer(4 bytes)
			char[] unused0 = new char[4];
			LASFormat.InitChars(4, ref unused0);
			binWriter.Write(unused0);//(entity unused0)

			//arrowlength(double) 8 bytes
			binWriter.Write(m_D.m_arrowLength);

			//arrowangle(double) 8 bytes
			binWriter.Write(m_D.m_arrowAngle);

			//textsize(double) 8 bytes
			binWriter.Write(m_D.m_textSize);

			//textposition(integer) 4 bytes
			binWriter.Write(m_D.m_textPosition);//1 - text above default

			//unused integer(4 bytes)
			char[] unused1 = new char[4];
			LASFormat.InitChars(4, ref unused1);
			binWriter.Write(unused1);//(entity unused1)

			//textoffset(double) 8 bytes
			binWriter.Write(m_D.m_textOffset);

			//stretchext(integer) 4 bytes
			int stretch = 0;
			if(m_D.m_extStretch)
				stretch = 1;
			binWriter.Write(stretch);//0 - QCAD never stretches by default

			//decprec(byte) 1 byte
			byte decprec = (byte)m_D.m_decimalPrecision;
			binWriter.Write(decprec);

			//fracprec(byte) 1 byte
			byte fracprec = (byte)m_D.m_fractionalPrecision;
			binWriter.Write(fracprec);

			//ddunittype(integer) 4 bytes
			binWriter.Write(m_D.m_displayUnitType);//6 - display unit textual type default

			//unused_1 integer(4 bytes)
			int unused_1 = 0;
			binWriter.Write(unused_1);

			//unused_2 integer(4 bytes)
			int unused_2 = 0;
			binWriter.Write(unused_2);

			//unused_4 integer(4 bytes)
			int unused_4 = 0;
			binWriter.Write(unused_4);

			//unused_5 character[256] optional custom value
			char[] unused_5 = new char[256];
			LASFormat.InitChars(256, ref unused_5);
			binWriter.Write(unused_5);

			//unused_6 character[256] textual display mode
			char[] unused_6 = new char[256];
			LASFormat.StringToChars(256, ref unused_6, m_D.m_Overwrite);
			binWriter.Write(unused_6);

			//showdimunits integer(4 bytes)
			int showdimunits = 0;
			if(m_D.m_showDimUnits)
				showdimunits = 1;
			binWriter.Write(showdimunits);
		}//

		//LAS File import write
		public override void WriteLASEntityData(ref System.IO.BinaryWriter binWriter)
		{
			// The record is serialized twice: first into memory to get its byte length for the
			// size prefix, then for real. Both passes must write the same bytes.
			System.IO.BinaryWriter tempWriter = new System.IO.BinaryWriter(new System.IO.MemoryStream());
			WriteLASEntityDataCore(ref tempWriter);
			//ent1size(integer) in bytes(serialized size of ent1data)
			int sz = (int)tempWriter.BaseStream.Length;
			// The size prefix lets the reader skip to the end of the record even when it reads
			// fewer fields.
			binWriter.Write(sz);//
			WriteLASEntityDataCore(ref binWriter);
		}//

		//LAS File import read
		//This function reads the entity specific section for a LAS file
		public override void ReadLASEntityData(ref System.IO.BinaryReader binReader, int size)
		{
			//size == ent1size(integer)

			long r0 = binReader.BaseStream.Position;

			//**ent1data
			//unused integer(8 bytes)
			binReader.ReadBytes(8);//(entity unused0)

			//dimalign(integer) 4 bytes
			m_D.m_linearAlignment = binReader.ReadInt32();//2 - ALIGN default;

			//proximityfix(integer) 4 bytes
			int prox = binReader.ReadInt32();
			m_D.m_proximityFixed = (prox == 1);

			//offsetbelow(double) 8 bytes
			m_D.m_extOffset = binReader.ReadDouble();

			//offsetbelow(double) 8 bytes
			m_D.m_extBelow = binReader.ReadDouble();

			//offsetabove(double) 8 bytes
			m_D.m_extAbove = binReader.ReadDouble();

			//arrowtype(integer) 4 bytes
			m_D.m_arrowType = binReader.ReadInt32();//7 - arrow default

			//unused0 integer(4 bytes)
			binReader.ReadBytes(4);

			//arrowlength(double) 8 bytes
			m_D.m_arrowLength = binReader.ReadDouble();

			//arrowangle(double) 8 bytes
			m_D.m_arrowAngle = binReader.ReadDouble();

			//textsize(double) 8 bytes
			m_D.m_textSize = binReader.ReadDouble();

			//textposition(integer) 4 bytes
			m_D.m_textPosition = binReader.ReadInt32();//1 - text above default

			//unused integer(4 bytes)
			binReader.ReadBytes(4);

			//textoffset(double) 8 bytes
			m_D.m_textOffset = binReader.ReadDouble();

			//stretchext(integer) 4 bytes
			int stretch = binReader.ReadInt32();
			m_D.m_extStretch = (stretch == 1);//0 - QCAD never stretches by default

			//decprec(byte) 1 byte
			m_D.m_decimalPrecision = binReader.ReadByte();
			//fracprec(byte) 1 byte
			m_D.m_fractionalPrecision = binReader.ReadByte();

			//ddunittype(integer) 4 bytes
			m_D.m_displayUnitType = binReader.ReadInt32();//6 - display unit textual type default

			//unused_1 integer(4 bytes)
			binReader.ReadInt32();

			//unused_2 integer(4 bytes)
			binReader.ReadInt32();

			//unused_4 integer(4 bytes)
			binReader.ReadInt32();

			//unused_5 character[256] optional custom value
			char[] unused_5 = new char[256];
			unused_5 = binReader.ReadChars(256);

			//unused_6 character[256] textual display mode
			char[] unused_6 = new char[256];
			unused_6 = binReader.ReadChars(256);
			m_D.m_Overwrite = LASFormat.CharsToString(256, unused_6);

			//showdimunits integer(4 bytes)
			int showdimunits = binReader.ReadInt32();
			m_D.m_showDimUnits = (showdimunits == 1);

			// Seeking to the declared size skips any trailing bytes and keeps the next record
			// aligned. It needs a seekable stream.
			long r1 = r0 + size;
			binReader.BaseStream.Seek(r1, System.IO.SeekOrigin.Begin);
		}//

	}//LinDim2D Class
}
