/*
 * Splits an entity in three clicks: pick the object, then two break points. At the first break
 * point the original is hidden with SetErase(1), and mouse moves preview the pieces from
 * GeomUtils.BreakEntity in the rubber list. The last click either swaps the original for the
 * pieces in one undo step or shows the original again. OnAbort also shows it again.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolBreak : Tool
    {
		Entity m_ObjectToBreak;
		Point2D m_pick0;
		Point2D m_pick1;
		Point2D m_pick2;

		public ToolBreak()
		{
			m_ObjectToBreak = null;
			m_pick0 = new Point2D();
			m_pick1 = new Point2D();
			m_pick2 = new Point2D();
		}

		/// <summary>
		/// Empty override, so this tool does not display the retry texts passed by its pick
		/// handler.
		/// </summary>
		public override void ToolMessage(String s)
		{
		}

		public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 3;
        }

        public override int GetID() {
            return 2020;
        }

		public override bool IsPointState()
		{
			return m_State >= 0;
		}

		public override bool OnAbort(ref DBase DB)
		{
			if (!(m_ObjectToBreak is null))
			{
                m_ObjectToBreak.SetErase(0);
			}
			return true;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int state = IncState();

			switch (state)
			{
				case 0:
				{
					KindSet kindSet = new KindSet();
					kindSet.Add(1);
					kindSet.Add(8);
					kindSet.Add(102);
					m_pick0 = new Point2D(p);
					
					// The lookup is limited to the three kind codes in kindSet, and the found kind
					// is checked against the same codes. On a miss or a wrong kind, m_State is
					// stepped back so the next click repeats this pick.
					if (DB.FindObject(kindSet, p, out m_ObjectToBreak))
					{
						if (m_ObjectToBreak.GetKind() != 1 && m_ObjectToBreak.GetKind() != 8
						    && m_ObjectToBreak.GetKind() != 102)
						{
							m_ObjectToBreak = null;
							ToolMessage("Object must be a line, arc or parabola pick again.");
							m_State--;
							break;
						}
					}
					else
					{
						ToolMessage("Object not found, pick again.");
						m_State--;
					}
					break;
				}
				case 1:
				{
					m_pick1 = new Point2D(p);
					m_ObjectToBreak.SetErase(1);
					break;
				}
				case 2:
				{
					m_pick2 = new Point2D(p);
					EntList resultList = new EntList();

					// Undo is recorded only when the break produced pieces; otherwise the original
					// is shown again.
					if (GeomUtils.BreakEntity(m_ObjectToBreak, m_pick1, m_pick2, ref resultList) > 0)
					{
						DB.InitUndo(2);
						DB.MarkOriginalUndo(ref m_ObjectToBreak, true);
						DB.AddNewUndo(ref resultList);
					}
					else
					{
						m_ObjectToBreak.SetErase(0);
					}

					break;
				}
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (!(m_ObjectToBreak is null) && m_State == 2)
			{
				// Resetting the matrix and clearing the list drop the previous preview, so each
				// move shows only the pieces for the current cursor position.
				m_RubberMatrix.Reset();
				m_RubberList.Clear();
				GeomUtils.BreakEntity(m_ObjectToBreak, m_pick1, p, ref m_RubberList);
			}
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Break : Pick object to break >";
					break;
				case 1:
					message = "Break : Pick first break point >";
					break;
				case 2:
					message = "Break : Pick second break point >";
					break;
			};
			return message;
		}
	};
}
