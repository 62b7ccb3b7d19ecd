using lorrira;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace CADEngine.NET
{
	public partial class PrintDlg
	{
		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.components = new Container();
			ComponentResourceManager resources = new ComponentResourceManager(typeof(PrintDlg));
			this.toolStrip1 = new ToolStrip();
			this.ComboBox1 = new ToolStripComboBox();
			this.ComboBox2 = new ToolStripComboBox();
			this.RotateButton = new ToolStripButton();
			this.MirrorXButton = new ToolStripButton();
			this.MirrorYButton = new ToolStripButton();
			this.toolStripSeparator1 = new ToolStripSeparator();
			this.AllBlackButton = new ToolStripButton();
			this.ComboBox3 = new ToolStripComboBox();
			this.toolStripSeparator2 = new ToolStripSeparator();
			this.SetupButton = new ToolStripButton();
			this.toolStripSeparator3 = new ToolStripSeparator();
			this.PrintButton = new ToolStripButton();
			this.toolStripButton1 = new ToolStripButton();
			this.CloseButton = new ToolStripButton();
			this.toolStripButton2 = new ToolStripButton();
			this.timer1 = new Timer(this.components);
			this.pictureBox1 = new PictureBox();
			this.toolStripSeparator4 = new ToolStripSeparator();
			this.toolStripSeparator5 = new ToolStripSeparator();
			this.toolStripSeparator6 = new ToolStripSeparator();
			this.toolStripSeparator7 = new ToolStripSeparator();
			this.toolStrip1.SuspendLayout();
			((ISupportInitialize)this.pictureBox1).BeginInit();
			base.SuspendLayout();
			this.toolStrip1.Font = new System.Drawing.Font("Verdana", 9.75f);
			this.toolStrip1.ImageScalingSize = new Size(24, 24);
			this.toolStrip1.Items.AddRange(new ToolStripItem[]
			{
				this.ComboBox1,
				this.toolStripSeparator6,
				this.ComboBox2,
				this.toolStripSeparator5,
				this.RotateButton,
				this.MirrorXButton,
				this.MirrorYButton,
				this.toolStripSeparator1,
				this.AllBlackButton,
				this.toolStripSeparator4,
				this.ComboBox3,
				this.toolStripSeparator2,
				this.SetupButton,
				this.toolStripSeparator3,
				this.PrintButton,
				this.toolStripButton1,
				this.CloseButton,
				this.toolStripSeparator7,
				this.toolStripButton2
			});
			this.toolStrip1.Location = new Point(0, 0);
			this.toolStrip1.Name = "toolStrip1";
			this.toolStrip1.Size = new Size(1337, 31);
			this.toolStrip1.TabIndex = 0;
			this.toolStrip1.Text = "toolStrip1";
			this.ComboBox1.Font = new System.Drawing.Font("Verdana", 10f);
			this.ComboBox1.Items.AddRange(new object[]
			{
				"Full Scale",
				"Half Scale",
				"Quarter Scale",
				"Fit to Paper"
			});
			this.ComboBox1.Name = "ComboBox1";
			this.ComboBox1.Size = new Size(121, 31);
			this.ComboBox1.SelectedIndexChanged += new EventHandler(this.ComboBox1_SelectedIndexChanged);
			this.ComboBox2.Font = new System.Drawing.Font("Verdana", 10f);
			this.ComboBox2.Items.AddRange(new object[]
			{
				"Select Page",
				"Select Pattern"
			});
			this.ComboBox2.Name = "ComboBox2";
			this.ComboBox2.Size = new Size(121, 31);
			this.ComboBox2.SelectedIndexChanged += new EventHandler(this.ComboBox2_SelectedIndexChanged);
			this.RotateButton.Font = new System.Drawing.Font("Verdana", 10f);
			this.RotateButton.Image = (Image)resources.GetObject("RotateButton.Image");
			this.RotateButton.ImageScaling = ToolStripItemImageScaling.None;
			this.RotateButton.ImageTransparentColor = Color.Silver;
			this.RotateButton.Name = "RotateButton";
			this.RotateButton.Size = new Size(106, 28);
			this.RotateButton.Text = "Rotate 90";
			this.RotateButton.Click += new EventHandler(this.RotateButton_Click);
			this.MirrorXButton.Font = new System.Drawing.Font("Verdana", 10f);
			this.MirrorXButton.Image = (Image)resources.GetObject("MirrorXButton.Image");
			this.MirrorXButton.ImageScaling = ToolStripItemImageScaling.None;
			this.MirrorXButton.ImageTransparentColor = Color.Silver;
			this.MirrorXButton.Name = "MirrorXButton";
			this.MirrorXButton.Size = new Size(93, 28);
			this.MirrorXButton.Text = "Flip Vert";
			this.MirrorXButton.Click += new EventHandler(this.MirrorXButton_Click);
			this.MirrorYButton.Font = new System.Drawing.Font("Verdana", 10f);
			this.MirrorYButton.Image = (Image)resources.GetObject("MirrorYButton.Image");
			this.MirrorYButton.ImageScaling = ToolStripItemImageScaling.None;
			this.MirrorYButton.ImageTransparentColor = Color.Silver;
			this.MirrorYButton.Name = "MirrorYButton";
			this.MirrorYButton.Size = new Size(97, 28);
			this.MirrorYButton.Text = "Flip Horz";
			this.MirrorYButton.Click += new EventHandler(this.MirrorYButton_Click);
			this.toolStripSeparator1.Name = "toolStripSeparator1";
			this.toolStripSeparator1.Size = new Size(6, 31);
			this.AllBlackButton.CheckOnClick = true;
			this.AllBlackButton.Font = new System.Drawing.Font("Verdana", 10f);
			this.AllBlackButton.Image = (Image)resources.GetObject("AllBlackButton.Image");
			this.AllBlackButton.ImageScaling = ToolStripItemImageScaling.None;
			this.AllBlackButton.ImageTransparentColor = Color.Silver;
			this.AllBlackButton.Name = "AllBlackButton";
			this.AllBlackButton.Size = new Size(93, 28);
			this.AllBlackButton.Text = "All Black";
			this.AllBlackButton.Click += new EventHandler(this.AllBlackButton_Click);
			this.ComboBox3.Font = new System.Drawing.Font("Verdana", 10f);
			this.ComboBox3.Items.AddRange(new object[]
			{
				"Normal",
				"Medium",
				"Bold"
			});
			this.ComboBox3.Name = "ComboBox3";
			this.ComboBox3.Size = new Size(121, 31);
			this.ComboBox3.SelectedIndexChanged += new EventHandler(this.ComboBox3_SelectedIndexChanged);
			this.toolStripSeparator2.Name = "toolStripSeparator2";
			this.toolStripSeparator2.Size = new Size(6, 31);
			this.SetupButton.Font = new System.Drawing.Font("Verdana", 10f);
			this.SetupButton.Image = (Image)resources.GetObject("SetupButton.Image");
			this.SetupButton.ImageScaling = ToolStripItemImageScaling.None;
			this.SetupButton.ImageTransparentColor = Color.Silver;
			this.SetupButton.Name = "SetupButton";
			this.SetupButton.Size = new Size(78, 28);
			this.SetupButton.Text = "Setup";
			this.SetupButton.ToolTipText = "Setup";
			this.SetupButton.Click += new EventHandler(this.SetupButton_Click);
			this.toolStripSeparator3.Name = "toolStripSeparator3";
			this.toolStripSeparator3.Size = new Size(6, 31);
			this.PrintButton.BackColor = SystemColors.Control;
			this.PrintButton.Font = new System.Drawing.Font("Verdana", 10f);
			this.PrintButton.Image = (Image)resources.GetObject("PrintButton.Image");
			this.PrintButton.ImageScaling = ToolStripItemImageScaling.None;
			this.PrintButton.ImageTransparentColor = Color.Silver;
			this.PrintButton.Name = "PrintButton";
			this.PrintButton.Size = new Size(68, 28);
			this.PrintButton.Text = "Print";
			this.PrintButton.Click += new EventHandler(this.PrintButton_Click);
			this.toolStripButton1.Font = new System.Drawing.Font("Verdana", 10f);
			this.toolStripButton1.Image = (Image)resources.GetObject("toolStripButton1.Image");
			this.toolStripButton1.ImageScaling = ToolStripItemImageScaling.None;
			this.toolStripButton1.ImageTransparentColor = Color.Silver;
			this.toolStripButton1.Name = "toolStripButton1";
			this.toolStripButton1.Size = new Size(143, 28);
			this.toolStripButton1.Text = "Update Preview";
			this.toolStripButton1.Click += new EventHandler(this.Update_Click);
			this.CloseButton.Font = new System.Drawing.Font("Verdana", 10f);
			this.CloseButton.Image = (Image)resources.GetObject("CloseButton.Image");
			this.CloseButton.ImageScaling = ToolStripItemImageScaling.None;
			this.CloseButton.ImageTransparentColor = Color.Silver;
			this.CloseButton.Name = "CloseButton";
			this.CloseButton.Size = new Size(74, 28);
			this.CloseButton.Text = "Close";
			this.CloseButton.Click += new EventHandler(this.CloseButton_Click);
			this.toolStripButton2.Font = new System.Drawing.Font("Verdana", 10f);
			this.toolStripButton2.Image = (Image)resources.GetObject("toolStripButton2.Image");
			this.toolStripButton2.ImageScaling = ToolStripItemImageScaling.None;
			this.toolStripButton2.ImageTransparentColor = Color.Silver;
			this.toolStripButton2.Name = "toolStripButton2";
			this.toolStripButton2.Size = new Size(66, 28);
			this.toolStripButton2.Text = "Help";
			this.toolStripButton2.Click += new EventHandler(this.HelpButton_Click);
			this.timer1.Interval = 250;
			this.timer1.Tick += new EventHandler(this.Timer1_Tick);
			this.pictureBox1.BackColor = SystemColors.Control;
			this.pictureBox1.Dock = DockStyle.Fill;
			this.pictureBox1.Location = new Point(0, 31);
			this.pictureBox1.Name = "pictureBox1";
			this.pictureBox1.Size = new Size(1337, 730);
			this.pictureBox1.TabIndex = 2;
			this.pictureBox1.TabStop = false;
			this.pictureBox1.Paint += new PaintEventHandler(this.PictureBox1_Paint);
			this.pictureBox1.MouseDown += new MouseEventHandler(this.PictureBox1_MouseDown);
			this.pictureBox1.MouseMove += new MouseEventHandler(this.PictureBox1_MouseMove);
			this.pictureBox1.MouseUp += new MouseEventHandler(this.PictureBox1_MouseUp);
			this.toolStripSeparator4.Name = "toolStripSeparator4";
			this.toolStripSeparator4.Size = new Size(6, 31);
			this.toolStripSeparator5.Name = "toolStripSeparator5";
			this.toolStripSeparator5.Size = new Size(6, 31);
			this.toolStripSeparator6.Name = "toolStripSeparator6";
			this.toolStripSeparator6.Size = new Size(6, 31);
			this.toolStripSeparator7.Name = "toolStripSeparator7";
			this.toolStripSeparator7.Size = new Size(6, 31);
			base.AutoScaleDimensions = new SizeF(6f, 13f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.AutoSize = true;
			base.ClientSize = new Size(1337, 761);
			base.Controls.Add(this.pictureBox1);
			base.Controls.Add(this.toolStrip1);
			this.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f);
			base.MinimizeBox = false;
			base.Name = "PrintDlg";
			base.ShowInTaskbar = false;
			base.SizeGripStyle = SizeGripStyle.Hide;
			base.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "Print";
			base.Load += new EventHandler(this.PrintDlg_Load);
			base.SizeChanged += new EventHandler(this.PrintDlg_SizeChanged);
			this.toolStrip1.ResumeLayout(false);
			this.toolStrip1.PerformLayout();
			((ISupportInitialize)this.pictureBox1).EndInit();
			base.ResumeLayout(false);
			base.PerformLayout();
		}
	}
}
