/*
 * Makes several copies of the selection along a drag. The first click copies the selection into
 * the rubber list, asks for a count through CopyDlg when none is set (cancel ends the tool), and
 * stores the base point. Mouse moves rebuild the preview, and the second click builds the final
 * copies and completes while keeping the entity settings.
 */
using System;
using CADEngine.NET;

namespace lorrira {
    [Serializable]
    public class ToolCopy : Tool {
		Point2D m_Down;               // down point
		EntList m_Selected;                 // selected items

		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 2;
			m_Down = new Point2D();
		}

        public override int GetID() {
            return 2035;
        }

        public override bool IsPointState()
        {
            return m_State >= 0;
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (IncState())
			{
				case 0:
				{
					if (!CopySelectedToRubber(ref DB))
                    {
                        IAmDone("No Objects are Selected");
                        break;
                    }

                    // A non-zero m_NumCopies skips the dialog, so a count that is already set is
                    // reused.
                    if (m_NumCopies == 0)
                    {
                        using (CopyDlg copyDlg = new CopyDlg())
                        {
                            if (copyDlg.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                            {
                                m_NumCopies = copyDlg.GetCopies();
                            }
                            else
                            {
                                IAmDone();
                                break;
                            }
                        }
                    }
					DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
					m_Down = p;
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					break;
                }
				case 1:
					ComputeRubberListObjects(p, ref DB);
					CompleteAddToolKeepEntitySettings(ref DB);
					break;
			}
		}

		void ComputeRubberListObjects(Point2D p, ref DBase DB)
		{
			if (m_State > 0)
			{
				Point2D start = m_Down;
				// The distance from the base point to the cursor is multiplied by the copy count
				// before the end point is taken. For example, with the cursor 2 units away and 3
				// copies, the stretch distance passed is 6. ComputeCopiedEntities then builds the
				// copies from start, that end and the count.
				Point2D end = Math2D.PolarPointFromBacksight(m_Down, p, m_Down.Distance(p) * m_NumCopies, 0);    // stretch
				// delete previous copies
				if (!(m_RubberList is null))
				{
					m_RubberList.Clear();
				}

				// The list is rebuilt on every call, so copies from an earlier cursor position do
				// not stay in the preview.
				m_RubberList = new EntList();
				GeomUtils.ComputeCopiedEntities(ref m_RubberList, ref m_Selected, start, end, m_NumCopies);
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State > 0)
			{
				ComputeRubberListObjects(p, ref DB);
				m_RubberLine.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Copy : Enter starting point >";
					break;
				case 1:
					message = "Copy : Enter end point >";
					break;
			};
			return message;
		}
	};
}
