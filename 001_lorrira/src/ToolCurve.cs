/*
 * Draws a polyline with poly flag 2, point by point. Its last point always tracks the mouse, each
 * click fixes that point and appends a new one, and ESC, through OnAbort, drops the tracking point
 * and completes the curve.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolCurve : Tool {
		Entity theCurve = null;
        
        public ToolCurve()
        {
        }

        public override int GetID() {
            return 2031;
        }

        public override void Init(ref DBase DB)
        {
            theCurve = new Polyline2D();
            ((Polyline2D)theCurve).SetPolyFlag(2);
            m_State = 0;
            m_StateCount = 2;
        }

        // Overriden to take care of the last extra point at the end
        public override bool OnAbort(ref DBase DB)
		{
			// Example: after clicks A, B and C the points are A, B, C and the tracking point, so
			// removing the last leaves three and the curve is kept. After only A and B, two points
			// remain, so the rubber is removed before CompleteAddTool.
			int last = theCurve.GetPointCount() - 1;
			theCurve.RemovePoint(last);

			if (theCurve.GetPointCount() <= 2)
            {
                RemoveRubber(ref theCurve, ref DB);
            }

			CompleteAddTool(ref DB);
			return true;
		}

		public override bool IsPointState()
		{
			return m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int state = IncState();
			switch (state)
			{
            case 0:
                theCurve.SetPoint(0, p);
				theCurve.SetPoint(1, p);
				theCurve.ApplyCurrentSettings(ref DB);
				AddRubber(ref theCurve, ref DB);
				break;
			case 1:
                // The tracking point becomes the clicked point and a new tracking point is
                // appended at p, so the point count grows by one with every click.
                int last = theCurve.GetPointCount() - 1;
                theCurve.SetPoint(last, p);
                theCurve.SetPoint(last + 1, p);
				// So that after the first second point there's a rubber band attached
                // to the mouse
                m_State = 1;
				break;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if (m_State > 0 && !(theCurve is null))
			{
				int last = theCurve.GetPointCount() - 1;
				if (last >= 1)
				{
					theCurve.SetPoint(last, p);
				}
			}
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Curve : Enter starting point >";
					break;
				case 1:
					message = "Curve : Enter next point - <ESC> when finished >";
					break;
			};
			return message;
		}
	};
}
