using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolObjectInfo
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolObjectInfo : Tool
	{
		/// <summary>
		/// Shows the object information dialog of the drawing's control; no clicks are needed.
		/// </summary>
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 0; // member of base class
			if (DB.m_CAD != null)
			{
				DB.m_CAD.ObjectInfo();
			}
		}

		public override int GetID()
		{
			return 2164;
		}
	}
}
