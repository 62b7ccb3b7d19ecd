/*
 * Draws a rectangle from two opposite corners. The first click seeds both corners and a rubber
 * rectangle. Mouse moves stretch it to the cursor. The second click fixes the far corner and adds
 * the rectangle through CompleteAddTool.
 */
using System;

namespace lorrira
{
    [Serializable]
    public class ToolRectangle : Tool
    {
        // Variables
        Point2D m_p0;
        Point2D m_p1;

        public ToolRectangle()
        {
        }

        public override void Init(ref DBase DB)
        {
            m_p0 = new Point2D();
            m_p1 = new Point2D();

            m_State = 0;
            m_StateCount = 2;
        }

        public override int GetID()
        {
            return 2192;
        }

        public override bool IsPointState()
        {
            return (m_State >= 0);
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            int state = IncState();
            switch (state)
            {
                case 0:
                    // Both corners start at the click, giving a zero-size rectangle until the
                    // mouse moves.
                    m_p0 = m_p1 = p;
                    AddRubberRect(m_p0, m_p1, ref DB);
                    break;

                case 1:
                    m_p1 = p;
                    // The rubber rectangle is set to the clicked corner before it is added, since
                    // the last mouse move need not match the click point.
                    UpdateRubberRect(m_p0, m_p1, ref DB);
                    CompleteAddTool(ref DB);
                    break;
            }
        }

        public override void OnMouseMove(Point2D p, ref DBase DB)
        {
            // No rubber rectangle exists before the first click.
            if (m_State <= 0) return;

            UpdateRubberRect(m_p0, p, ref DB);
        }
        public override string GetToolMessage()
        {
            String Msg = "";
            switch (m_State)
            {
                case 0:
                    Msg = "Rectangle : Enter starting point >";
                    break;
                case 1:
                    Msg = "Rectangle : Enter end point >";
                    break;
            }
            return Msg;
        }
    }
}
