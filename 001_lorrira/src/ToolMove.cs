/*
 * Moves the selection by the vector between two clicks. The first click copies the selection to
 * the rubber list and records the start point. Each mouse move rebuilds a pure translation from
 * that point to the cursor. The second click commits it with CompleteModifyTool, passing
 * m_isImplicit along.
 */
using System;

namespace lorrira
{
	[Serializable] public class ToolMove : Tool
	{
		private Point2D m_Down;
		private EntList m_Selected;
	    /// <summary>
	    /// ToolSelect sets this to true when it drives this tool for a drag move; Init resets it to
	    /// false.
	    /// </summary>
	    public bool m_isImplicit = false;
		
		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 2;
            m_isImplicit = false;
			m_Down = new Point2D();
		}

		public override int GetID()
		{
			return 2139;
		}
	 
		public override bool IsPointState()
		{
			return (m_State >= 0);
		}
		
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch(IncState())
			{
				case 0:
					if (!CopySelectedToRubber(ref DB))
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
					CompleteModifyTool(ref DB, ref m_Selected, m_isImplicit);
					break;
			}
		}

		private void CalcRubberMatrix(Point2D p,ref DBase DB)
		{
			if(m_State > 0)
			{
				m_RubberMatrix.Reset();
				// The offset is the cursor minus the start point; e.g. start (1,1) and cursor
				// (4,5) translate by (3,4).
				m_RubberMatrix.ConcatTranslation(p-m_Down);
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
					Msg = "Move : Enter starting point >";
					break;
				case 1:
					Msg = "Move : Enter end point >";
					break;
				default:
					break;
			}
			return Msg;
		}
	}
}
