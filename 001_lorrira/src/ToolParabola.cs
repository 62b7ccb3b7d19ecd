/*
 * Builds a Parabola2D from three clicks. The first click sets all three points to the click and
 * adds the entity as rubber. The second click sets point 2, which the prompt calls the end point.
 * The third click sets point 1 and adds the entity through CompleteAddTool. Between the second and
 * third clicks, point 1 follows the mouse.
 */
using System;

namespace lorrira
{
	[Serializable] public class ToolParabola : Tool
	{
		private Entity theEntity;

		public ToolParabola()
		{
			theEntity = null;
		}

		// Overrides
		public override void Init(ref DBase DB)
		{
			theEntity = new Parabola2D();
			m_State = 0;
			m_StateCount = 3; 
		}

		public override int GetID()
		{
			return 2039;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch ( IncState() )
			{
				case 0:
					// All three points start at the first click, so no point is left unset while
					// the entity is shown as rubber.
					theEntity.SetPoint(0, p);
					theEntity.SetPoint(1, p);
					theEntity.SetPoint(2, p);
					theEntity.ApplyCurrentSettings(ref DB);
					AddRubber(ref theEntity, ref DB);
					break;

				case 1:
					theEntity.SetPoint(2, p);
					break;

				case 2:
					theEntity.SetPoint(1, p);
					CompleteAddTool(ref DB);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			// Point 1 follows the mouse only after the end point has been placed.
			if(m_State >= 2)
			{
				theEntity.SetPoint(1,p);
			}
		}
		
		public override String GetToolMessage()
		{
			String Msg = "";
			switch ( m_State )
			{
				case 0:
					Msg = "Parabola : Enter starting point >";
					break;
				case 1:
					Msg = "Parabola : Enter end point >";
					break;
				case 2:
					Msg = "Parabola : Enter control point >";
					break;
				default:
					break;
			}
			return Msg;
		}
	}
}
