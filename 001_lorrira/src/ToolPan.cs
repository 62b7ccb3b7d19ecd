/*
 * Recentres the view with one click: the click point is handed to the pipeline's Pan as the new
 * screen centre.
 */
using System;

namespace lorrira
{
    [Serializable]
    public class ToolPan : Tool
    {
        private Point2D m_p0;

        public ToolPan()
        {
            m_p0 = new Point2D();
            m_State = 0;
            m_StateCount = 1;

        }

        public override int GetID()
        {
            return 2180;
        }
        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            // Only the first click does anything, because m_StateCount is 1.
            if (IncState() != 0) return;

            m_p0 = p;
            DB.m_Pipeline.Pan(m_p0);
        }


        public override String GetToolMessage()
        {
            String Msg = "";
            if (m_State == 0)
            {
                Msg = "Pan : Enter new screen center point >";
            }
            return Msg;
        }
    }
}
