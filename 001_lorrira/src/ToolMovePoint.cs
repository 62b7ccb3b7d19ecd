/*
 * Drags one vertex, or every vertex that shares it, to a new location in three clicks. The first
 * click must hit an object, which FindAndSelectObject selects, and starts a rubber rectangle. The
 * second click picks the vertex. If it lands on exactly the first click point, the tool switches
 * to moving all shared points and selects every entity through that point. From then on,
 * AdjustPoints rebuilds the rubber list from the current selection with the vertex translated to
 * the cursor. The third click copies those rubber points back onto the selected entities without
 * undo, then redraws.
 */
using System;

namespace lorrira
{
    [Serializable]
    public class ToolMovePoint : Tool
    {
        // Variables
        private Point2D m_p0 = new Point2D();					// Starting Point
        private Point2D m_p1 = new Point2D();					// Ending Point
        private Point2D m_p2 = new Point2D();					// New Location Point
        private Point2D m_p3 = new Point2D();
        private EntList m_Selected = new EntList();             // Initial Selected List
        private bool m_AllPoints = false;                       // All Points shared are changed vs 1st Point
        //-----------------------------------------------------------------------------
        //
        // Public Functions
        //

        public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 3;
            m_p0 = new Point2D();
            m_p1 = new Point2D();
            m_p2 = new Point2D();
            m_p3 = new Point2D();
            m_AllPoints = false;

            DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
        }

        public override int GetID()
        {
            return 2135;
        }

        public override bool IsPointState()
        {
            return (m_State >= 0);
        }

        //-----------------------------------------------------------------
        private void AdjustPoints(Point2D p, ref DBase DB)
        {
            // There is nothing to drag until the vertex has been picked, which is state 2 onward.
            if (m_State < 2)
                return;

            // The selection is re-read on each call because the second click may have widened it
            // to every entity sharing the point.
            DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
            Matrix m = new Matrix();

            m_RubberList = new EntList();
            // Clone runs before m receives the translation, so the translation reaches only the
            // matching points below, not whole entities.
            m_Selected.Clone(out m_RubberList, m);

            // This is the offset from the picked vertex to the cursor; e.g. vertex (2,2) and
            // cursor (5,6) give (3,4).
            m.ConcatTranslation(p - m_p1);

            Entity e2 = null;
            if (m_AllPoints)
            {
                if (m_RubberList.First(out e2))
                {
                    do
                    {
                        // In all-points mode every rubber entity moves whichever of its points
                        // equal m_p1.
                        e2.TransformPointsEqualToPoint(ref DB, m_p1, ref m);
                    } while (m_RubberList.Next(out e2));
                }
                return;
            }

            // Only First Point!
            if (m_RubberList.First(out e2))
            {
                // Only the first rubber entity is edited, but every one of its points equal to
                // m_p1 moves.
                for (int j = 0; j < e2.GetPointCount(); j++)
                {
                    Point2D pLook = e2.GetPoint(j);
                    if (pLook.Equal(m_p1))
                        e2.SetPoint(j, pLook * m);
                }
            }
        }

        //---------------------------------------

        public virtual void CompleteModifyToolNoUndo(ref DBase DB, ref EntList Selected)
        {
            // The rubber and selected lists are paired by index, so a count mismatch returns
            // without changing anything.
            if (m_RubberList.Count != Selected.Count) return;

            for (int i = Selected.GetCount(), j = 0; j < i; j++)
            {
                Entity OriginalSelected = null;
                m_RubberList.Get(out OriginalSelected, j);
                Entity thisOne = null;
                Selected.Get(out thisOne, j);
                // A pair whose point counts differ is skipped, and that entity stays selected.
                if (OriginalSelected.GetPointCount() != thisOne.GetPointCount()) continue;
                thisOne.SetSelected(false);
                int count = OriginalSelected.GetPointCount();
                for (int k = 0; k < count; k++)
                {
                    Point2D pnt = OriginalSelected.GetPoint(k);
                    thisOne.SetPoint(k, pnt);
                }
            }
        }

        public override void OnLButtonDown(Point2D p, ref DBase DB)
        {
            switch (IncState())
            {
                case 0:
                    m_p0 = new Point2D(p);
                    m_p1 = new Point2D(p);

                    Entity oldEntity = null;
                    // Opcode 1 is passed to FindAndSelectObject. A miss resets the state to 0, so
                    // the next click retries the object pick.
                    if (!DB.FindAndSelectObject(p, out oldEntity, 1))
                    {
                        ToolMessage("Object not found - please try again");
                        m_State = 0;
                        return;
                    }
                    AddRubberRect(m_p0, m_p1, ref DB);

                    // For a snap point, the same point is fed straight back as the vertex pick.
                    // Because it equals m_p0, this takes the all-points path.
                    if (DB.m_ToolMgr.m_IsSnapPoint)
                        OnLButtonDown(p, ref DB); // Process Snap Point
                    break;

                case 1:
                    m_p1 = new Point2D(p);
                    // Picking exactly the object-pick point turns on all-points mode and widens
                    // the selection to every entity through that point.
                    if (m_p0.Equal(m_p1))
                    {
                        m_AllPoints = true;
                        DB.m_SelMgr.SelectAllSharingThisPoint(ref DB, m_p0);
                    }

                    NewRubberLine(p, p, ref DB);
                    break;

                case 2:
                    m_p2 = new Point2D(p);
                    // AdjustPoints runs first so that the rubber list holds the final positions
                    // CompleteModifyToolNoUndo copies back.
                    AdjustPoints(p, ref DB);
                    CompleteModifyToolNoUndo(ref DB, ref m_Selected);

                    ClearRubberList(ref DB);
                    DB.DrawingModified();
                    DB.m_ToolMgr.ZoomRedrawTool(ref DB);
                    break;
            }
        }

        public override void OnMouseMove(Point2D p, ref DBase DB)
        {
            // Only the new-location step drags the vertex.
            if (m_State != 2) return;

            AdjustPoints(p, ref DB);
            UpdateRubberLine(p, ref DB);
        }

        public override bool OnAbort(ref DBase DB)
        {
            // Aborting clears the whole selection, including any entities added by
            // SelectAllSharingThisPoint.
            DB.m_SelMgr.ClearSelection(ref DB);
            return true;
        }

        public override String GetToolMessage()
        {
            String Msg = "";
            switch (m_State)
            {
                case 0:
                    Msg = "Move Point : Select Object >";
                    break;
                case 1:
                    Msg = "Move Point : Select point >";
                    break;
                case 2:
                    Msg = "Move Point : Enter new location >";
                    break;
            }
            return Msg;
        }
    }

}
