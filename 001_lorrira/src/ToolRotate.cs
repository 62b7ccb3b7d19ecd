/*
 * Rotates the selection about an origin click by the angle from that origin to a second point. The
 * first click copies the selection to the rubber list, records the origin and starts a rubber
 * line. Each mouse move recomputes m_RotAng and the rotation matrix. The second click commits the
 * rotation with CompleteModifyTool. DoIt reapplies a rotation by m_RotAng about m_Down, without
 * undo.
 */
using System;

namespace lorrira
{
	[Serializable] public class ToolRotate : Tool
	{
		private Point2D m_Down;
		private EntList m_Selected;

		public ToolRotate()
		{
		}

		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 2;
			m_Down = new Point2D();
		}

		public override int GetID()
		{
			return 2194;
		}

		public override bool IsPointState()
		{
			return (m_State >= 0);
		}

		public override void DoIt(ref DBase DB, int flag)
		{
			// DoIt takes its angle from m_RotAng, which CalcRubberMatrix overwrites on every mouse
			// move after the first click.
			m_RubberMatrix.Reset();
			m_RubberMatrix.ConcatTranslation(-m_Down);
			m_RubberMatrix.ConcatRotation(m_RotAng);
			m_RubberMatrix.ConcatTranslation(m_Down);

			CompleteModifyToolNoUndo(ref DB, ref m_Selected);
			m_State = m_StateCount;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch ( IncState() )
			{
				case 0:
					if ( !CopySelectedToRubber(ref DB) )
					{
						IAmDone("No Objects are Selected");
						return;
					}
			
					DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					m_Down = p;
					break;

				case 1:
					CalcRubberMatrix(p, ref DB);
					CompleteModifyTool(ref DB, ref m_Selected);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if(m_State > 0)
			{
				CalcRubberMatrix(p, ref DB);
				m_RubberLine.SetPoint(1, p);
			}
		}
		
		private void CalcRubberMatrix(Point2D p,ref DBase DB)
		{
			if(m_State > 0)
			{
				m_RotAng = m_Down.Angle(p);
				m_RubberMatrix.Reset();
				// Translating to the origin, rotating and translating back makes the turn happen
				// about m_Down rather than about the drawing origin.
				m_RubberMatrix.ConcatTranslation(-m_Down);
				m_RubberMatrix.ConcatRotation(m_RotAng);
				m_RubberMatrix.ConcatTranslation(m_Down);
			}
		}
		
		public override String GetToolMessage()
		{
			String Msg = "";
			switch ( m_State )
			{
				case 0:
					Msg = "Rotate : Enter origin point >";
					break;
				case 1:
					Msg = "Rotate : Enter rotate point >";
					break;
				default:
					break;
			}
			return Msg;
		} 
	}
}
