/*
 * Zooms to a window picked with two clicks. The first click anchors a rubber rectangle that
 * follows the mouse. The second click saves the current zoom, sets the pipeline's real-world
 * window to the two corners and clears the rubber rectangle. The tool is nested and valid in
 * preview mode.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolZoomWindow
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolZoomWindow : Tool
	{


		public ToolZoomWindow()
		{
			m_p0 = new Point2D();
			m_p1 = new Point2D();

			m_State = 0; // member of base class
			m_StateCount = 2; // member of base class
		}

		public override int GetID()
		{
			return 2273;
		}

		//-----------------------------------------------------------------------
		public override bool ValidInPreviewMode()
		{
			return true;
		}
		//-----------------------------------------------------------------------
		public override bool IsNested()
		{
			return true;
		}
		//-----------------------------------------------------------------------
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int NewState = IncState();
			switch (NewState)
			{
			case OP_POINT0:
				// Both corners start at the first click, so the rubber rectangle begins with zero
				// size.
				m_p0 = m_p1 = p;
				AddRubberRect(m_p0, m_p1, ref DB);
				break;
			case OP_POINT1:
				m_p1 = p;
				// The current zoom is saved before the window changes, so the view that is
				// recorded is the one before this zoom.
				DB.m_ToolMgr.SaveCurrentZoom(ref DB);
				// The corners go in as clicked, in whatever order the user chose.
				DB.m_Pipeline.SetRealWorldWindow(m_p0, m_p1, false);
				ClearRubberList(ref DB);
				break;
			} // switch
		}  // OnLButtonDown

		//-----------------------------------------------------------------------
		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			// While m_State is 0 no corner is anchored yet, so mouse moves are ignored until the
			// first click.
			if (m_State > 0)
			{
				UpdateRubberRect(m_p0, p, ref DB);
			}
		}
		//-----------------------------------------------------------------------
		public override string GetToolMessage()
		{
			string s = "";
			switch (m_State)
			{
			case OP_POINT0:
				s = "Zoom Window : Enter first corner of window >";
				break;
			case OP_POINT1:
				s = "Zoom Window : Enter second corner of window >";
				break;
			}
			return s;
		}

		private Point2D m_p0;
		private Point2D m_p1;
	} // ToolZoomWindow
}
