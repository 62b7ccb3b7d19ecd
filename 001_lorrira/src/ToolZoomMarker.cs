using System;


namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolZoomMarker
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolZoomMarker : Tool
	{
		/// <summary>
		/// Zooms to the paper the print preview laid out (the Paper2D pages in DB.m_PaperA), grown
		/// by 5% as Zoom Selected does. With no pages laid out yet the view is left unchanged.
		/// </summary>
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			if (DB.m_PaperA == null)
				return;
			BRect2D PaperBounds = DB.m_PaperA.GetBounds(ref DB);
			if (PaperBounds.IsValid())
			{
				PaperBounds.Expand(1.05);
				// The current view is saved before it changes so that Zoom Previous can return to
				// it.
				DB.m_ToolMgr.SaveCurrentZoom(ref DB);
				DB.m_Pipeline.SetRealWorldWindow(PaperBounds.LL(), PaperBounds.UR(), false);
			}
		}

		public override int GetID()
		{
			return 2275;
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
