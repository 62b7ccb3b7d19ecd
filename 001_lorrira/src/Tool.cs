/*
 * Base class for interactive drawing and editing tools. A tool counts its input steps in m_State,
 * advanced by IncState, until IsDone sees it reach m_StateCount. It previews its work through
 * rubber entities: a list, an optional single line and a matrix. The Complete methods hand the
 * result to the database undo manager and then clear the rubber state, while Abort and
 * ClearRubberList drop it without committing. Mouse handlers default to doing nothing, except that
 * right-button down and left-button up both forward to OnLButtonDown.
 */
using System;

using System.Windows.Forms;

namespace lorrira
{
    [Serializable()]
    public abstract class Tool
    {
        /// <summary>
        /// 0 gives the default cursor and 1 a crosshair; any other value falls back to the default
        /// in GetCursor.
        /// </summary>
        public int m_CursorType = 1; // Crosshair

        // states of the point-entry tools, as IncState returns them
        public const int OP_POINT0 = 0;
        public const int OP_POINT1 = 1;
        public const int OP_POINT2 = 2;
        public const int OP_POINT3 = 3;
        /// <summary>
        /// The window states reuse the values 0 and 1 of the first two point states.
        /// </summary>
        public const int OP_WINDOWPOINT0 = 0;
        public const int OP_WINDOWPOINT1 = 1;

        public Tool()
        {
            // With state and state count both zero, IsDone reports true right after construction;
            // SetStateCount in this class does nothing.
            m_State = 0;
            m_StateCount = 0;
            m_Aborted = false;
            m_ShowDialog = true;
            m_NumCopies = 0;
            m_ScaleX = m_ScaleY = 0.0;
            m_RotAng = 0.0;
            m_MakeCopy = true;

            m_RubberList = new EntList();
            m_RubberLine = null;
            m_RubberMatrix = new Matrix();
        }

        #region Messaging
        public virtual void ToolMessage(string s)
        {
            MessageBox.Show(s);
        }
        #endregion

        public virtual int GetID()
        {
            return 0;
        }

        public virtual bool HasRubber()
        {
            if (GetRubberList().Count > 0 || GetRubberLine() != null)
            {
                return true;
            }
            else
            {
                return false;
            }
        }

        public virtual bool ValidInPreviewMode()
        {
            return false;
        }

        public virtual EntList GetRubberList()
        {
            return m_RubberList;
        }

        public virtual Entity GetRubberLine()
        {
            return m_RubberLine;
        }

        public virtual Matrix GetRubberMatrix()
        {
            return m_RubberMatrix;
        }

        public virtual void Init(ref DBase DB)
        {
            return;
        }

        #region ShowDialog member functions

        public bool ShowDialog()
        {
            return m_ShowDialog;
        }

        public void ShowDialog(bool b)
        {
            m_ShowDialog = b;
        }

        #endregion

        #region Merge member functions

        public void SetNumCopies(int copies)
        {
            m_NumCopies = copies;
        }

        public void SetScale(double X, double Y)
        {
            m_ScaleX = X;
            m_ScaleY = Y;
        }

        public void SetRotation(double Ang)
        {
            m_RotAng = Ang;
        }

        public void SetMakeCopy(bool makeCopy)
        {
            m_MakeCopy = makeCopy;
        }

        #endregion

        public virtual void DoIt(ref DBase DB, int flag)
        {

        }

        public virtual bool WantLButtonUp()
        {
            return false;
        }

        public virtual void OnLButtonDown(Point2D p, ref DBase DB)
        {
        }

        /// <summary>
        /// By default a right click acts as a left click, and so does a left release below.
        /// </summary>
        public virtual void OnRButtonDown(Point2D p, ref DBase DB)
        {
            OnLButtonDown(p, ref DB);
        }

        public virtual void OnLButtonUp(Point2D p, ref DBase DB)
        {
            OnLButtonDown(p, ref DB);
        }

        public virtual void OnMouseMove(Point2D p, ref DBase DB)
        {
        }

        public virtual bool IsNested()
        {
            return false;
        }

        public virtual bool IsSnap()
        {
            return false;
        }

        public virtual bool GetSnapPoint(out Point2D ComputeSnapPoint)
        {
            Point2D pt = new Point2D(0.0, 0.0);
            ComputeSnapPoint = pt;
            return false;
        }

        public virtual String GetToolMessage()
        {
            return "";
        }

        public virtual bool IsPointState()
        {
            return true;
        }

        // Return true if AutoSnapOn at CalcSnap() should be accepted at current state:
        // (in general all states that are in continuous point modes have to return that as those points relate to existing geometry)
        public virtual bool IsAutoSnapOkayState()
        {
            return false;
        }

        // Return true if the state has been set by a angle/polar tracking input and mode is enabled
        public virtual bool IsTrapAngleOkayState()
        {
            return false;
        }

        public virtual bool IsOrthoState()
        {
            // Ortho applies once the first point has been taken, that is from state 1 on.
            return (m_State > 0) ? true : false;
        }

