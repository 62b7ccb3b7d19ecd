/*
 * Snaps to the point on an object nearest the click. A single click finds an object and projects
 * the click onto it with GeomUtils.DropPointToEntity. The projected point and its success flag are
 * stored for GetSnapPoint to return.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolSnapObject
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolSnapObject : Tool
	{
		public ToolSnapObject()
		{
			m_p0 = new Point2D();
			m_ComputedPoint = new Point2D();
			m_SnapOkay = false;
			m_State = 0; // member of base class
			m_StateCount = 1; // member of base class
		}

		public override int GetID()
		{
			return 2221;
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
				s = "Snap Object : Click on object>";
			}

			return s;
		}

		public override bool CalcSnapPoint(Point2D p, out Point2D calcPt, ref DBase DB)
		{
			// The origin is the result whenever no object is found under the click.
			calcPt = new Point2D(0, 0);
			if (DB.FindObject(p, out Entity e) == true)
			{
				// Success comes straight from DropPointToEntity, and calcPt holds whatever point
				// it produced.
				m_SnapOkay = GeomUtils.DropPointToEntity(out calcPt, ref e, p);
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
			// The stored point is only meaningful when the returned flag is true.
			return m_SnapOkay;
		}

		private Point2D m_p0;
		private Point2D m_ComputedPoint;
		private bool m_SnapOkay;
	} // ToolSnapObject
}
