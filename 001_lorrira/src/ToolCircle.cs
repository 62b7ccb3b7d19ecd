/*
 * Draws a circle in two clicks. The first click sets both the center (point 0) and the
 * circumference point (point 1) to the click and puts the circle in the rubber list. Mouse moves
 * then drag point 1, and the second click fixes it and calls CompleteAddTool.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolCircle : Tool {
		Entity theCircle;

        public override void Init(ref DBase DB)
        {
            theCircle = new Circle2D();
            m_State = 0;
            m_StateCount = 2;
        }

        public override int GetID() {
            return 2033;
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			switch (IncState())
			{
				case 0:
					theCircle.SetPoint(0, p);
					theCircle.SetPoint(1, p);
					theCircle.ApplyCurrentSettings(ref DB);
					AddRubber(ref theCircle, ref DB);
					break;
				case 1:
					theCircle.SetPoint(1, p);
					CompleteAddTool(ref DB);
					break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State > 0)
			{
				theCircle.SetPoint(1, p);
			}
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Circle : Enter center >";
					break;
				case 1:
					message = "Circle : Enter point on circle >";
					break;
			};
			return message;
		}
	};
}
