' 010's Defaults screen: the shirt lengths (udtDefault.ShirtShortLen ... ShirtFloorLen, which
' ResetDesignDefaultsFormControls shows through DcmbShirtShortLen ... DcmbShirtFloorLen) have no
' boxes on the men's form; this adds them on the Hemline tab beside the sleeve and pant lengths.
Partial Public Class frmDefaults
    Friend WithEvents grpShirtLengths As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbShirtShort As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShirtThigh As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShirtKnee As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShirtCalf As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShirtAnkle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbShirtFloor As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub InitializeShirtLengths()
        grpShirtLengths = New DevExpress.XtraEditors.GroupControl()
        grpShirtLengths.Appearance.BackColor = System.Drawing.Color.White
        grpShirtLengths.Appearance.Options.UseBackColor = True
        grpShirtLengths.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpShirtLengths.AppearanceCaption.Options.UseFont = True
        grpShirtLengths.Location = New System.Drawing.Point(596, 26)
        grpShirtLengths.Name = "grpShirtLengths"
        grpShirtLengths.Size = New System.Drawing.Size(140, 208)
        grpShirtLengths.Text = "Shirt Lengths"
        cmbShirtShort = AddShirtLengthCombo("cmbShirtShort", "Short:", 0)
        cmbShirtThigh = AddShirtLengthCombo("cmbShirtThigh", "Thigh:", 1)
        cmbShirtKnee = AddShirtLengthCombo("cmbShirtKnee", "Knee:", 2)
        cmbShirtCalf = AddShirtLengthCombo("cmbShirtCalf", "Calf:", 3)
        cmbShirtAnkle = AddShirtLengthCombo("cmbShirtAnkle", "Ankle:", 4)
        cmbShirtFloor = AddShirtLengthCombo("cmbShirtFloor", "Floor:", 5)
        tabHemline.Controls.Add(grpShirtLengths)
    End Sub

    ' One row of the group: a caption and a combo set up as the sleeve and pant length combos are.
    Private Function AddShirtLengthCombo(name As String, caption As String, row As Integer) As DevExpress.XtraEditors.ComboBoxEdit
        Dim lbl As New System.Windows.Forms.Label()
        lbl.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl.Location = New System.Drawing.Point(10, 33 + row * 28)
        lbl.Size = New System.Drawing.Size(55, 18)
        lbl.Text = caption
        Dim cmb As New DevExpress.XtraEditors.ComboBoxEdit()
        cmb.Location = New System.Drawing.Point(68, 30 + row * 28)
        cmb.Name = name
        cmb.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmb.Properties.Appearance.Options.UseFont = True
        cmb.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 10.0!)
        cmb.Properties.AppearanceDropDown.Options.UseFont = True
        cmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmb.Properties.DropDownRows = 15
        cmb.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmb.Size = New System.Drawing.Size(62, 22)
        cmb.TabIndex = row
        grpShirtLengths.Controls.Add(lbl)
        grpShirtLengths.Controls.Add(cmb)
        Return cmb
    End Function

    ''' <summary>
    ''' Fills the six shirt length combos as LoadDefaultSleevePantSettings fills the pant lengths:
    ''' steps of 1 in inches and 3 in centimetres. A shirt length is an offset from the Cb
    ''' measurement, so each list runs from Cb + HipDepth / 3 to Cb + side seam + 4 and shows the
    ''' total, as ResetDesignDefaultsFormControls does.
    ''' </summary>
    Friend Sub LoadDefaultShirtLengths()
        Try
            FillShirtLength(cmbShirtShort, udtDefault.ShirtShortLen)
            FillShirtLength(cmbShirtThigh, udtDefault.ShirtThighLen)
            FillShirtLength(cmbShirtKnee, udtDefault.ShirtKneeLen)
            FillShirtLength(cmbShirtCalf, udtDefault.ShirtCalfLen)
            FillShirtLength(cmbShirtAnkle, udtDefault.ShirtAnkleLen)
            FillShirtLength(cmbShirtFloor, udtDefault.ShirtFloorLen)
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub FillShirtLength(cmb As DevExpress.XtraEditors.ComboBoxEdit, dOffset As Double)
        Dim intSize As Double
        cmb.Properties.Items.Clear()
        Select Case udtGlobal.iUnits
            Case 0
                intSize = CInt(udtMeas.Cb + udtSetting.HipDepth / 3)
                Do While intSize <= CInt(udtMeas.Cb + gdSideseam + 4)
                    cmb.Properties.Items.Add(intSize)
                    intSize = intSize + 1
                Loop
            Case 1
                intSize = CInt((udtMeas.Cb + udtSetting.HipDepth / 3) * udtGlobal.dUnits)
                Do While intSize <= CInt((udtMeas.Cb + gdSideseam + 4) * udtGlobal.dUnits)
                    cmb.Properties.Items.Add(intSize)
                    intSize = intSize + 3
                Loop
        End Select
        cmb.Text = CInt((udtMeas.Cb + dOffset) * udtGlobal.dUnits).ToString
    End Sub
End Class
