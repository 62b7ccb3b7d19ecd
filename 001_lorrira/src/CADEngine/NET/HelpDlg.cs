using System;
using System.Drawing;
using System.Windows.Forms;

namespace CADEngine.NET
{
	/// <summary>
	/// Shows the print help page (an HTML file) next to the print dialog.
	/// </summary>
	public class HelpDlg : Form
	{
		private WebBrowser m_Browser;

		public HelpDlg()
		{
			this.Text = "Print Help";
			this.ClientSize = new Size(600, 500);
			this.m_Browser = new WebBrowser();
			this.m_Browser.Dock = DockStyle.Fill;
			this.Controls.Add(this.m_Browser);
		}

		public void DoIt(string filename)
		{
			if (!string.IsNullOrEmpty(filename))
			{
				this.m_Browser.Navigate(filename);
			}
		}
	}
}
