/*
 * Two erase tools. ToolErase needs no clicks: Init reads the current selection and passes the
 * whole list to CompleteEraseTool, or ends with a message when nothing is selected.
 * ToolEraseObject looks up the entity under each click and records it through the undo calls.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolErase : Tool {
		EntList m_Selected;

        public ToolErase()
        {
        }

        public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 0;
			DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
			if(m_Selected.Count == 0)
            {
                IAmDone("No Objects are Selected");
                return;
            }
			CompleteEraseTool(ref DB, ref m_Selected);
		}

        public override int GetID() {
            return 2070;
        }
	};

    [Serializable]
    public class ToolEraseObject : Tool
    {
		Point2D m_p0;             // start point
        
        public ToolEraseObject()
        {
            m_State = 0;
            m_StateCount = 1;
            m_CursorType = ObjectCursor.CrossHairSmall;
        }

        public override int GetID() {
            return 2070;
        }

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			if (IncState() == 0)
			{
				m_p0 = p;

                // added "state" change to obviate an extra click
                Entity e;
                FindAndEraseObject(p, ref DB, out e);
                // Setting the state back to 0 keeps the tool on its pick step, so the next click
                // picks another object instead of moving the tool on.
                m_State = 0; 
			}
		}


		public override string GetToolMessage()
		{
			return "Erase Object: Pick Object to Erase";
		}

		/// <summary>
		/// Returns false with e set to null when nothing lies at p. Otherwise it opens a one-step
		/// undo record, passes the found entity to MarkOriginalUndo with a false flag, and returns
		/// true.
		/// </summary>
		public bool FindAndEraseObject(Point2D p, ref DBase DB, out Entity e)
		{
			if (DB.FindObject(p, out e))
			{
				DB.InitUndo(1);
				DB.MarkOriginalUndo(ref e, false);
				return true;
			}
            e = null;
			return false;
		}
	};
}
