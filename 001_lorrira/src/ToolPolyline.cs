/*
 * Draws a chain of separate Line2D segments. Each click ends the current rubber segment and starts
 * a new one at the same point, keeping the state at 1 so clicks continue indefinitely. On abort,
 * the trailing segment that is still following the mouse is removed, and the rest are added with
 * CompleteAddTool.
 */
using System;

namespace lorrira
{
	[Serializable] public class ToolPolyline : Tool
	{
		private Entity theLine;
		
		public ToolPolyline()
		{
		}

		// Overrides
		public override int GetID()
		{
			return 2183;
		}

		public override void Init(ref DBase DB)
		{
			theLine = new Line2D();
			m_State = 0;
			m_StateCount = 2; 
		}

		public override bool OnAbort(ref DBase DB)
		{
			// The unfinished segment is removed before CompleteAddTool, so only segments ended by
			// a click are added.
			RemoveRubber(ref theLine, ref DB);
			CompleteAddTool(ref DB);
			return true;
		}

		public override bool IsPointState()
		{
			return (m_State >= 0);
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch ( IncState() )
			{
				case 0:
				    theLine.SetPoint(0, p);
					theLine.SetPoint(1, p);
					theLine.ApplyCurrentSettings(ref DB);
					AddRubber(ref theLine, ref DB);
					break;

				case 1:
					theLine.SetPoint(1, p);

					// Forces the state back to 1 so the next click lands in case 1 again instead
					// of the tool running out of states.
					m_State = 1;

					// Start the next line here:
					theLine = new Line2D();
					theLine.SetPoint(0, p);
					theLine.SetPoint(1, p); 
					AddRubber(ref theLine, ref DB);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if(m_State > 0)
			{
				theLine.SetPoint(1, p);
			}
		}
		
		public override String GetToolMessage()
		{
			String Msg = "";
			switch ( m_State )
			{
				case 0:
					Msg = "Polyline : Enter starting point >";
					break;
				case 1:
					Msg = "Polyline : Enter next point - <ESC> when finished >";
					break;
				default:
					break;
			}
			return Msg;
		}	
	}
}
