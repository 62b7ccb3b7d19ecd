/*
 * Extends an entity toward a target in two clicks. The first pick is limited to the two kind codes
 * in kindSet, and a miss steps m_State back. At the second pick, a found entity must be one of
 * four accepted kinds or the pick is repeated. When nothing is found, the extension is computed
 * with a null target and only the pick point. A true, non-null result replaces the original in one
 * undo step. ToolMessage is overridden empty, so none of the messages are displayed.
 */
using System;

namespace lorrira {
    [Serializable]
    public class ToolExtend : Tool
    {
		Entity ObjectToExtend;
		Point2D m_pick0;
		Point2D m_pick1;

		public ToolExtend()
		{
			ObjectToExtend = null;
			m_pick0 = new Point2D();
            m_pick1 = new Point2D();
        }

		public override void ToolMessage(String s)
		{
		}

		public override void Init(ref DBase DB)
        {
            m_State = 0;
            m_StateCount = 2;
        }

        public override int GetID() {
            return 2072;
        }

		public override bool IsPointState()
		{
			return m_State >= 0;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int state = IncState();
            switch (state)
            {
                case 0:
                    m_pick0 = new Point2D(p);
                    KindSet kindSet = new KindSet();
                    kindSet.Add(1);
                    kindSet.Add(8);

                    // The empty branch is the success case: ObjectToExtend is kept and the state
                    // stays advanced. Only a miss steps m_State back for another pick.
                    if (DB.FindObject(kindSet, p, out ObjectToExtend))
                    {
                    }
                    else
                    {
                        ToolMessage("Line or Arc not found, pick again.");
                        m_State--;
                    }
                    break;
                case 1:
                    m_pick1 = new Point2D(p);
                    Entity otherObject;

                    if (DB.FindObject(p, out otherObject))
                    {
                        if (otherObject.GetKind() == 1
                            || otherObject.GetKind() == 8
                            || otherObject.GetKind() == 3
                            || otherObject.GetKind() == 102)
                        {
                            Entity resultEntity = null;
                            // Both entities and both pick points are passed. A false return, or a
                            // true one with a null result, leaves the drawing unchanged. Unlike a
                            // wrong target kind, these cases do not step m_State back.
                            if (GeomUtils.ExtendEntity(ObjectToExtend, m_pick0, otherObject, m_pick1, out resultEntity))
                            {
                                if (!(resultEntity is null))
                                {
                                    DB.InitUndo(2);
                                    DB.MarkOriginalUndo(ref ObjectToExtend, true);
                                    DB.AddNewUndo(ref resultEntity);
                                }
                                else
                                {
                                    ToolMessage("Error in extend computation core.");
                                }
                            }
                            else
                            {
                                ToolMessage("Extend could not be computed.");
                            }
                        }
                        else
                        {
                            ToolMessage("Target object must be a line, arc, or circle - pick again.");
                            m_State--;
                        }
                    }
                    else
                    {
                        Entity resultEntity = null;
                        otherObject = null;
                        // With no entity under the second pick, otherObject is set to null and
                        // ExtendEntity gets only m_pick1 to aim at. A false return here issues no
                        // message at all.
                        if (GeomUtils.ExtendEntity(ObjectToExtend, m_pick0, otherObject, m_pick1, out resultEntity))
                        {
                            if (!(resultEntity is null))
                            {
                                DB.InitUndo(2);
                                DB.MarkOriginalUndo(ref ObjectToExtend, true);
                                DB.AddNewUndo(ref resultEntity);
                            }
                            else
                            {
                                ToolMessage("Extend could not be computed.");
                            }
                        }
                    }
                    break;
            }
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
		}

		public override string GetToolMessage()
		{
			string message = "";
			switch (m_State)
			{
				case 0:
					message = "Extend : Pick object to extend >";
					break;
				case 1:
					message = "Extend : Pick target object >";
					break;
			};
			return message;
		}
	};
}
