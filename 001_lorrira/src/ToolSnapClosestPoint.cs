/*
 * A snap helper that, on one click, asks the database for the closest object point within
 * m_PixelTol. It stores that point for GetSnapPoint along with whether one was found, and reports
 * itself as nested and as a snap.
 */
using System;

namespace lorrira
{
	[Serializable] public class ToolSnapClosestPoint : Tool
	{
		private Point2D m_p0;
		private Point2D m_ComputedPoint;
		private bool m_SnapOkay;

		/// <summary>
		/// This is the search tolerance passed to FindClosestPoint, with a default of 10; it is
		/// public so callers can change it.
		/// </summary>
		public int m_PixelTol;

		public ToolSnapClosestPoint()
		{
			m_p0 = new Point2D();
			m_ComputedPoint = new Point2D();
			m_SnapOkay = false;
			m_State = 0;
			m_StateCount = 1;
			m_PixelTol = 10;
		}
	
		public override int GetID()
		{
			return 2233;
		}


		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			if (IncState() == 0)
			{
				m_p0 = p;
				CalcSnapPoint(p, out m_ComputedPoint, ref DB);
			}
		}


		public override string GetToolMessage()
		{
			String Msg = "";
			if ( m_State == 0 ) 
			{
				Msg = "Snap End Point : Click near object's end point>";
			}		
			return Msg;
		} 


		public override bool CalcSnapPoint(Point2D p, out Point2D calcPt, ref DBase DB)
		{
			Entity entity = null;
		
			// FindClosestPoint fills calcPt, and m_SnapOkay keeps its result until the next call.
			m_SnapOkay = DB.FindClosestPoint(p, out entity, out calcPt, m_PixelTol);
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
			ComputeSnapPoint	= m_ComputedPoint;
			return m_SnapOkay;
		}
	}
}
