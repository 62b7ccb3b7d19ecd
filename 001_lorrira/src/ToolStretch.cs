/*
 * Stretches the selected objects by moving only the vertices that lie inside a window. It takes
 * four clicks: two window corners, then a base point and a destination. While the mouse moves
 * before the last click, a fresh translated copy of the selection is rebuilt as the rubber
 * preview. The final click commits that preview as a modify of the original selection.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolStretch
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolStretch : Tool
	{
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 4; // member of base class
			m_p0 = new Point2D();
			m_p1 = new Point2D();
			m_p2 = new Point2D();
			m_p3 = new Point2D();
			// Setting m_StateCount to 0 and returning leaves m_Selected unassigned. No click
			// sequence runs after this point.
			if ( ! DB.IsAnythingSelected() )
			{
				IAmDone("No Objects are Selected");
				m_StateCount = 0; // member of base class
				return;
			}
			DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
		}

		public override int GetID()
		{
			return 2224;
		}

		//-----------------------------------------------------------------------
		public override bool IsPointState()
		{
			return (m_State >= 0);
		}
		//-----------------------------------------------------------------------
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int NewState = IncState();
			switch (NewState)
			{
			default:// Should never get here
				break;
			case OP_WINDOWPOINT0:
				// Both corners start at the click, so the rubber rectangle begins at zero size and
				// grows as the mouse moves.
				m_p0 = m_p1 = p;
				AddRubberRect(m_p0, m_p1, ref DB);
				break;
			case OP_WINDOWPOINT1:
				m_p1 = p;
				// The window is fixed from the two corners, and the rubber rectangle is removed
				// before the base point is asked for.
				m_Rect = new BRect2D(m_p0, m_p1);
				ClearRubberList(ref DB);
				break;
			case OP_POINT2:
				m_p2 = p;
				// The rubber line runs from the base point to itself until mouse moves stretch its
				// far end.
				NewRubberLine(m_p2, m_p2, ref DB);
				break;
			case OP_POINT3:
				ClearRubberLine(ref DB);
				m_p3 = p;
				// The preview is rebuilt at the exact click point before CompleteModifyTool, so
				// what is committed matches the last position and not the last mouse move.
				AdjustPoints(p, ref DB);
				CompleteModifyTool(ref DB, ref m_Selected );
				ClearRubberList(ref DB);
				break;
			} // switch
		}  // OnLButtonDown

		//-----------------------------------------------------------------------
		private void AdjustPoints(Point2D p, ref DBase DB)
		{
			// The preview is only built once the destination stage is reached. Earlier calls do
			// nothing.
			if (m_State >= OP_POINT3)
			{
				Matrix xform = new Matrix();
				m_RubberList = new EntList();
				// The selection is cloned afresh on every call, so repeated mouse moves never pile
				// translations on top of one another.
				m_Selected.Clone( out m_RubberList, xform);

				// The offset is the cursor minus the base point. With base (1,1) and cursor (4,5),
				// the points inside the window move by (3,4).
				xform.ConcatTranslation(p-m_p2);
				if (m_RubberList.First(out Entity o))
				{
					do
					{
						// Each object moves only its own points that fall inside m_Rect. Points
						// outside the window stay put, which is what stretches the shape.
						o.TransformPointsInsideRect(ref DB, ref m_Rect, ref xform);
					} while (m_RubberList.Next(out o));
				}
			}
		}
		//-----------------------------------------------------------------------
		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State == OP_WINDOWPOINT1 )
			{
				UpdateRubberRect(m_p0, p, ref DB);
			}
			else if (m_State == OP_POINT3)
			{
				AdjustPoints(p, ref DB);
				UpdateRubberLine(p, ref DB);
			}
		}
		//-----------------------------------------------------------------------
		public override string GetToolMessage()
		{
			string s = "";
			switch (m_State)
			{
			case OP_WINDOWPOINT0:
				s = "Stretch : Place Window around points to stretch - Enter starting point >";
				break;
			case OP_WINDOWPOINT1:
				s = "Stretch : Enter end point >";
				break;
			case OP_POINT2:
				s = "Stretch : Enter starting point of stretch>";
				break;
			case OP_POINT3:
				s = "Stretch : Enter end point >";
				break;
			}
			return s;
		}

		private Point2D m_p0;
		private Point2D m_p1;
		private Point2D m_p2;
		private Point2D m_p3;
		private EntList m_Selected;
		private BRect2D m_Rect;
	} // ToolStretch
}
