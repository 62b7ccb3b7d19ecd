using System;
using System.Windows.Forms;

namespace lorrira
{
	// ToolFixedDistOffsetIntersect
	[Serializable()]public class ToolFixedDistOffsetIntersect : Tool
	{
		/// <summary>
		/// m_pE0 and m_pE1 hold the first and second picked line or arc, and they stay null until
		/// picked. OnMouseMove draws a preview only once both are set and the tool is at its third
		/// step.
		/// </summary>
		Entity          m_pE0;
		Entity          m_pE1;
        public override void Init(ref DBase DB)
        {
            m_pE0 = null;
            m_pE1 = null;
            // There are three steps: pick object 1, pick object 2, then click on the side that
            // places the offset.
            this.m_State = 0;
            this.m_StateCount = 3;
        }

        public override int GetID()
		{
			return 2165;
		}

		public override void ToolMessage(string s)
		{
		}

		/// <summary>
		/// Chooses the GeomUtils routine from the kinds of the two picks (line/line, arc/line,
		/// line/arc or arc/arc) and passes the click point p so the routine can tell the side. The
		/// offset is DB.m_Vars.m_FixedOffsetDist. If the pair of kinds matches none of the four,
		/// all outputs stay null and R is left unchanged.
		/// </summary>
		void ComputeEntities(ref DBase DB, ref EntList R, Point2D p)
		{
			// isRight and bFixedToolDist are passed as constants, so only p and SnapDist vary
			// between calls.
			bool	isRight = true;
			double	SnapDist = DB.m_Vars.m_FixedOffsetDist;
            bool bFixedToolDist = true;
			Entity E0, E1, IntersectPoint;

			E0 = E1 = IntersectPoint = null;

			if (m_pE0.GetKind() == Entity.LINE2 && m_pE1.GetKind() == Entity.LINE2)
			{
                GeomUtils.ComputeOffsetIntersectLineLine(m_pE0 as Line2D, m_pE1 as Line2D, p, isRight, SnapDist, bFixedToolDist, out E0, out E1, out IntersectPoint);
			}
			else if (m_pE0.GetKind() == Entity.ARC2 && m_pE1.GetKind() == Entity.LINE2)
			{
				GeomUtils.ComputeOffsetIntersectArcLine(ref DB, m_pE0 as Arc2D, m_pE1 as Line2D, p, isRight, SnapDist, bFixedToolDist, out E0, out E1, out IntersectPoint);
			}
			else if (m_pE0.GetKind() == Entity.LINE2 && m_pE1.GetKind() == Entity.ARC2)
			{
				GeomUtils.ComputeOffsetIntersectLineArc(ref DB, m_pE0 as Line2D, m_pE1 as Arc2D, p, isRight, SnapDist, bFixedToolDist, out E0, out E1, out IntersectPoint);
			}
			else if (m_pE0.GetKind() == Entity.ARC2 && m_pE1.GetKind() == Entity.ARC2)
			{
				GeomUtils.ComputeOffsetIntersectArcArc(ref DB, m_pE0 as Arc2D, m_pE1 as Arc2D, p, isRight, SnapDist, bFixedToolDist, out E0, out E1, out IntersectPoint);
			}

			// Only non-null results are appended, in the order E0, E1, intersection point, so R
			// gains zero to three entities.
			if (E0 != null)
			{
				R.Add(E0);
			}

			if (E1 != null)
			{
				R.Add(E1);
			}

			if (IntersectPoint != null)
			{
				R.Add(IntersectPoint);
			}
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            // The value returned by IncState picks the step. Decrementing m_State in a branch
            // makes the next click repeat the same pick.
            int s = this.IncState();
            switch (s)
            {
                case (0):
					{
						Point2D		pClick = new Point2D(p);

						KindSet tempLoc0 = new KindSet();
						tempLoc0.Add(Entity.LINE2);
						tempLoc0.Add(Entity.ARC2);
						if (DB.FindObject(tempLoc0, p, out m_pE0))
						{
							// Re-tests the found entity against the same two kinds passed to
							// FindObject before accepting it.
							if (m_pE0.GetKind() != Entity.LINE2 && m_pE0.GetKind() != Entity.ARC2)
							{
								// ToolMessage has an empty body in this class, so the retry comes
								// only from the state decrement below.
								ToolMessage("Object must be a line or an arc, pick again.");
								--this.m_State;
								break;
							}
						}
						else
						{
							ToolMessage("Object not found, pick again.");
							--this.m_State;
						}
						break;
					}
                case (1):
					{
						Point2D		pClick = new Point2D(p);

						KindSet tempLoc1 = new KindSet();
						tempLoc1.Add(Entity.LINE2);
						tempLoc1.Add(Entity.ARC2);
						if (DB.FindObject(tempLoc1, p, out m_pE1))
						{
							if (m_pE1.GetKind() != Entity.LINE2 && m_pE1.GetKind() != Entity.ARC2)
							{
								ToolMessage("Object must be a line or an arc, pick again.");
								--this.m_State;
								break;
							}
						}
						else
						{
							ToolMessage("Object not found, pick again.");
							--this.m_State;
						}
						break;
					}
                // The third click's position picks the side, using the same computation that drew
                // the rubber preview.
                case (2):
					{
						EntList		Tools = new EntList();
						ComputeEntities(ref DB, ref Tools, p);

						// An undo record is opened only when something was produced, so a click
						// that yields nothing leaves the undo history untouched.
						if (Tools.Count > 0)
						{
							DB.InitUndo(DBase.UndoType.UNDO_NEW);
							DB.AddNewUndo(ref Tools);
						}
						break;
					}
                }
        }

        public override void OnMouseMove(Point2D p, ref DBase DB)
        {
            if (m_pE0 != null && m_pE1 != null && this.m_State == 2)
            {
                // The rubber list is emptied and refilled on each move, so the preview always
                // matches the side under the cursor.
                this.m_RubberMatrix.Reset();
                this.m_RubberList.Clear();
                ComputeEntities(ref DB, ref this.m_RubberList, p);
            }
        }

        public override bool OnAbort(ref DBase DB)
        {
			// Clears the erase flag on whichever of the two picks exist; an abort before any pick
			// touches nothing.
			if (m_pE0 != null)
			{
				m_pE0.SetErase(Entity.EraseType.ERASED_OFF);
			}

			if (m_pE1 != null)
			{
				m_pE1.SetErase(Entity.EraseType.ERASED_OFF);
			}

			return true;
        }

		public override string GetToolMessage()
		{
			string temp = "";
			switch(this.m_State)
			{
				case 0:
					temp = "Fixed Dist Offset Intersect : Pick Object 1 >";
					break;

				case 1:
					temp = "Fixed Dist Offset Intersect : Pick Object 2 >";
					break;

				case 2:
					temp = "Offset Intersect : Pick Side >";
					break;
			}

			return temp;
		}
	}

