/*
 * Zooms to show the whole drawing as soon as the tool starts. With a state count of 0, no clicks
 * are taken. The tool is nested and allowed in preview mode.
 */
using System;
namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolZoomAll
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolZoomAll : Tool
	{
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			// All the work is done here through the tool manager, since the tool has no click
			// states.
			DB.m_ToolMgr.ZoomAllTool(ref DB);
		}

		public override int GetID()
		{
			return 2270;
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
