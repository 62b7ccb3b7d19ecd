<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveNext
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSaveNext))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPE = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHome = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSepHorz = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(37, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Your drawing has been saved."
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Appearance.Options.UseFont = True
        Me.btnPrint.Appearance.Options.UseTextOptions = True
        Me.btnPrint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnPrint.AutoSize = True
        Me.btnPrint.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(40, 132)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(140, 38)
        Me.btnPrint.TabIndex = 10
        Me.btnPrint.Text = "Print drawing"
        '
        'btnPE
        '
        Me.btnPE.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPE.Appearance.Options.UseFont = True
        Me.btnPE.Appearance.Options.UseTextOptions = True
        Me.btnPE.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnPE.AutoSize = True
        Me.btnPE.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPE.ImageOptions.Image = CType(resources.GetObject("btnPE.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPE.Location = New System.Drawing.Point(40, 190)
        Me.btnPE.Name = "btnPE"
        Me.btnPE.Size = New System.Drawing.Size(333, 38)
        Me.btnPE.TabIndex = 10
        Me.btnPE.Text = "Open front and back drawings in Editor"
        '
        'btnHome
        '
        Me.btnHome.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.Appearance.Options.UseFont = True
        Me.btnHome.Appearance.Options.UseTextOptions = True
        Me.btnHome.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnHome.AutoSize = True
        Me.btnHome.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnHome.ImageOptions.Image = CType(resources.GetObject("btnHome.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHome.Location = New System.Drawing.Point(40, 247)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(220, 38)
        Me.btnHome.TabIndex = 10
        Me.btnHome.Text = "Go to the Home screen"
        '
        'btnExit
        '
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.Appearance.Options.UseTextOptions = True
        Me.btnExit.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnExit.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(42, 305)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(248, 38)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Exit the program"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(37, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(238, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "What would you like to do next?"
        '
        'lblSepHorz
        '
        Me.lblSepHorz.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.lblSepHorz.Appearance.Options.UseBackColor = True
        Me.lblSepHorz.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSepHorz.Location = New System.Drawing.Point(15, 104)
        Me.lblSepHorz.Name = "lblSepHorz"
        Me.lblSepHorz.Size = New System.Drawing.Size(300, 2)
        Me.lblSepHorz.TabIndex = 182
        '
        'frmSaveNext
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(392, 366)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSepHorz)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnHome)
        Me.Controls.Add(Me.btnPE)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmSaveNext"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cameo Line for Line v8"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHome As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As Label
    Friend WithEvents lblSepHorz As DevExpress.XtraEditors.LabelControl
End Class
