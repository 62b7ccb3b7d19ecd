using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolGroup
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolGroup : Tool
	{
		/// <summary>
		/// Gathers the selection into one symbol insert, as Symbol Create with replace does: the
		/// definition takes the first free name of GROUP, GROUP-1, GROUP-2 ... and its reference
		/// point is the lower left of the selection's bounds, where the insert is placed.
		/// </summary>
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			EntList Selected = null;
			DB.m_SelMgr.GetSelectedList(ref DB, out Selected);
			if (Selected.Count == 0)
			{
				IAmDone("No Objects are Selected");
				return;
			}
			string Name = DB.m_SymDefs.ComputeUniqueDefName("GROUP");
			DB.m_ToolMgr.SymbolCreate(ref DB, Name, Selected.GetBounds(ref DB).LL());
		}

		public override int GetID()
		{
			return 2100;
		}
	}
}
