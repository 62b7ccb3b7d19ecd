/*
 * Pans by dragging. The press records the screen mouse position, each mouse move shifts the world
 * window, and the release is routed through OnLButtonDown so it counts as the second of the two
 * steps.
 */
using System;
using System.Drawing;

namespace lorrira {
    [Serializable]
    public class ToolAutoPan : Tool
    {
		Point2D m_p0;
		Point2D m_Center;
		Point m_MouseDown;

        public ToolAutoPan()
        {
			m_p0 = new Point2D();
            m_State = 0;
            m_StateCount = 2;
        }

        public override int GetID() {
            return 2005;
        }

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			if (IncState() == 0)
			{
				m_Center = DB.m_Pipeline.GetWorldWindow().Center();
				m_p0 = p;
				m_MouseDown = DB.m_ToolMgr.m_MousePos;
			}
		}

		public override void OnLButtonUp(Point2D p, ref DBase DB)
		{
			OnLButtonDown(p, ref DB);
		}

		public override bool WantLButtonUp()
		{
			return true;
		}

		public override bool HasRubber()
		{
			return m_State > 0;
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State > 0)
			{
				Point moveFrom = m_MouseDown;
				Point moveTo = DB.m_ToolMgr.m_MousePos;
				BRect2D world = DB.m_Pipeline.GetWorldWindow();
				double deltaX = moveTo.X - moveFrom.X;
				// Screen rows grow downward, so Y is subtracted the other way round. Example: a
				// move of 10 px right and 4 px down gives deltaX 10 and deltaY -4. The window
				// moves by the negated world delta, so the drawing follows the cursor.
				double deltaY = moveFrom.Y - moveTo.Y;
				Point2D worldDelta = new Point2D(DB.m_Pipeline.ScreenToWorld(deltaX),
					DB.m_Pipeline.ScreenToWorld(deltaY));
				world.Move(-worldDelta);
				DB.m_Pipeline.SetWorldWindow(world);
				// Moving the reference point forward makes each event apply only the change since
				// the previous one.
				m_MouseDown = moveTo;
			}
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "AutoPan : Click and drag drawing to pan >";
					break;
				case 1:
					message = "AutoPan : Mouse Up to finish pan >";
					break;
			};
			return message;
		}
	};
}
