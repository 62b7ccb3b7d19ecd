/*
 * Explodes the whole selection during Init, with no clicks. Each selected entity is exploded with
 * one shared fresh Matrix, entities that yield pieces are gathered along with their pieces, and
 * the selection is cleared at the end.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolExplode : Tool
    {
        public ToolExplode()
        {
        }

        public override int GetID() {
            return 2071;
        }

        public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 0;
            EntList selList = null;
            DB.m_SelMgr.GetSelectedList(ref DB, out selList);
            if (selList.Count == 0)
            {
                IAmDone("No Objects are Selected");
                return;
            }

            EntList originalEntList = new EntList();
            EntList explodedEntList = new EntList();

            Matrix matrix = new Matrix();

            for (var i = 0; i < selList.Count; i++)
            {
                Entity entity = selList[i];
                EntList explodedList = null;
                entity.Explode(ref DB, out explodedList, matrix);
                // An entity whose explode yields nothing stays as it is and is left out of the
                // undo record.
                if (explodedList.Count > 0)
                {
                    originalEntList.Add(ref entity);
                    explodedEntList.AddList(ref explodedList);
                }
            }

            // One undo step covers every exploded entity, with all originals marked and all pieces
            // added together. Nothing is recorded when no entity exploded.
            if (originalEntList.Count > 0)
            {
                DB.m_UndoMgr.InitUndo(2, ref DB);
                DB.m_UndoMgr.MarkOriginalUndo(ref originalEntList, true);
                DB.m_UndoMgr.AddNewUndo(ref explodedEntList, ref DB);
            }
            DB.m_SelMgr.ClearSelection(ref DB);
        }
    };
}
