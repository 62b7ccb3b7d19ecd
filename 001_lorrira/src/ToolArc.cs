/*
 * Builds an arc from three clicks: the start point, the end point, then a point on the arc, stored
 * at indices 0, 2 and 1. After the first click the arc sits in the rubber list with all three
 * points equal. A rubber line previews the chord until the end point is set. After that, mouse
 * moves drag point 1 until the third click hands the arc to CompleteAddTool.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolArc : Tool {
		Entity theArc;

        public override void Init(ref DBase DB)
        {
            theArc = new Arc2D();
            m_State = 0;
            m_StateCount = 3;
        }

        public override int GetID() {
            return 2004;
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (IncState())
			{
				case 0:
					theArc.SetPoint(0, p);
					theArc.SetPoint(1, p);
					theArc.SetPoint(2, p);
					theArc.ApplyCurrentSettings(ref DB);
					AddRubber(ref theArc, ref DB);

					NewRubberLine(p, p, ref DB);
					m_RubberLine.ApplyCurrentSettings(ref DB);
					break;
				case 1:
					ClearRubberLine(ref DB);
					theArc.SetPoint(2, p);
					break;
				case 2:
					theArc.SetPoint(1, p);
					CompleteAddTool(ref DB);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State == 1)
			{
				UpdateRubberLine(p, ref DB);
			}
			else if (m_State >= 2)
			{
				theArc.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Arc : Enter starting point >";
					break;
				case 1:
					message = "Arc : Enter ending point >";
					break;
				case 2:
					message = "Arc : Enter mid point >";
					break;
			};

			return message;
		}
	};
}
