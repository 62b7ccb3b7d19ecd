using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolZoomRedraw
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolZoomRedraw : Tool
	{
		/// <summary>
		/// No clicks are needed; the redraw runs at Init and can be used while another tool is
		/// active.
		/// </summary>
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			DB.m_ToolMgr.ZoomRedrawTool(ref DB);
		}

		public override int GetID()
		{
			return 2276;
		}

		//-----------------------------------------------------------------------
		public override bool ValidInPreviewMode()
		{
			return true;
		}
		//-----------------------------------------------------------------------
		// A redraw is no tool the user completes: it ends without ToolComplete, so a program's
		// own tool under way (its UserTool clicks) is not taken as finished.
		public override void Terminate(ref DBase DB)
		{
		}

		public override bool IsNested()
		{
			return true;
		}
	}
}