	// ToolLinDim
	[Serializable()]public class ToolLinDim : Tool
	{
		/// <summary>
		/// Created as a LinDim2D in Init. Its three points are start, end and dimension position.
		/// </summary>
		Entity	theLinDim;
		/// <summary>
		/// Set to the DBase passed to Init.
		/// </summary>
		DBase	m_DB;

		public ToolLinDim()
		{
			m_DB = null;
		}

		public override bool OnAbort(ref DBase DB)
		{
			// Clears the dimension text override on abort, as step 2 does after completion, so the
			// next dimension does not reuse it.
			DB.m_Vars.m_DS.m_Overwrite = "";
			return true;
		}

		public override void Init(ref DBase DB)
		{
			m_DB = DB;
			theLinDim = new LinDim2D();
			this.m_State = 0;
			this.m_StateCount = 3;
		}

		public override int GetID()
		{
			return 2123;
		}

		/// <summary>
		/// True for every non-negative state, so every step of this tool takes a point.
		/// </summary>
		public override bool IsPointState()
		{
			return this.m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int s = this.IncState();
			switch (s)
			{
				case (0):
					// All three points start at the first click, leaving a zero-size dimension
					// until later clicks move points 1 and 2.
					theLinDim.SetPoint(0, p);
					theLinDim.SetPoint(1, p);
					theLinDim.SetPoint(2, p);
					theLinDim.ApplyCurrentSettings(ref DB);
					break;
				case (1):
					theLinDim.SetPoint(1, p);
					theLinDim.SetPoint(2, p);
					double dist = 0;
					// ComputeDimString returns the text and fills dist by ref. Both go to the tool
					// manager's listeners before the rubber copy is added, so the preview appears
					// only after the end point.
					string s1 = ((LinDim2D)theLinDim).ComputeDimString(ref dist);
					DB.m_ToolMgr.FireOnDimStringInput(ref DB, s1);
					DB.m_ToolMgr.FireOnDimDistInput(ref DB, dist);
					theLinDim.ApplyCurrentSettings(ref DB);
					AddRubber(ref theLinDim, ref DB);
					break;
				case (2):
					theLinDim.SetPoint(2, p);
					this.CompleteAddTool(ref DB);
					DB.m_Vars.m_DS.m_Overwrite = "";
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			// Settings are reapplied on every move from the second step on. Only the dimension
			// position (point 2) follows the cursor, in the last step.
			if (this.m_State >= 1)
			{
				theLinDim.ApplyCurrentSettings(ref DB);
			}

			if (this.m_State == 2)
			{
				theLinDim.SetPoint(2, p);
			}
		}

		public override string GetToolMessage()
		{
			string temp = "";
			switch(this.m_State)
			{
				case 0:
					temp = "Linear Dimension : Enter starting point >";
					break;
				case 1:
					temp = "Linear Dimension : Enter end point >";
					break;
				case 2:
					temp = "Linear Dimension : Enter dimension position >";
					break;
			}
			return temp;
		}
	}

	// ToolLine
	[Serializable()]public class ToolLine : Tool
	{
		Entity theLine;

		public ToolLine()
		{
		}

		public override void Init(ref DBase DB)
		{
			// Each Init starts a fresh Line2D, so a completed line is not edited by the next use
			// of the tool.
			theLine = new Line2D();
			this.m_State = 0;
			this.m_StateCount = 2;
		}

		public override int GetID()
		{
			return 2120;
		}

		public override bool IsPointState()
		{
			return this.m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (this.IncState())
			{
				case 0:
				{
					// Both ends are set to the first click so the rubber line starts with zero
					// length and then stretches with the mouse.
					theLine.SetPoint(0, p);
					theLine.SetPoint(1, p);
					theLine.ApplyCurrentSettings(ref DB);
					AddRubber(ref theLine, ref DB);
					break;
				}
				case 1:
				{
					theLine.SetPoint(1, p);
					CompleteAddTool(ref DB);
					break;
				}
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (this.m_State > 0)
			{
				theLine.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string temp = "";
			switch(this.m_State)
			{
				case 0:
					temp = "Line : Enter starting point >";
					break;
				case 1:
					temp = "Line : Enter end point >";
					break;
			}
			return temp;
		}
	}

	// ToolMeasureAngle
	[Serializable()]public class ToolMeasureAngle : Tool
	{
		Entity	theLine;
		Entity	theLine2;
		/// <summary>
		/// m_p0 is the vertex, m_p1 a point on the first ray, m_p2 a point on the second ray.
		/// </summary>
		Point2D	m_p0;
		Point2D	m_p1;
		Point2D	m_p2;
		double	m_Ang;

		public override void Init(ref DBase DB)
		{
			theLine		= new Line2D();
			theLine2	= new Line2D();
			m_p0		= new Point2D();
			m_p1		= new Point2D();
			m_p2		= new Point2D();
			this.m_State = 0;
			this.m_StateCount = 3;
			m_Ang = 0;
		}

		public override int GetID()
		{
			return 2130;
		}

		public override bool IsPointState()
		{
			return this.m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (this.IncState())
			{
				case 0:
					m_p0 = p;
					theLine.SetPoint(0, p);
					theLine.SetPoint(1, p);
					AddRubber(ref theLine, ref DB);
					break;
				case 1:
					m_p1 = p;
					theLine.SetPoint(1, p);
					// The second rubber line runs from the vertex; OnMouseMove then moves its end
					// with the cursor during the last step.
					theLine2.SetPoint(0, m_p0);
					theLine2.SetPoint(1, m_p1);
					AddRubber(ref theLine2, ref DB);
					break;
				case 2:
					m_p2 = p;
					// The result is the second ray's direction minus the first's, with no wrap
					// into a fixed range. For vertex (0,0), first point (1,0) and second (0,1),
					// Angle gives about 1.5708 for the second direction and 0 for the first, so
					// m_Ang is about 1.5708. A clockwise second ray gives a negative value.
					m_Ang = (double)m_p0.Angle(m_p2) - m_p0.Angle(m_p1);
					DB.m_ToolMgr.FireOnMeasureAngleToolComplete(ref DB, m_Ang);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (this.m_State == 1)
			{
				theLine.SetPoint(1, p);
			}
			else if (this.m_State == 2)
			{
				theLine2.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string temp = "";
			switch(this.m_State)
			{
				case 0:
					temp = "Measure Angle : Enter vertex point >";
					break;
				case 1:
					temp = "Measure Angle : Enter point on 1st ray >";
					break;
				case 2:
					temp = "Measure Angle : Enter point on 2nd ray (CCW from 1st ray) >";
					break;
			}
			return temp;
		}
	}

	// ToolMeasureDistance
	[Serializable()]public class ToolMeasureDistance : Tool
	{
		Point2D	m_p0;
		Point2D	m_p1;
		double	m_Dist;
		double	m_Ang;
		/// <summary>
		/// Running sum of all segment lengths since Init. Only Init resets it.
		/// </summary>
		double	m_TotalDist;

		public override void Init(ref DBase DB)
		{
			m_p0		= new Point2D();
			m_p1		= new Point2D();
			this.m_State = 0;
			this.m_StateCount = 2;
			m_Dist = 0;
			m_Ang = 0;
			m_TotalDist = 0;
		}

		public override int GetID()
		{
			return 2136;
		}

		public override bool IsPointState()
		{
			return this.m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (this.IncState())
			{
				case 0:
					m_p0 = p;
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					break;
				case 1:
					m_p1 = p;
					// m_State is forced back to 1 so the tool stays on the "next point" step and
					// every further click measures a new segment. For clicks at (0,0), (3,4) and
					// (3,10), the segments are 5 then 6, and m_TotalDist becomes 11.
					m_State = 1;
					CalcDistance();
					
					// The segment's end becomes the next segment's start, and a new rubber line is
					// started there.
					m_p0 = m_p1;
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					
					DB.m_ToolMgr.FireOnMeasureDistanceSegmentLength(ref DB, m_Dist);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (this.m_State > 0)
			{
				m_RubberLine.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string temp = "";
			switch(this.m_State)
			{
				case 0:
					temp = "Measure Distance : Enter starting point >";
					break;
				case 1:
					// m_TotalDist is still zero before the first segment, so the short prompt
					// shows. After that the prompt shows the last segment's length and angle plus
					// the running total.
					if (m_TotalDist == 0)
					{
						temp = "Measure Distance : Enter next point >";
					}
					else
					{
						temp = "Enter next point - ESC to finish  /  Dist: " + ToDistStr(m_Dist);
						temp += " / Ang: " + ToAngStr(m_Ang);
						temp += " / Tot Dist: " + ToDistStr(m_TotalDist);
					}
					break;
			}
			return temp;
		}

		public void CalcDistance()
		{
			m_Dist = m_p1.Distance(m_p0);
			m_Ang = m_p0.Angle(m_p1);
			m_TotalDist += m_Dist;
		}

		public string ToDistStr(double dist)
		{
			return Parser.DistToString(dist);
		}

		public string ToAngStr(double ang)
		{
			// Converts radians to degrees. For example, 1.5708 rad becomes "90.00°".
			double conv = 180 / 3.1415926535897932384626433832795;
			return ((ang * conv).ToString("F2") + "°");
		}

		public override bool OnAbort(ref DBase DB)
		{
			// Ending with abort reports m_Dist, the length of the last segment only, not
			// m_TotalDist.
			DB.m_ToolMgr.FireOnMeasureDistanceToolComplete(ref DB, m_Dist);

            return true;
		}
	}

	// ToolMeasureXY
	[Serializable()]public class ToolMeasureXY : Tool
	{
		Point2D	m_p0;
		Point2D	m_p1;

		public override void Init(ref DBase DB)
		{
			m_p0		= new Point2D();
			m_p1		= new Point2D();
			this.m_State = 0;
			this.m_StateCount = 2;
		}

		public override int GetID()
		{
			return 2138;
		}

		public override bool IsPointState()
		{
			return this.m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int s = this.IncState();
			switch (s)
			{
				case (0):
					m_p0 = p;
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					break;
				case (1):
					m_p1 = p;
					
					// The signed difference from the first to the second point. For example, from
					// (1,2) to (4,6) it reports x 3 and y 4, and reversing the clicks gives -3 and
					// -4.
					Point2D v = new Point2D(m_p1 - m_p0);
					DB.m_ToolMgr.FireOnToolMeasureXYComplete(ref DB, v.x, v.y);
					// The rubber line is cleared once the delta has been reported.
					ClearRubberList(ref DB);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (this.m_State > 0)
			{
				m_RubberLine.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string temp = "";
			switch(this.m_State)
			{
				case 0:
					temp = "Measure Distance Delta X/Y: Enter starting point >";
					break;
				case 1:
					temp = "Measure Distance Delta X/Y: Enter next point >";
					break;
			}
			return temp;
		}
	}

	/// <summary>
	/// Compile-time constants. Code that reads them gets the values built in when that code is
	/// compiled.
	/// </summary>
	public class Version
	{
		public const int Year = 2011;
		public const int Month = 12;
		public const int Day = 23;
		public const int Hour = 10;
		public const int Minute = 4;
		public const int Second = 0;
	}
}
