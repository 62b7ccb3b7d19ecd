/*
 * Turns the current selection into a named symbol definition. Init asks for a name and a replace
 * option through a dialog, while SetData supplies them directly and fires the click itself. On the
 * click the selection is stored as a symbol definition at a reference point. With replace set, an
 * insert of the new symbol is added and the originals are erased; otherwise the selection is
 * simply cleared.
 */
using System;
using System.Windows.Forms;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolSymbolCreate
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolSymbolCreate : Tool
	{

		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 1; // member of base class
			// With nothing selected the tool ends at once, before any dialog is shown.
			if ( ! DB.IsAnythingSelected() )
			{
				IAmDone("No Objects are Selected");
				return;
			}
			using (CADEngine.NET.SymbolCreateDlg dlg = new CADEngine.NET.SymbolCreateDlg())
			{
				if (dlg.ShowDialog() == DialogResult.OK)
				{
					m_Name = dlg.GetName();
					m_Replace = dlg.GetReplace();
				}
				else
				{
					// Cancelling the dialog ends the tool, leaving the name unset.
					IAmDone( );
				}
			}
		}

		public override int GetID()
		{
			return 2234;
		}

		//-----------------------------------------------------------------------
		public void SetData(ref DBase DB, string Name, Point2D p, bool Replace)
		{
			// This path skips the dialog but keeps the same selection check. The tool ends right
			// after the single click it performs.
			if ( ! DB.IsAnythingSelected() )
			{
				IAmDone("No Objects are Selected");
				return;
			}
			m_Name = Name;
			m_Replace = Replace;
			OnLButtonDown( p, ref DB);
			IAmDone();
		}
		//-----------------------------------------------------------------------
		public override bool IsPointState()
		{
			return true;
		}
		//-----------------------------------------------------------------------
		public override void OnLButtonDown(Point2D p, ref DBase DB)
		{
			int NewState = IncState();
			switch (NewState)
			{
			default: // Should never get here
				break;
			case OP_POINT0:
				DB.m_SelMgr.GetSelectedList(ref DB, out m_Selected);
				// A null point falls back to the lower-left corner of DB.ComputeBounds() as the
				// reference point.
				if (p == null)
				{
					p = new Point2D(DB.ComputeBounds().LL());
				}
				// The definition is stored before any insert refers to the name, so the insert
				// created below can use it.
				DB.AddSymDef(m_Name, p, ref m_Selected, false);
				if (m_Replace)
				{
					Entity i1 = new Insert2D();
					((Insert2D)i1).SetName(m_Name);

					i1.SetPoint(0, p);

					i1.SetLayer(DB.GetCurrentLayer());
					AddRubber(ref i1, ref DB);
					// The add is completed before the erase, so the new insert is committed first
					// and only then are the selected originals removed.
					CompleteAddTool(ref DB);
					CompleteEraseTool(ref DB, ref m_Selected);
				}
				else
				{
					// Without replace the originals stay in the drawing, and only their selection
					// is dropped.
					DB.m_SelMgr.ClearSelection(ref DB);
				}
				break;
			} // switch
		}  // OnLButtonDown

		//-----------------------------------------------------------------------
		public override string GetToolMessage()
		{
			string s = "";
			switch (m_State)
			{
			case OP_POINT0:
				s = "Symbol Create: Enter reference point >";
				break;
			}
			return s;
		}

		public EntList m_Selected = null;
		public string m_Name;
		public bool m_Replace;
	} // ToolSymbolCreate
}
