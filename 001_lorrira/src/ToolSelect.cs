/*
 * Handles picking, window selection and drag-moving in one tool. A left press records the point.
 * On the matching release, CompleteImplicitTool replays OnLButtonDown as a second click, which
 * clears the selection when allowed and picks the object under the point. Dragging with the button
 * down starts a nested ToolMove when the press lies inside the selection extents, and otherwise a
 * nested ToolSelectWindow. The rubber getters forward to whichever child exists, and
 * CompleteImplicitTool finishes that child and resets all drag state.
 */
using System;
using System.Windows.Forms;

namespace lorrira
{
	[Serializable] public class ToolSelect : Tool
	{
	    /// <summary>
	    /// This child window-select tool is non-null only while a drag-box selection is in
	    /// progress.
	    /// </summary>
	    private ToolSelectWindow m_Window;
		/// <summary>
		/// This child move tool is non-null only while the selection is being dragged.
		/// </summary>
		private ToolMove m_Move;
        /// <summary>
        /// m_Down is the press point a drag starts from; m_p0 is the point of the completing click.
        /// </summary>
        private Point2D m_p0, m_Down;
        bool m_ButtonIsDown;
        /// <summary>
        /// Holds the extents of the current selection, fetched lazily in OnMouseMove while idle.
        /// They decide whether a press starts a move and which cursor is shown.
        /// </summary>
        private BRect2D m_brSel;
		private bool m_ControlKey, m_ShiftKey;

		public ToolSelect()
		{
            m_brSel = new BRect2D();
            m_Down = new Point2D();
            m_Window = null;
            m_Move = null;

			m_State = 0;
			m_StateCount = 2;
			m_CursorType = 0;
            m_ButtonIsDown = false;
            m_ControlKey = false;
            m_ShiftKey = false;
		}

		public override int GetID()
		{
			return 2213;
		}

		public override bool IsOrthoState()
		{
			// Ortho applies only while a move is in progress, and then it defers to the move tool.
			if (m_Move == null)
				return false;
			return m_Move.IsOrthoState();
		}

		public override EntList GetRubberList()
		{
			// The window child takes precedence over the move child; with neither, the tool's own
			// rubber data is returned.
			if (m_Window != null) return m_Window.GetRubberList();
			if (m_Move != null) return m_Move.GetRubberList();
			return m_RubberList;
		}


		public override Entity GetRubberLine()
		{
			if (m_Window != null) return m_Window.GetRubberLine();
			if (m_Move != null) return m_Move.GetRubberLine();
			return m_RubberLine;
		}

		public override Matrix GetRubberMatrix()
		{
			if (m_Window != null) return m_Window.GetRubberMatrix();
			if (m_Move != null) return m_Move.GetRubberMatrix();
			return m_RubberMatrix;
		}

		public override bool WantLButtonUp()
		{
            return true;
		}
				
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			m_ShiftKey= DB.m_ToolMgr.IsShiftKey();
			m_ControlKey = DB.m_ToolMgr.IsControlKey();

			// A press while a move is active ends that move instead of starting a new pick.
			if (OnProcessMove(p, ref DB)) return;

		    switch (IncState())
		    {
		        case 0:
		            m_Down = p;
                    m_ButtonIsDown = true;
                    break;

		        case 1:
                    m_ButtonIsDown = false;
                    m_p0 = p;
                    Entity oldEntity = null;
                    // Opcode 1 is a plain pick, 2 is used with Shift held, and 3 when the
                    // selection manager is in add mode; Shift wins if both apply.
                    int opcode = 1;


                    // This clears only when no modifier and no add mode are active, so Shift or
                    // Ctrl clicks keep the existing selection.
                    SafeClearSelection(ref DB);

                    if (m_ShiftKey)
                        opcode = 2;
                    else if (DB.m_SelMgr.m_Add)
                        opcode = 3;

                    if (!DB.FindAndSelectObject(p, out oldEntity, opcode))
                    {
                        // Clicking empty space without modifiers forces a clear even when add mode
                        // is on.
                        if (!m_ShiftKey && !m_ControlKey)
                            SafeClearSelection(ref DB, true);
                    }
                    break;
		    }
		}

        public override void OnLButtonUp(Point2D p, ref DBase DB)
        {
            CompleteImplicitTool(p, ref DB);
        }