        public virtual void Complete(ref DBase DB)
        {
        }

        public virtual void OnClose(ref DBase DB)
        {
        }

        public void IAmDone()
        {
            IAmDone("");
        }

        /// <summary>
        /// Pushes the state one past the count, so IsDone holds whatever state the tool was in. A
        /// non-empty text is shown first.
        /// </summary>
        public void IAmDone(String text)
        {
            if (!String.IsNullOrEmpty(text))
            {
                MessageBox.Show(text);
            }
            m_State = m_StateCount + 1;
        }

        public bool IsDone()
        {
            return (m_State >= m_StateCount) ? true : false;
        }

        public int GetState()
        {
            return m_State;
        }

        /// <summary>
        /// Returns the state before the increment: for example 0 on the first call, leaving m_State
        /// at 1.
        /// </summary>
        public int IncState()
        {
            int temp = m_State;
            m_State++;
            return temp;
        }

        public virtual bool CalcSnapPoint(Point2D p, out Point2D calcPt, ref DBase DB)
        {
            calcPt = null;
            return false;
        }

        public virtual void AddRubber(ref Entity e, ref DBase DB)
        {
            m_RubberList.Add(ref e);
        }

        public virtual void RemoveRubber(ref Entity e, ref DBase DB)
        {
            m_RubberList.Remove(ref e);
        }

        /// <summary>
        /// Rebuilds the rubber list from identity clones of every selected, non-erased database
        /// entity, so the preview can move without touching the originals. Returns false when
        /// nothing qualifies.
        /// </summary>
        public bool CopySelectedToRubber(ref DBase DB)
        {
            m_RubberList = new EntList();
            Matrix Identity = new Matrix();
            Entity eTemp = null;
      
            for(int count = DB.m_EntList.GetCount(), i = 0;
                   i < count; i++)
                {
                    if((DB.m_EntList.Get(out eTemp,i) == true) && 
                       (!eTemp.IsErased()) &&
                       (eTemp.IsSelected()))
                        {
                        Entity e = eTemp.Clone(Identity);
                        m_RubberList.Add(ref e);
                        }
                }

            if(m_RubberList.Count == 0)
            {
                return false;
            }
            return true;
        }

        /// <summary>
        /// Adds four lines running from ll to the lower-right corner, to ur, to the upper-left
        /// corner and back to ll, in the current colour and layer. Fields e1 to e4 hold them
        /// because AddRubber takes its entity by ref.
        /// </summary>
        public virtual void AddRubberRect(Point2D ll, Point2D ur, ref DBase DB)
        {
            // Create rubber entities
            Line2D l1 = new Line2D();
            l1.SetPoint(0, new Point2D(ll.x, ll.y));
            l1.SetPoint(1, new Point2D(ur.x, ll.y));
            l1.SetColor(DB.GetCurrentColor());
            l1.SetLayer(DB.GetCurrentLayer());
            e1 = l1;
            AddRubber(ref e1, ref DB);

            Line2D l2 = new Line2D();
            l2.SetPoint(0, new Point2D(ur.x, ll.y));
            l2.SetPoint(1, new Point2D(ur.x, ur.y));
            l2.SetColor(DB.GetCurrentColor());
            l2.SetLayer(DB.GetCurrentLayer());
            e2 = l2;
            AddRubber(ref e2, ref DB);

            Line2D l3 = new Line2D();
            l3.SetPoint(0, new Point2D(ur.x, ur.y));
            l3.SetPoint(1, new Point2D(ll.x, ur.y));
            l3.SetColor(DB.GetCurrentColor());
            l3.SetLayer(DB.GetCurrentLayer());
            e3 = l3;
            AddRubber(ref e3, ref DB);

            Line2D l4 = new Line2D();
            l4.SetPoint(0, new Point2D(ll.x, ur.y));
            l4.SetPoint(1, new Point2D(ll.x, ll.y));
            l4.SetColor(DB.GetCurrentColor());
            l4.SetLayer(DB.GetCurrentLayer());
            e4 = l4;
            AddRubber(ref e4, ref DB);
        }

        public virtual void UpdateRubberRect(Point2D ll, Point2D ur, ref DBase DB)
        {
            // Clears the whole rubber list before rebuilding the rectangle, not just the four
            // rectangle lines.
            m_RubberList.Clear();
            AddRubberRect(ll, ur, ref DB);
        }

        public virtual void CompleteAddTool(ref DBase DB)
        {
            DB.m_UndoMgr.InitUndo(0, ref DB);

            for(int count = m_RubberList.GetCount(), i = 0; i < count; i++)
            {
                Entity e;
                if(m_RubberList.Get(out e,i) == true)
                {
                    // Current settings are applied before the matrix. For Text2D,
                    // ApplyCurrentSettings replaces the angle, so the reverse order would lose the
                    // rotation that ApplyMatrix adds.
                    e.ApplyCurrentSettings(ref DB);

                    e.ApplyMatrix(m_RubberMatrix);
                    DB.AddNewUndo(ref e);
                }
            }

            // Clearing the list, resetting the matrix and dropping the line leave the tool ready
            // for its next entity.
            m_RubberList.Clear();
            m_RubberMatrix.Reset();
            m_RubberLine = null;
        }


