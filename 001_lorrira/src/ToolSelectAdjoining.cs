/*
 * On one click, picks the object under the point with opcode 1 and, if one is found, passes it and
 * the point to SelectAdjoiningObjects.
 */
using System;
using System.Windows.Forms;

namespace lorrira
{
    [Serializable]
    public class ToolSelectAdjoining : Tool
    {
        Point2D m_p0;

        public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 1;
        }

        public override int GetID()
        {
            return 2217;
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            // Only the first click acts, because m_StateCount is 1.
            if (IncState() != 0) return;

            Entity entity = null;
            m_p0 = p;

            if (DB.FindAndSelectObject(p, out entity, 1))
            {
                DB.m_SelMgr.SelectAdjoiningObjects(p, ref DB, ref entity);
            }
        }

        public override String GetToolMessage()
        {
            return "Select Adjoining: Pick Object and select all objects connected to it>";
        }

        public override Cursor GetCursor(Point2D p)
        {
            return Cursors.Default;
        }
   }
}
