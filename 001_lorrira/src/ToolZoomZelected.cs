/*
 * Zooms to the bounds of the selected objects as soon as the tool starts, with no clicks. The
 * bounds are enlarged with Expand(1.05) before the current zoom is saved and the pipeline window
 * is set to their corners.
 */
using System;


namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolZoomZelected
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolZoomZelected : Tool
	{
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			EntList ZelectedList = null;
			DB.m_SelMgr.GetSelectedList(ref DB, out ZelectedList);
			BRect2D ZelectedBounds = ZelectedList.GetBounds(ref DB);
			// When the bounds are not valid, neither the saved zoom nor the view is changed.
			if (ZelectedBounds.IsValid())
			{
				ZelectedBounds.Expand(1.05);
				// The current zoom is saved only when a new window is about to be set.
				DB.m_ToolMgr.SaveCurrentZoom(ref DB);
				DB.m_Pipeline.SetRealWorldWindow(ZelectedBounds.LL(), ZelectedBounds.UR(), false);
			}

		}

		public override int GetID()
		{
			return 2277;
		}

		//-----------------------------------------------------------------------
		public override bool ValidInPreviewMode()
		{
			return true;
		}
		//-----------------------------------------------------------------------
		public override bool IsNested()
		{
			return true;
		}
	}

}
