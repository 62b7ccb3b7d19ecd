/*
 * A snap helper that, on one click, finds the object under the point and, if its kind is 8 or 3,
 * stores that object's centre as the snap point. It reports itself as nested and as a snap.
 * GetSnapPoint hands back the stored point together with the success flag from the last
 * CalcSnapPoint.
 */
using System;

namespace lorrira
{
	[Serializable] public class ToolSnapCenter : Tool
	{
		private Point2D m_p0;
		private Point2D m_ComputedPoint;
		private bool m_SnapOkay;
   
		public ToolSnapCenter() 
		{
			m_p0 = new Point2D();
			m_ComputedPoint = new Point2D();
			m_SnapOkay = false;
			m_State = 0;
			m_StateCount = 1;
		}
	
		public override int GetID()
		{
			return 2232;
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
				Msg = "Snap Center : Click on object>";
			}		
			return Msg;
		} 


		public override bool CalcSnapPoint(Point2D p, out Point2D calcPt, ref DBase DB)
		{
			// calcPt defaults to (0,0), so it is set even when no object, or an object of another
			// kind, is hit; m_SnapOkay then stays false.
			calcPt = new Point2D(0.0, 0.0);
			Entity entity = null;

			m_SnapOkay = false;
			if (DB.FindObject(p, out entity))
			{
				if (entity.GetKind() == 8 || entity.GetKind() == 3)
				{
					calcPt = entity.GetCenter();
					m_SnapOkay = true;
				}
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
			ComputeSnapPoint	= m_ComputedPoint;
			return m_SnapOkay;
		}
	}
}
