/*
 * Offsets one entity by a fixed distance toward a picked side. The first click picks an entity
 * whose kind is one of the three codes in the set. The second click chooses the side, previewed on
 * mouse moves through the same ComputeEntities call, and the offset entities are added as new
 * entities.
 */
using System;

namespace lorrira {
	[Serializable]
	public class ToolFixedDistOffset : Tool {
		private Entity m_pE0;

		public override void Init(ref DBase DB)
		{
			m_pE0 = null;
			m_State = 0;
			m_StateCount = 2;
		}

		public override void ToolMessage(String s) { }

		public override int GetID() {
            return 0;
		}

		private void ComputeEntities(ref DBase DB, ref EntList R, Point2D p)
		{
			double dist = DB.m_Vars.m_FixedOffsetDist;
			// The distance is read from m_FixedOffsetDist on each call, and p is the side point.
			// The offset color, layer, line type and width are then applied to R, so the preview
			// and the final result get the same settings.
			GeomUtils.ComputeOffsetEntity(ref DB, ref R, m_pE0, true, dist, p);
			R.ApplyProperties(DB.m_Vars.m_OffsetColor, DB.m_Vars.m_OffsetLayer, DB.m_Vars.m_OffsetLineType, DB.m_Vars.m_OffsetLineWidth);
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int state = IncState();
			switch (state)
			{
				case 0:
					Point2D pp = new Point2D(p);
                    KindSet set = new KindSet();
                    set.Add(1);
                    set.Add(8);
                    set.Add(3);
                    if (DB.FindObject(set, p, out m_pE0))
					    {
					    	// test to be sure object is a line, arc or circle
					    	if (m_pE0.GetKind() != 1 && m_pE0.GetKind() != 8 && m_pE0.GetKind() != 3)
					    		{
					    		ToolMessage("Object must be a line, arc, or circle pick again.");
					    		m_State -= 1;
					    		}
					    	}
					else
					    	{
					    	ToolMessage("Object not found, pick again.");
					    	m_State -= 1;
					    	}
					return;
				case 1:
					EntList R = new EntList();
					ComputeEntities(ref DB, ref R, p);
					if (R.Count > 0)
					{
						// InitUndo(0) is used with no MarkOriginalUndo, so the picked entity stays
						// and only the offset entities are added. Nothing is recorded when the
						// offset yields no entities.
						DB.InitUndo(0);
						DB.AddNewUndo(ref R);
					}
					return;
			}
		}

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			if ((m_pE0 != null) && (m_State == 1))
				{
				m_RubberMatrix.Reset();
				m_RubberList.Clear();
				ComputeEntities(ref DB, ref m_RubberList, p);
				}
		}

		public override bool OnAbort(ref DBase DB)
		{
			if (!(m_pE0 is null))
            {
                m_pE0.SetErase(0);
            }
            return true;
        }

		public override string GetToolMessage()
		{
			String message = "";
			switch(m_State)
				{
				case 0:
					message = "Fixed Dist Offset Intersect : Pick Object >";
					break;
				case 1:
					message = "Offset Intersect : Pick Side >";
					break;
				}
			return message;
		}
	};



}
