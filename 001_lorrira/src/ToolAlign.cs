/*
 * Aligns the selection in four clicks. The first two define a reference line, whose angle becomes
 * m_AngleFrom, and the last two define a target line, which gives m_AngleTo. After the second
 * click the selected entities are copied into the rubber list. While the target line is drawn, the
 * rubber matrix is rebuilt on every mouse move from both base points, unit scale and the angle
 * difference. The final click applies the result to a freshly read selection without an undo
 * record.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolAlign : Tool {
		double m_AngleFrom;             // Rotation
		double m_AngleTo;               // Rotation
		Point2D m_Down;               // down point
		Point2D m_Down2;               // 2 state down point
		EntList m_Selected;                 // selected items

		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 4;
			m_Down = new Point2D();
			m_Down2 = new Point2D();
			m_AngleFrom = 0.0;
			m_AngleTo = 0.0;
		}

        public override int GetID() {
            return 2001;
        }

		/// <summary>
		/// Replays the four points through OnLButtonDown in the same order as interactive picks, so
		/// the tool must start from a fresh Init. It returns true in every case.
		/// </summary>
		public bool SetData(ref DBase DB, double P0_X, double P0_Y, double P1_X, double P1_Y, double P2_X, double P2_Y, double P3_X, double P3_Y)
		{
            OnLButtonDown(new Point2D(P0_X, P0_Y), ref DB);
            OnLButtonDown(new Point2D(P1_X, P1_Y), ref DB);
            OnLButtonDown(new Point2D(P2_X, P2_Y), ref DB);
            OnLButtonDown(new Point2D(P3_X, P3_Y), ref DB);
            return true;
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
					if (!DB.m_SelMgr.IsAnythingSelected(ref DB))
					{
						IAmDone("No Objects are Selected");
						break;
					}
					m_Down = p;
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					break;
				case 1:
					m_RubberLine.SetPoint(1, p);
					m_AngleFrom = m_Down.Angle(p);
					break;
				case 2:
					CopySelectedToRubber(ref DB);
					m_Down2 = p;
					m_RubberLine = new Line2D();
					m_RubberLine.SetPoint(0, p);
					m_RubberLine.SetPoint(1, p);
					break;
				case 3:
					m_AngleTo = m_Down2.Angle(p);
					CalcRubberMatrix(p, ref DB);
					DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
					CompleteModifyToolNoUndo(ref DB, ref m_Selected);
					break;
			}
		}

		/// <summary>
		/// The m_State &gt;= 3 guard holds while the cursor moves toward the fourth point and also
		/// inside the fourth click, where IncState has already advanced the state. Example: a
		/// reference line along +X and a target line along +Y make the rotation argument a quarter
		/// turn, in whatever units Angle returns.
		/// </summary>
		void CalcRubberMatrix(Point2D p, ref DBase DB)
		{
			if (m_State >= 3)
			{
				m_AngleTo = m_Down2.Angle(p);
				m_RubberMatrix.Reset();
				m_RubberMatrix.Transformation2D(m_Down2, 1.0, 1.0, m_AngleTo - m_AngleFrom, m_Down);
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State == 1)
			{
				m_RubberLine.SetPoint(1, p);
			}
			else if (m_State == 3)
			{
				CalcRubberMatrix(p, ref DB);
				m_RubberLine.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Align From: Enter starting point >";
					break;
				case 1:
					message = "Align From : Enter ending point >";
					break;
				case 2:
					message = "Align To : Enter starting point >";
					break;
				case 3:
					message = "Align To : Enter ending point >";
					break;
				default:
					break;
			};
			return message;
		}
	};
}
