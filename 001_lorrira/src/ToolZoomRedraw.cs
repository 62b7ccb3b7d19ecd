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
		public override bool IsNested()
		{
			return true;
		}
	}
}
