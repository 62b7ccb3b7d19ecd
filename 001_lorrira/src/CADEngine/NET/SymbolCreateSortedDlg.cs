using System;
using System.Drawing;
using System.Windows.Forms;

namespace CADEngine.NET
{
	/// <summary>
	/// The symbol create dialog with the direction in which the sorted tool orders the selection.
	/// </summary>
	public class SymbolCreateSortedDlg : SymbolCreateDlg
	{
		private CheckBox m_Clockwise;

		public SymbolCreateSortedDlg()
		{
			this.Text = "Create Sorted Symbol";
			this.ClientSize = new Size(280, 140);
			this.m_Clockwise = new CheckBox();
			this.m_Clockwise.Text = "Clockwise";
			this.m_Clockwise.Checked = true;
			this.m_Clockwise.SetBounds(10, 65, 260, 20);
			this.Controls.Add(this.m_Clockwise);
			this.m_OK.Top = 105;
			this.m_Cancel.Top = 105;
		}

		public bool GetClockwise()
		{
			return this.m_Clockwise.Checked;
		}
	}
}
