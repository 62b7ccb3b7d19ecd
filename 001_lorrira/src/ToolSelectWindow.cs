/*
 * Selects entities inside a box given by two corners. The first click seeds both corners and a
 * rubber rectangle, and mouse moves stretch it. The second click passes the box, a crossing flag
 * and a mode to SelectWindow, then clears the rubber. ToolSelect also drives this tool as a child
 * for drag selection, and ToolSelectCrossing forces crossing mode.
 */
using System;

namespace lorrira
{
    [Serializable]
    public class ToolSelectWindow : Tool
    {
        Point2D m_p0;
        Point2D m_p1;

        /// <summary>
        /// This is off at construction, forced on by ToolSelectCrossing.Init, and also switched on
        /// when the second corner lies left of the first.
        /// </summary>
        public bool m_Crossing;
        public bool m_AddToSel;

        public ToolSelectWindow()
        {
            m_p0 = new Point2D();
            m_p1 = new Point2D();
            m_State = 0;
            m_StateCount = 2;
            m_Crossing = false;
            m_AddToSel = false;
            m_CursorType = 1;
        }


        public override bool IsOrthoState()
        {
            return false;
        }

        public override int GetID()
        {
            return 2227;
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            int state = IncState();
            switch (state)
            {
                case 0:
                    m_p0 = m_p1 = p;
                    AddRubberRect(m_p0, m_p1, ref DB);
                    break;

                case 1:
                    {
                        m_p1 = p;

                        // Dragging right to left turns crossing on; e.g. a first corner at x 10
                        // and a second at x 4 select crossing. This line never turns it back off.
                        m_Crossing = m_Crossing || m_p0.x > m_p1.x;
                        int type = 0;


                        // Shift, Ctrl or add mode each select with type 2; otherwise the type
                        // stays 0.
                        if (DB.m_ToolMgr.IsShiftKey() || DB.m_SelMgr.m_Add)
                            type = 2;

                        if (DB.m_ToolMgr.IsControlKey())
                            type = 2;

                        BRect2D br = new BRect2D(m_p0, m_p1);
                        DB.m_SelMgr.SelectWindow(ref DB, br, m_Crossing, type);

                        ClearRubberList(ref DB);
                    }
                    break;
            }
        }

        public override void OnMouseMove(Point2D p, ref DBase DB)
        {
            if (m_State <= 0) return;

            UpdateRubberRect(m_p0, p, ref DB);
        }


        public override String GetToolMessage()
        {
            String Msg = "";
            String WindowMode = m_Crossing ? "Crossing" : "Window";
            switch (m_State)
            {
                case 0:
                    Msg = String.Format("Select {0} : Enter first corner of window >", WindowMode);
                    break;

                case 1:
                    Msg = String.Format("Select {0} : Enter second corner of window >", WindowMode);
                    break;

                default:
                    break;
            }
            return Msg;
        }
    }

    // Crossing Window Select Tool - with forced crossing
    public class ToolSelectCrossing : ToolSelectWindow
    {
        public override void Init(ref DBase DB)
        {
            // Setting the flag before any click makes the prompt read Crossing from the start.
            m_Crossing = true;
        }
    }
}
