/*
 * A fixed-size modal form with two text boxes for the X and Y scale factors, each starting at 1.0.
 * OK and Cancel close it with their dialog result, and Enter and Escape press them. The caller
 * then reads both factors through GetScaleX and GetScaleY, which parse the box text on each call.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace CADEngine.NET
{
	/// <summary>
	/// Asks the scale tool for the X and Y scale factors.
	/// </summary>
	public class ScaleDlg : Form
	{
		private TextBox m_ScaleX;
		private TextBox m_ScaleY;

		public ScaleDlg()
		{
			this.Text = "Scale";
			this.FormBorderStyle = FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.StartPosition = FormStartPosition.CenterParent;
			this.ClientSize = new Size(220, 115);

			Label labelX = new Label();
			labelX.Text = "Scale X:";
			labelX.SetBounds(10, 14, 80, 20);
			this.m_ScaleX = new TextBox();
			this.m_ScaleX.Text = "1.0";
			this.m_ScaleX.SetBounds(100, 10, 105, 20);
			Label labelY = new Label();
			labelY.Text = "Scale Y:";
			labelY.SetBounds(10, 44, 80, 20);
			this.m_ScaleY = new TextBox();
			this.m_ScaleY.Text = "1.0";
			this.m_ScaleY.SetBounds(100, 40, 105, 20);

			Button ok = new Button();
			ok.Text = "OK";
			ok.DialogResult = DialogResult.OK;
			ok.SetBounds(40, 80, 75, 25);
			Button cancel = new Button();
			cancel.Text = "Cancel";
			cancel.DialogResult = DialogResult.Cancel;
			cancel.SetBounds(125, 80, 75, 25);

			this.Controls.AddRange(new Control[] { labelX, this.m_ScaleX, labelY, this.m_ScaleY, ok, cancel });
			this.AcceptButton = ok;
			this.CancelButton = cancel;
		}

		public double GetScaleX()
		{
			return ParseScale(this.m_ScaleX.Text);
		}

		public double GetScaleY()
		{
			return ParseScale(this.m_ScaleY.Text);
		}

		// text that is no number leaves the size as it is
		private static double ParseScale(string text)
		{
			double d;
			// The current culture decides the decimal sign, so in a culture with a decimal comma
			// the user types 1,5 for one and a half.
			if (double.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, out d))
				return d;
			// Empty or non-numeric text such as "abc" gives 1.0, while zero or negative numbers
			// are returned as typed.
			return 1.0;
		}
	}
}