        public void CompleteImplicitTool(Point2D p, ref DBase DB)
        {
            if (m_Window != null)
                m_Window.OnLButtonDown(p, ref DB);
            else if (m_Move != null)
            {
                // Completion is reported with ID 2111 before the move's second click commits it as
                // an implicit move.
                DB.m_ToolMgr.FireOnToolComplete(ref DB, 2111);
                m_Move.m_isImplicit = true;
                m_Move.OnLButtonDown(p, ref DB);
            }
            else
                OnLButtonDown(p, ref DB);

            // The reset runs after every path, so the next press starts a fresh pick and the
            // selection extents are re-read.
            m_Window = null;
            m_Move = null;
            m_ButtonIsDown = false;
            m_State = 0;
            m_brSel = new BRect2D();
            m_Down = new Point2D();
        }

        public override void OnMouseMove(Point2D p, ref DBase DB)
        {
            m_ControlKey = DB.m_ToolMgr.IsControlKey();
            m_ShiftKey = DB.m_ToolMgr.IsShiftKey();

            if (m_ButtonIsDown)
                m_ButtonIsDown = true;

            // Extents are fetched only while idle and only when empty; the reset after each action
            // makes them track the new selection.
            if (m_State == 0 && m_brSel.IsEmpty())
                m_brSel = DB.m_SelMgr.GetExtents(ref DB);

            // A drag with the button down and without Shift that started inside the selection
            // extents becomes a move from the press point.
            if (m_Move == null && !m_ShiftKey && m_ButtonIsDown && DB.m_ToolMgr.HasMouseMoved())
            {
                if (m_brSel.Inside(m_Down))
                    SetupMove(m_Down, ref DB);
            }

            // Once moving, the move tool gets every mouse move and no window selection can start.
            if (m_Move != null)
            {
                m_Move.OnMouseMove(p, ref DB);
                return;
            }

            // Otherwise a drag without Ctrl starts a window selection, replaying the press point
            // as its first corner.
            if (m_ButtonIsDown && DB.m_ToolMgr.HasMouseMoved() && m_Window == null && !m_ControlKey)
            {
                SafeClearSelection(ref DB);
                m_Window = new ToolSelectWindow();
                m_Window.OnLButtonDown(m_Down, ref DB);
            }

            if (m_Window != null)
                m_Window.OnMouseMove(p, ref DB);
        }

        //------
        bool OnProcessMove(Point2D p, ref DBase DB)
        {
            if (m_Move != null)
            {
                CompleteImplicitTool(p, ref DB);
                return true;
            }
            return false;
        }

        //---
        void SafeClearSelection(ref DBase DB, bool forceDeselct = false)
        {
            // Ctrl, Shift or add mode block clearing unless the clear is forced.
            bool canDeselect = (!m_ControlKey && !m_ShiftKey && (!DB.m_SelMgr.m_Add));
            if (forceDeselct)
                canDeselect = true;

            if (canDeselect)
            {
                int noSelected = DB.m_SelMgr.GetCount(ref DB);
                DB.m_SelMgr.SelectAll(ref DB, false);
                // The deselect event fires only when something was actually selected.
                if (noSelected > 0)
                    DB.m_ToolMgr.FireOnDeSelectAll(ref DB);
            }
        }

        bool InsideSelBounds(Point2D p)
        {
            BRect2D br = m_brSel;
            br.Expand(1.1);
            return br.Inside(p);
        }

		public override void OnRButtonDown(Point2D p, ref DBase DB)
		{
            // A right-click starts a move from its point when it lies in the selection bounds, and
            // a second right-click completes that move.
            if (m_Move == null)
            {
                m_Down = p;
                if (InsideSelBounds(m_Down))
                    SetupMove(m_Down, ref DB);
            }
            else
                CompleteImplicitTool(p, ref DB);
                
		}

        public void SetupMove(Point2D p, ref DBase DB)
        {
            // This does nothing if a move already exists or p is outside the extents. Otherwise
            // the child ToolMove gets p as its first click, which copies the selection into its
            // rubber list.
            if (m_Move == null && m_brSel.Inside(p))
            {
                m_Move = new ToolMove();
                m_Move.m_isImplicit = true;
                m_Move.OnLButtonDown(p, ref DB);
            }
        }
		
		public override String GetToolMessage()
		{
			return "Select: Pick Object>";
		}  

        public override Cursor GetCursor(Point2D p)
        {
            // The four-way arrow appears only over valid selection extents while idle and with no
            // modifier held.
            if (!m_brSel.IsValid()) 
                return Cursors.Default;
            if (m_ShiftKey)
                return Cursors.Default;
            if (m_ControlKey)
                return Cursors.Default;
            if (m_brSel.Inside(p) && m_State == 0)
                return Cursors.SizeAll;
            return Cursors.Default;
        }
  	}

    // Object select tool - same as select tool
    public class ToolSelectObject : ToolSelect
    {
    }

}
