/*
 * Hands a user-defined tool's events to the host through the tool manager's events. The state
 * count is 2 unless the host changes it during the init event, and each click advances the state
 * before passing the raw x and y to the host. No prompt text comes from this class.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolUser
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolUser : Tool
	{
		public ToolUser()
		{
			m_State = 0;
			m_DB = null;
			m_StateCount = 2; // member of base class
		}

		//----------------------------------------------------------------------------
		public override void SetStateCount(int c)
		{
			m_StateCount = c;
		}
		//----------------------------------------------------------------------------
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			// The database is kept so later calls have it without a parameter.
			m_DB = DB;
			m_DB.m_ToolMgr.FireOnUserToolInit(ref DB); // will call setstatecount(int)
		}

		public override int GetID()
		{
			return 2248;
		}
		//----------------------------------------------------------------------------
		public override bool IsPointState()
		{
			return (m_State >= 0);
		}
		//----------------------------------------------------------------------------
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			// The state is advanced before the event fires, so a handler sees the state that
			// already includes this click.
			IncState();
			DB.m_ToolMgr.FireOnUserToolLButtonDown(ref DB, p.x, p.y);
		}  // OnLButtonDown

		//----------------------------------------------------------------------------
		public override string GetToolMessage()
		{
			string s = "";
			return s;
		}
		private DBase m_DB;
	}
}
