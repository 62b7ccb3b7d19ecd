/*
 * Places a single PointObject2D with the current settings at the clicked location, recording it
 * through the undo calls rather than through a rubber entity.
 */
using System;

namespace lorrira
{
	[Serializable] public class ToolPoint : Tool
	{
		public override int GetID()
		{
			return 2181;
		}

		public ToolPoint()
		{
		}

		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 1; 
		}

		public override bool IsPointState()
		{
			return (m_State >= 0);
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			if ( IncState() == 0 )
			{
				Entity pnt = new PointObject2D();
				pnt.SetPoint(0, p);
				pnt.ApplyCurrentSettings(ref DB);

                // InitUndo(0) runs before AddNewUndo receives the new entity.
                DB.InitUndo(0);
				DB.AddNewUndo(ref pnt);
			}
		}
		
		public override String GetToolMessage()
		{
			String Msg = "";
			if ( m_State == 0 ) 
			{
				Msg = "Point : Enter point location >";
			}		
			return Msg;
		} 
	}
}
