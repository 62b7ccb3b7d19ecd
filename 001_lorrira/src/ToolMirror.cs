/*
 * Mirrors the current selection about an axis picked with two clicks. The first click copies the
 * selection into the rubber list, records the selection and the axis start, and starts a rubber
 * line. Each mouse move rebuilds the reflection matrix about the axis from that start toward the
 * cursor. The second click commits the change with CompleteModifyTool. DoIt instead applies a
 * fixed horizontal or vertical mirror about the stored start point, without undo.
 */
using System;


namespace lorrira
{
	[Serializable] public class ToolMirror : Tool
	{
		private Point2D m_Down;
		private EntList m_Selected;

		public ToolMirror()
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
			return 2133;
		}

		public override bool IsPointState()
		{
			return (m_State >= 0);
		}

		public override void DoIt(ref DBase DB, int flag)
		{
			double theAng;

			// A flag of 1 gives a 90 degree (vertical) axis; any other value gives a horizontal
			// one.
			if(flag == 1)
				theAng = Util.ToRad(90);
			else
				theAng = 0;
	
			// The axis point is moved to the origin, the axis is turned onto the x axis, y is
			// flipped, and then both steps are undone; e.g. with angle 0 and m_Down (2,3), point
			// (5,7) maps to (5,-1).
			m_RubberMatrix.Reset();
			m_RubberMatrix.ConcatTranslation(-m_Down);
			m_RubberMatrix.ConcatRotation(-theAng);
			m_RubberMatrix.ConcatScale(1,-1);
			m_RubberMatrix.ConcatRotation(theAng);
			m_RubberMatrix.ConcatTranslation(m_Down);

			CompleteModifyToolNoUndo(ref DB, ref m_Selected);
			// Jumps the state to m_StateCount, past both click steps.
			m_State = m_StateCount;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch ( IncState() )
			{
				case 0:
					// With nothing selected the tool ends before m_Selected, m_Down or the rubber
					// line are set up.
					if ( !CopySelectedToRubber(ref DB))
					{
						IAmDone("No Objects are Selected");
						return;
					}
			
					DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
					m_Down = p;
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					break;

				case 1:
					CalcRubberMatrix(p, ref DB);
					CompleteModifyTool(ref DB, ref m_Selected);
					break;
			}
		}     

		private void CalcRubberMatrix(Point2D p,ref DBase DB)
		{
			if(m_State > 0)
			{
				double theAng;
				theAng = m_Down.Angle(p);
				m_RubberMatrix.Reset();
				m_RubberMatrix.ConcatTranslation(-m_Down);
				m_RubberMatrix.ConcatRotation(-theAng);
				m_RubberMatrix.ConcatScale(1,-1);
				m_RubberMatrix.ConcatRotation(theAng);
				m_RubberMatrix.ConcatTranslation(m_Down);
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
			
		public override String GetToolMessage()
		{
			String Msg = "";
			switch ( m_State )
			{
				case 0:
					Msg = "Mirror : Enter starting mirror point >";
					break;
				case 1:
					Msg = "Mirror : Enter ending mirror axis point >";
					break;
				default:
					break;
			}
			return Msg;
		} 
	}
}
