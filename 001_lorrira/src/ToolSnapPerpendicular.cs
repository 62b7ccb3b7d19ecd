using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolSnapPerpendicular
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolSnapPerpendicular : Tool
	{
		/// <summary>
		/// One-click snap tool; the result of the click is kept for GetSnapPoint.
		/// </summary>
		public ToolSnapPerpendicular()
		{
			m_p0 = new Point2D();
			m_ComputedPoint = new Point2D();
			m_SnapOkay = false;
			m_State = 0; // member of base class
			m_StateCount = 1; // member of base class
		}

		public override int GetID()
		{
			return 2222;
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
				s = "Snap Perpendicular : Click on line>";
			}

			return s;

		}

		/// <summary>
		/// Only Line2D entities are handled, as in the mid point snap. The result is the foot of the
		/// perpendicular dropped from the previous point (the tool manager's last down position)
		/// onto the clicked line, taken as endless: from (1,3) onto the line (0,0)-(4,0) it is (1,0).
		/// </summary>
		public override bool CalcSnapPoint(Point2D p, out Point2D calcPt, ref DBase DB)
		{
			calcPt = new Point2D(0, 0);
			if (DB.FindObject(p, out Entity e) == true && e.ToString() == "lorrira.Line2D")
			{
				Math2D.DropPointToLine(out calcPt, e.GetPoint(0), e.GetPoint(1), DB.m_ToolMgr.m_DownPos);
				m_SnapOkay = true;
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
			return m_SnapOkay;
		}

		private Point2D m_p0;
		private Point2D m_ComputedPoint;
		private bool m_SnapOkay;
	} // ToolSnapPerpendicular
}
