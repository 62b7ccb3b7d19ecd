/*
 * Zooms out once, at the moment the tool starts, through the tool manager. A state count of 0
 * means no clicks follow. The tool is nested and valid in preview mode.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolZoomOut
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolZoomOut : Tool
	{
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			// The zoom happens inside Init, so no mouse input is ever needed.
			DB.m_ToolMgr.ZoomOutTool(ref DB);
		}

		public override int GetID()
		{
			return 2272;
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
