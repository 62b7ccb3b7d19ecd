using System;
using System.IO;
using System.Windows.Forms;

namespace lorrira
{
	/// <summary>
	/// Puts the selection on the clipboard as a LAS drawing (the bytes SaveLASSelected writes,
	/// symbol definitions included) under the format name LAS, so LoadLAS reads it back.
	/// </summary>
	[Serializable] public class ToolCBCopy : Tool
	{
		public const string CLIPBOARD_FORMAT = "LAS";

		protected EntList m_Selected;

		public override void Init(ref DBase DB)
		{
			m_State = 0;
			m_StateCount = 0;
			DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
			if (m_Selected.Count == 0)
			{
				IAmDone("No Objects are Selected");
				return;
			}
			string FileName = Path.GetTempFileName();
			try
			{
				LASFormat.SaveLASSelected(ref DB, FileName);
				DataObject Data = new DataObject();
				Data.SetData(CLIPBOARD_FORMAT, new MemoryStream(File.ReadAllBytes(FileName)));
				Clipboard.SetDataObject(Data, true);
			}
			finally
			{
				File.Delete(FileName);
			}
		}

		public override int GetID()
		{
			return 2037;
		}
	}

	/// <summary>
	/// Copies the selection to the clipboard as ToolCBCopy does, then erases it in one undo step.
	/// </summary>
	[Serializable] public class ToolCBCut : ToolCBCopy
	{
		public override void Init(ref DBase DB)
		{
			base.Init(ref DB);
			if (m_Selected.Count > 0)
			{
				CompleteEraseTool(ref DB, ref m_Selected);
			}
		}

		public override int GetID()
		{
			return 2036;
		}
	}
}
