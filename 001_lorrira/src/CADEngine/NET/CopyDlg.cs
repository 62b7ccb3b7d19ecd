/*
 * A fixed-size modal form that asks for a whole number of copies. OK and Cancel close it with
 * their dialog result, and Enter and Escape press them; the caller reads the count through
 * GetCopies after the dialog closes.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace CADEngine.NET
{
	/// <summary>
	/// Asks the copy tool for the number of copies.
	/// </summary>
	public class CopyDlg : Form
	{
		private NumericUpDown m_Copies;

		public CopyDlg()
		{
			this.Text = "Copy";
			this.FormBorderStyle = FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.StartPosition = FormStartPosition.CenterParent;
			this.ClientSize = new Size(220, 90);

			Label label = new Label();
			label.Text = "Number of copies:";
			label.SetBounds(10, 14, 110, 20);
			this.m_Copies = new NumericUpDown();
			// Minimum and Maximum bound the spinner, so GetCopies returns 1 to 1000 and never zero
			// or a negative count.
			this.m_Copies.Minimum = 1;
			this.m_Copies.Maximum = 1000;
			this.m_Copies.Value = 1;
			this.m_Copies.SetBounds(125, 10, 80, 20);

			Button ok = new Button();
			ok.Text = "OK";
			ok.DialogResult = DialogResult.OK;
			ok.SetBounds(40, 55, 75, 25);
			Button cancel = new Button();
			cancel.Text = "Cancel";
			cancel.DialogResult = DialogResult.Cancel;
			cancel.SetBounds(125, 55, 75, 25);

			this.Controls.AddRange(new Control[] { label, this.m_Copies, ok, cancel });
			this.AcceptButton = ok;
			this.CancelButton = cancel;
		}

		public int GetCopies()
		{
			return (int)this.m_Copies.Value;
		}
	}
}
