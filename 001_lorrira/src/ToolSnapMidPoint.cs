/*
 * Snaps to the midpoint of a line near the click. A single click finds the nearest object and, if
 * it is a line, takes the midpoint of its two end points. The result and a success flag are kept
 * for GetSnapPoint to return.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolSnapMidPoint
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolSnapMidPoint : Tool
	{
		public ToolSnapMidPoint()
		{
			m_p0 = new Point2D();
			m_ComputedPoint = new Point2D();
			m_SnapOkay = false;
			m_State = 0; // member of base class
			m_StateCount = 1; // member of base class
		}

		public override int GetID()
		{
			return 2220;
		}

		//------------------------------------------------------------------
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			if (IncState() == OP_POINT0)
			{
				m_p0 = p;
				CalcSnapPoint(p, out m_ComputedPoint, ref DB);
			}
		}
		//------------------------------------------------------------------

		public override string GetToolMessage()
		{
			string s = "";
			if (m_State == OP_POINT0)
			{
				s = "Snap Mid Point : Click near object's mid point>";
			}

			return s;

		}

		public override bool CalcSnapPoint(Point2D p, out Point2D calcPt, ref DBase DB)
		{
			calcPt = new Point2D(0, 0);
			if (DB.FindObject(p, out Entity e) == true)
			{
				// The type test compares the full runtime type name as text. Any object other than
				// lorrira.Line2D, including subclasses whose ToString differs, fails the snap.
				if (e.ToString() == "lorrira.Line2D")
				{
					// Points 0 and 1 are the two ends passed to MidPoint. For ends (0,0) and (4,2)
					// the snap point would be (2,1).
					Point2D p0 = e.GetPoint(0);
					Point2D p1 = e.GetPoint(1);

					calcPt = Math2D.MidPoint(p0, p1);
					Math2D.Dist(calcPt, p);
					m_SnapOkay = true;

				}
				else
				{
					// A non-line object leaves calcPt at the origin, as initialised above, and
					// reports failure.
					m_SnapOkay = false;
				}
			}
			else
			{
				m_SnapOkay = false;
			}

			return m_SnapOkay;
		}

		public override bool IsNested()
		{
			return true;
		}

		public override bool IsSnap()
		{
			return true;
		}

		public override bool GetSnapPoint(out Point2D ComputeSnapPoint)
		{
			ComputeSnapPoint = m_ComputedPoint;
			// The returned point is the origin whenever the flag is false, so only a true result
			// is a usable snap.
			return m_SnapOkay;
		}

		private Point2D m_p0;
		private Point2D m_ComputedPoint;
		private bool m_SnapOkay;
	} // ToolSnapMidPoint
}
