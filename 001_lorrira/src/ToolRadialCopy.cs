/*
 * Makes rotated copies of the selection around a clicked centre. Init grabs the selection and ends
 * the tool if nothing is selected. Each mouse move rebuilds the rubber list of copies around the
 * cursor, and the click adds them through CompleteAddTool. The copy count and the total sweep come
 * from DB.m_Vars.m_RadCopies and m_RadAngle.
 */
using System;

namespace lorrira
{
    [Serializable]
    public class ToolRadialCopy : Tool
    {
        EntList m_Selected;

        public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 1;
            DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
            if (!DB.IsAnythingSelected())
            {
                IAmDone("No Objects are Selected");
            }
        }

        public override int GetID()
        {
            return 2041;
        }

        public override bool IsPointState()
        {
            return (m_State >= 0);
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            if (IncState() != 0) return;

            CalcRubberMatrix(p, ref DB);
            CompleteAddTool(ref DB);
        }

        void CalcRubberMatrix(Point2D p, ref DBase DB)
        {
            int theNum = DB.m_Vars.m_RadCopies;

            // A full circle would put the last copy on the original, so one fewer is made; e.g. 4
            // copies over 2π give 3 clones at 90, 180 and 270 degrees.
            if (DB.m_Vars.m_RadAngle >= Math.PI * 2.0)
                theNum--;

            EntList theList;
            Matrix theMatrix = new Matrix();
            m_RubberList = new EntList();
            // The rotation is built into each clone, so the shared rubber matrix is left reset.
            m_RubberMatrix.Reset();

            for (int i = 0; i < theNum; i++)
            {
                theMatrix.Reset();
                // The step is the total angle over m_RadCopies, not over theNum; e.g. a 90 degree
                // sweep with 3 copies puts clones at 30, 60 and 90 degrees.
                double theAng = (DB.m_Vars.m_RadAngle / DB.m_Vars.m_RadCopies) * (i + 1);
                theMatrix.ConcatTranslation(-p);
                theMatrix.ConcatRotation(theAng);
                theMatrix.ConcatTranslation(p);

                m_Selected.Clone(out theList, theMatrix);
                m_RubberList.AddList(ref theList);
            }
        }

        public override void OnMouseMove(Point2D p, ref DBase DB)
        {
            CalcRubberMatrix(p, ref DB);
        }

        public override string GetToolMessage()
        {
            String Msg = "";
            if (m_State == 0)
            {
                Msg = "Radial Copy : Enter center point >";
            }
            return Msg;
        }
    }
}
