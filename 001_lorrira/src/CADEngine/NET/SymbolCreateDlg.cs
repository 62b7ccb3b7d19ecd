/*
 * A fixed-size modal form that asks for a symbol name and whether the selection is replaced by the
 * new symbol, with the replace box checked at first. The controls are protected so that a derived
 * dialog can add its own and move the OK and Cancel buttons. The caller reads the choices through
 * GetName and GetReplace after the dialog closes.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace CADEngine.NET
{
	/// <summary>
	/// Asks the symbol create tool for the symbol's name and whether the selection is replaced by
	/// the new symbol.
	/// </summary>
	public class SymbolCreateDlg : Form
	{
		protected TextBox m_Name;
		protected CheckBox m_Replace;
		protected Button m_OK;
		protected Button m_Cancel;

		public SymbolCreateDlg()
		{
			this.Text = "Create Symbol";
			this.FormBorderStyle = FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.StartPosition = FormStartPosition.CenterParent;
			this.ClientSize = new Size(280, 115);

			Label label = new Label();
			label.Text = "Symbol name:";
			label.SetBounds(10, 14, 85, 20);
			this.m_Name = new TextBox();
			this.m_Name.SetBounds(100, 10, 170, 20);
			this.m_Replace = new CheckBox();
			this.m_Replace.Text = "Replace selected objects";
			this.m_Replace.Checked = true;
			this.m_Replace.SetBounds(10, 40, 260, 20);

			this.m_OK = new Button();
			this.m_OK.Text = "OK";
			this.m_OK.DialogResult = DialogResult.OK;
			this.m_OK.SetBounds(110, 80, 75, 25);
			this.m_Cancel = new Button();
			this.m_Cancel.Text = "Cancel";
			this.m_Cancel.DialogResult = DialogResult.Cancel;
			this.m_Cancel.SetBounds(195, 80, 75, 25);

			this.Controls.AddRange(new Control[] { label, this.m_Name, this.m_Replace, this.m_OK, this.m_Cancel });
			this.AcceptButton = this.m_OK;
			this.CancelButton = this.m_Cancel;
		}

		public string GetName()
		{
			// Only the ends are trimmed, so a name of nothing but spaces comes back as an empty
			// string; this method does not check for empty or taken names.
			return this.m_Name.Text.Trim();
		}

		public bool GetReplace()
		{
			return this.m_Replace.Checked;
		}
	}
}