        public virtual void CompleteAddToolKeepEntitySettings(ref DBase DB)
        {
            DB.m_UndoMgr.InitUndo(0, ref DB);

            for (int count = m_RubberList.GetCount(), i = 0; i < count; i++)
            {
                Entity e;
                if (m_RubberList.Get(out e, i) == true)
                {
                    e.ApplyMatrix(m_RubberMatrix);
                    DB.AddNewUndo(ref e);
                }
            }

            m_RubberList.Clear();
            m_RubberMatrix.Reset();
            m_RubberLine = null;
        }

        public virtual void CompleteModifyTool(ref DBase DB, ref EntList Selected)
        {
            CompleteModifyTool(ref DB, ref Selected, false);
        }

        public virtual void CompleteModifyTool(ref DBase DB, ref EntList Selected, bool KeepSelected)
        {
            DB.m_UndoMgr.InitUndo(2, ref DB);
            // The selected originals are marked in the undo record, then the transformed rubber
            // copies are added as new entities. With KeepSelected, the new copies stay selected.
            DB.m_UndoMgr.MarkOriginalUndo(ref Selected, true);

            for(int count = m_RubberList.GetCount(), i = 0; i < count; i++)
            {
                Entity e;
                m_RubberList.Get(out e, i);
                e.ApplyMatrix(m_RubberMatrix);
                DB.AddNewUndo(ref e);
                if (KeepSelected)
                {
                    e.SetSelected(true);
                }
            }

            m_RubberList.Clear();
            m_RubberMatrix.Reset();
            m_RubberLine = null;
        }

        /// <summary>
        /// Transforms the selected entities in place, records no undo and leaves the rubber state
        /// as it is.
        /// </summary>
        public virtual void CompleteModifyToolNoUndo(ref DBase DB, ref EntList Selected)
        {
            for (int count = Selected.GetCount(), i = 0; i < count; i++)
            {
                Entity e;
                Selected.Get(out e, i);

                e.ApplyMatrix(m_RubberMatrix);
            }
        }

        /// <summary>
        /// Only marks the selected entities in the undo record; nothing new is added.
        /// </summary>
        public virtual void CompleteEraseTool(ref DBase DB, ref EntList Selected)
        {
            DB.m_UndoMgr.InitUndo(1, ref DB);
            DB.m_UndoMgr.MarkOriginalUndo(ref Selected, true);
            
            m_RubberList.Clear();
            m_RubberMatrix.Reset();
            m_RubberLine = null;
        }

        public virtual bool OnAbort(ref DBase DB)
        {
            return true;
        }

        /// <summary>
        /// Drops the rubber entities and line but keeps the rubber matrix.
        /// </summary>
        public void Abort(ref DBase DB)
        {
            m_Aborted = true;
            ClearRubberList(ref DB);
        }

        public bool IsAborted()
        {
            return m_Aborted;
        }

        public virtual void ClearRubberList(ref DBase DB)
        {
            m_RubberList.Clear();
            m_RubberLine = null;
        }

        public void NewRubberLine(Point2D p0, Point2D p1, ref DBase DB)
        {
            m_RubberLine = new Line2D();
            m_RubberLine.SetPoint(0, p0);
            m_RubberLine.SetPoint(1, p1);
        }

        /// <summary>
        /// Requires an earlier NewRubberLine; with no rubber line this dereferences null.
        /// </summary>
        public void UpdateRubberLine(Point2D p, ref DBase DB)
        {
            m_RubberLine.SetPoint(1, p);
        }

        public virtual void ClearRubberLine(ref DBase DB)
        {
            m_RubberLine = null;
        }

        public virtual void SetStateCount(int c)
        {
        }

        /// <summary>
        /// Reports completion to the tool manager under this tool's ID.
        /// </summary>
        public virtual void Terminate(ref DBase DB)
        {
            int type = GetID();
            DB.m_ToolMgr.FireOnToolComplete(ref DB, type);
        }

        public virtual Cursor GetCursor(Point2D p)
        {
            if (m_CursorType == 0)
            {
                return Cursors.Default;
            }
            else if (m_CursorType == 1)
            {
                return Cursors.Cross;
            }

            return Cursors.Default;
        }

        protected EntList m_RubberList;
        protected Entity m_RubberLine;
        protected Matrix m_RubberMatrix;

        /// <summary>
        /// These hold the four rectangle lines across the AddRubber calls.
        /// </summary>
        private Entity e1;
        private Entity e2;
        private Entity e3;
        private Entity e4;

        public int m_State;
        public int m_StateCount;
        public bool m_Aborted;
        public bool m_ShowDialog;
        public int m_NumCopies;
        public double m_ScaleX;
        public double m_ScaleY;
        public double m_RotAng;
        public bool m_MakeCopy;

    }
}
