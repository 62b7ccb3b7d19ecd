Partial Class frmDockerOB

    ' Layout of the two filter frames 011's frmDockerOB layout does not hold: fraBF (select by
    ' object kind: lines, arcs, circles, curves, text, points; the kinds btnBFApply filters on) and
    ' fraTF (select by object type, each check box's Tag the layer btnTFApply filters on).
    Private Sub InitializeComponentFilters()
        Dim sKinds() As String = {"Lines", "Arcs", "Circles", "Curves", "Text", "Points"}
        Dim sTypes() As String = {"Boundary", "Sew Lines", "Notches", "Grade Reference", "Mirror Line", "Grainline", "Bias Grainline", "Internal Lines", "Stripe Lines", "Plaid Lines", "Internal Cut Outs", "Drill Holes", "Text", "Symbols", "Dart Legs", "Fold Lines"}
        Dim iLayers() As Integer = {lyBoundary, lySewLine, lyNotches, lyGradeRefLine, lyMirrorLine, lyGrainline, lyBiasGrainline, lyInternalLine, CInt(lyStripeLine), CInt(lyPlaidLine), lyInternalCutOut, lyDrillHole, lyText, lySymbols, CInt(lyDartLeg), CInt(lyFoldline)}

        Me.fraBF = New DevExpress.XtraEditors.GroupControl()
        Me.chkBF0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBF5 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnBFApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBFReset = New DevExpress.XtraEditors.SimpleButton()
        Dim chkBF() As DevExpress.XtraEditors.CheckEdit = {Me.chkBF0, Me.chkBF1, Me.chkBF2, Me.chkBF3, Me.chkBF4, Me.chkBF5}
        Me.fraBF.Text = "Object Filter"
        Me.fraBF.Name = "fraBF"
        Me.fraBF.Size = New System.Drawing.Size(220, 60 + 26 * chkBF.Length)
        Me.fraBF.Visible = False
        For i As Integer = 0 To chkBF.Length - 1
            chkBF(i).Name = "chkBF" & i
            chkBF(i).Text = sKinds(i)
            chkBF(i).Location = New System.Drawing.Point(12, 28 + 26 * i)
            chkBF(i).Size = New System.Drawing.Size(190, 22)
            Me.fraBF.Controls.Add(chkBF(i))
        Next
        Me.btnBFApply.Name = "btnBFApply"
        Me.btnBFApply.Text = "Apply"
        Me.btnBFApply.Location = New System.Drawing.Point(12, 30 + 26 * chkBF.Length)
        Me.btnBFApply.Size = New System.Drawing.Size(90, 24)
        Me.btnBFReset.Name = "btnBFReset"
        Me.btnBFReset.Text = "Reset"
        Me.btnBFReset.Location = New System.Drawing.Point(112, 30 + 26 * chkBF.Length)
        Me.btnBFReset.Size = New System.Drawing.Size(90, 24)
        Me.fraBF.Controls.Add(Me.btnBFApply)
        Me.fraBF.Controls.Add(Me.btnBFReset)

        Me.fraTF = New DevExpress.XtraEditors.GroupControl()
        Me.chkTF0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF4 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF5 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF6 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF7 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF8 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF9 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF10 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF11 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF12 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF13 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF14 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTF15 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnTFApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTFReset = New DevExpress.XtraEditors.SimpleButton()
        Dim chkTF() As DevExpress.XtraEditors.CheckEdit = {Me.chkTF0, Me.chkTF1, Me.chkTF2, Me.chkTF3, Me.chkTF4, Me.chkTF5, Me.chkTF6, Me.chkTF7, Me.chkTF8, Me.chkTF9, Me.chkTF10, Me.chkTF11, Me.chkTF12, Me.chkTF13, Me.chkTF14, Me.chkTF15}
        Me.fraTF.Text = "Type Filter"
        Me.fraTF.Name = "fraTF"
        Me.fraTF.Size = New System.Drawing.Size(220, 60 + 26 * chkTF.Length)
        Me.fraTF.Visible = False
        For i As Integer = 0 To chkTF.Length - 1
            chkTF(i).Name = "chkTF" & i
            chkTF(i).Text = sTypes(i)
            chkTF(i).Tag = iLayers(i)
            chkTF(i).Location = New System.Drawing.Point(12, 28 + 26 * i)
            chkTF(i).Size = New System.Drawing.Size(190, 22)
            Me.fraTF.Controls.Add(chkTF(i))
        Next
        Me.btnTFApply.Name = "btnTFApply"
        Me.btnTFApply.Text = "Apply"
        Me.btnTFApply.Location = New System.Drawing.Point(12, 30 + 26 * chkTF.Length)
        Me.btnTFApply.Size = New System.Drawing.Size(90, 24)
        Me.btnTFReset.Name = "btnTFReset"
        Me.btnTFReset.Text = "Reset"
        Me.btnTFReset.Location = New System.Drawing.Point(112, 30 + 26 * chkTF.Length)
        Me.btnTFReset.Size = New System.Drawing.Size(90, 24)
        Me.fraTF.Controls.Add(Me.btnTFApply)
        Me.fraTF.Controls.Add(Me.btnTFReset)

        Me.Controls.Add(Me.fraBF)
        Me.Controls.Add(Me.fraTF)
    End Sub

End Class
