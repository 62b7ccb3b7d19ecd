/*
 * Places a named symbol insert at a clicked point. Until a name is given by SetData, mouse moves
 * show nothing. Once named, each move rebuilds a single preview insert at the cursor, and the
 * click commits it with CompleteAddTool. SetData can also place the insert at once when it is
 * given a point.
 */
using System;

namespace lorrira
{
	//----------------------------------------------------------------------------
	// ToolSymbol
	//----------------------------------------------------------------------------
	[Serializable()]
	public class ToolSymbol : Tool
	{



		public ToolSymbol()
		{
			// A null name is the signal that OnMouseMove should draw no preview.
			m_Name = null;
		}

		//-----------------------------------------------------------------------
		public override void Init(ref DBase DB)
		{
			m_State = 0; // member of base class
			m_StateCount = 1; // member of base class
			m_p0 = new Point2D();
		}

		public override int GetID()
		{
			return 2182;
		}

		//-----------------------------------------------------------------------
		public override bool ValidInPreviewMode()
		{
			return true;
		}
		//-----------------------------------------------------------------------
		public void SetData(string Name, Point2D p, ref DBase DB)
		{
			m_Name = Name;
			// With a null point only the name is recorded, and placement waits for a real click.
			if (p != null)
			{
				OnLButtonDown( p, ref DB);
			}
		}
		//-----------------------------------------------------------------------
		public void AddSymbol(ref DBase DB)
		{
			// The rubber list is cleared first, so repeated mouse moves keep exactly one preview
			// insert and not a trail of them.
			m_RubberList.Clear();
			Entity i1 = new Insert2D();
			((Insert2D)i1).SetName(m_Name);

			// Point 0 of the insert is its placement point. It takes the current colour and layer
			// of the database at the moment it is built.
			i1.SetPoint(0, m_p0);

			i1.SetColor(DB.GetCurrentColor());
			i1.SetLayer(DB.GetCurrentLayer());
			AddRubber(ref i1, ref DB);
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
				m_p0 = p;
				// The insert is rebuilt at the click point before CompleteAddTool, so the
				// committed symbol sits exactly where the user clicked.
				AddSymbol(ref DB);
				CompleteAddTool(ref DB);
				break;
			} // switch
		}  // OnLButtonDown

		public override void OnMouseMove(Point2D p, ref DBase DB)
		{
			// Without a name there is nothing to preview, so moves are ignored.
			if (m_Name != null)
			{
				m_p0 = p;
				AddSymbol(ref DB);
			}
		}
		//-----------------------------------------------------------------------
		public override string GetToolMessage()
		{
			string s = "";
			switch (m_State)
			{
			case OP_POINT0:
				s = "Symbol: Enter placement >";
				break;
			}
			return s;
		}

		private string m_Name;
		private Point2D m_p0;
	} // ToolSymbol
}
