<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomiseMeasurementsDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomiseMeasurementsDlg))
        Me.btnSelectTemplate = New DevExpress.XtraEditors.SimpleButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.FocusedTextBox1 = New FocusedTextBox.FocusedTextBox(Me.components)
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.lblINT = New System.Windows.Forms.Label
        Me.lblSTR = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblInline1 = New System.Windows.Forms.Label
        Me.RulerPanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.Ruler1 = New PLUSManaged.Ruler
        CType(Me.RulerPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RulerPanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelectTemplate
        '
        resources.ApplyResources(Me.btnSelectTemplate, "btnSelectTemplate")
        Me.btnSelectTemplate.Name = "btnSelectTemplate"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'FocusedTextBox1
        '
        Me.FocusedTextBox1.AllowDecimalPoint = False
        Me.FocusedTextBox1.AllowFraction = False
        Me.FocusedTextBox1.AllowNegative = False
        Me.FocusedTextBox1.AllowPaste = False
        Me.FocusedTextBox1.DistinctiveColor = System.Drawing.SystemColors.Highlight
        resources.ApplyResources(Me.FocusedTextBox1, "FocusedTextBox1")
        Me.FocusedTextBox1.Name = "FocusedTextBox1"
        Me.FocusedTextBox1.StartValue = Nothing
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        '
        'lblINT
        '
        resources.ApplyResources(Me.lblINT, "lblINT")
        Me.lblINT.Name = "lblINT"
        '
        'lblSTR
        '
        resources.ApplyResources(Me.lblSTR, "lblSTR")
        Me.lblSTR.Name = "lblSTR"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'lblInline1
        '
        resources.ApplyResources(Me.lblInline1, "lblInline1")
        Me.lblInline1.BackColor = System.Drawing.Color.Transparent
        Me.lblInline1.Name = "lblInline1"
        '
        'RulerPanelControl1
        '
        Me.RulerPanelControl1.Controls.Add(Me.Ruler1)
        resources.ApplyResources(Me.RulerPanelControl1, "RulerPanelControl1")
        Me.RulerPanelControl1.Name = "RulerPanelControl1"
        '
        'Ruler1
        '
        Me.Ruler1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.Ruler1, "Ruler1")
        Me.Ruler1.Name = "Ruler1"
        '
        'CustomiseMeasurementsDlg
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.RulerPanelControl1)
        Me.Controls.Add(Me.lblInline1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblSTR)
        Me.Controls.Add(Me.lblINT)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.FocusedTextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSelectTemplate)
        Me.Name = "CustomiseMeasurementsDlg"
        CType(Me.RulerPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RulerPanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnSelectTemplate As DevExpress.XtraEditors.SimpleButton
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents FocusedTextBox1 As FocusedTextBox.FocusedTextBox
    Private WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Private WithEvents lblINT As System.Windows.Forms.Label
    Private WithEvents lblSTR As System.Windows.Forms.Label
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents lblInline1 As Label
    Private WithEvents RulerPanelControl1 As DevExpress.XtraEditors.PanelControl
    Private WithEvents Ruler1 As PLUSManaged.Ruler
End Class
