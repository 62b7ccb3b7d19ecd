/*
 * Returns to the previously saved view when the tool starts, through the tool manager. A state
 * count of 0 means no clicks follow. The tool is nested and valid in preview mode.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolZoomPrevious
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolZoomPrevious : Tool
	{
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			// The whole action runs in Init, and no click states follow it.
			DB.m_ToolMgr.ZoomPreviousTool(ref DB);
		}

		public override int GetID()
		{
			return 2274;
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
