using System;

namespace lorrira
{
	/// <summary>
	/// One-click tool that erases the guide (an entity on LayerMgr.GUIDES) nearest the click, in
	/// one undo step. Entities on other layers are not picked, even when nearer; a guide counts
	/// only while its layer is shown and within the pick tolerance in pixels.
	/// </summary>
	[Serializable] public class ToolDeleteGuideLine : Tool
	{
		public ToolDeleteGuideLine()
		{
			m_State = 0;
			m_StateCount = 1;
			m_CursorType = ObjectCursor.CrossHairSmall;
		}

		public override int GetID()
		{
			return 2056;
		}

		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			if (IncState() == 0)
			{
				Entity Guide = null;
				double MinDist = double.MaxValue;
				for (int i = 0; i < DB.m_EntList.GetCount(); i++)
				{
					Entity e = DB.m_EntList.Get(i);
					if (e.IsValid() && e.GetLayer() == LayerMgr.GUIDES && DB.LayerOK(e.GetLayer()))
					{
						double d = e.DistanceToPoint(ref DB, p);
						if (d < MinDist)
						{
							MinDist = d;
							Guide = e;
						}
					}
				}
				if (Guide != null && DB.m_Pipeline.WorldToScreen(MinDist) < DB.GetPixelSearchTolerance())
				{
					DB.InitUndo(DBase.OP_ERASE);
					DB.MarkOriginalUndo(ref Guide, false);
				}
			}
		}

		public override string GetToolMessage()
		{
			return "Delete Guide Line : Pick guide line to delete";
		}
	}
}
