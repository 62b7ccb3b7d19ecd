/*
 * Snaps to the point where two drawing objects cross. It takes a single click: the click finds two
 * objects near the point and computes their intersection. The result and a success flag are kept,
 * and GetSnapPoint hands both to the caller. IsNested and IsSnap both return true.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolSnapIntersection
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolSnapIntersection : Tool
	{
		public ToolSnapIntersection()
		{
			m_p0 = new Point2D();
			m_ComputedPoint = new Point2D();
			m_SnapOkay = false;
			m_State = 0; // member of base class
			m_StateCount = 1; // member of base class
		}

		public override int GetID()
		{
			return 2216;
		}

		//------------------------------------------------------------------
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			// Only the OP_POINT0 result does any work, so a click at any other state changes
			// nothing stored here.
			if(IncState() == OP_POINT0)
			{
				m_p0 = p;
				CalcSnapPoint(p, out m_ComputedPoint, ref DB);
			}
		}

		//------------------------------------------------------------------
		public override string GetToolMessage()
		{
			string s = "";
			if(m_State == OP_POINT0)
			{
				s = "Snap Intersection : Click on intersection point>";
			}
			return s;
		}

		public override bool CalcSnapPoint(Point2D p, out Point2D calcPt, ref DBase DB)
		{
			// The out point starts at the origin. When no pair of objects is found, or they have
			// no intersection, the origin is what is returned and stored in m_ComputedPoint.
			calcPt = new Point2D(0, 0);
			if(DB.FindTwoObjects( p, out Entity e1, out Entity e2) == true)
			{
				if(GeomUtils.ComputeIntersection(out calcPt, e1, e2, p) == true)
				{
					m_SnapOkay = true;
				}
				else
				{
					m_SnapOkay = false;
				}
			}
			else
			{
				m_SnapOkay = false;
			}

			// The flag is overwritten on every call, so it always reflects the most recent click
			// only.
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
			// Callers must check the returned flag, because after a failed snap the point is the
			// origin and not a real intersection.
			return m_SnapOkay;
		}

		private Point2D m_p0;
		private Point2D m_ComputedPoint;
		private bool m_SnapOkay;
	} // ToolSnapIntersection
}
