' Collects the fabric for the layout in progress. Load lists the names in the Materials table and
' shows what udtLayout already holds. Picking a name copies its stored values into the boxes and
' writes MaterialGroup and Direction straight into udtLayout. Next checks the width, writes the
' boxes into udtLayout and opens frmLayoutReview, while Back reopens frmLayoutSetup without
' copying the boxes. Both buttons dispose this form before they show the other one.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors

''' <summary>
''' Material step of a new layout (between frmLayoutSetup and frmLayoutReview): the fabric from
''' the materials database or typed in - name, width, selvages, spread type, stripe/plaid - goes
''' into udtLayout.
''' </summary>
Public Class frmMaterialSetup
    Inherits XtraForm

    Friend WithEvents cboMaterial As ComboBoxEdit
    Friend txtWidth As TextEdit
    Friend txtTopSelvage As TextEdit
    Friend txtBottomSelvage As TextEdit
    Friend WithEvents cboSpreadType As ComboBoxEdit
    Friend txtStripePlaid As TextEdit
    Friend WithEvents btnNext As SimpleButton
    Friend WithEvents btnBack As SimpleButton

    Public Sub New()
        cboMaterial = New ComboBoxEdit : txtWidth = New TextEdit : txtTopSelvage = New TextEdit
        txtBottomSelvage = New TextEdit : cboSpreadType = New ComboBoxEdit : txtStripePlaid = New TextEdit
        cboSpreadType.Properties.Items.AddRange(New Object() {"Flat", "Folded", "Tube", "Faced", "Center Selvage"})
        ' rows and labels are parallel arrays in which labels(i) captions rows(i), so a new field
        ' needs an entry at the same index in both.
        Dim rows() As Control = {cboMaterial, txtWidth, txtTopSelvage, txtBottomSelvage, cboSpreadType, txtStripePlaid}
        Dim labels() As String = {"Material", "Width", "Top Selvage", "Bottom Selvage", "Spread Type", "Stripe/Plaid"}
        For i As Integer = 0 To rows.Length - 1
            ' Rows are 36 pixels apart and each label sits 3 pixels below its editor: row 2 (Top
            ' Selvage) puts the editor at y 92 and its label at y 95.
            Controls.Add(New Label With {.Text = labels(i), .Location = New Point(20, 23 + i * 36), .AutoSize = True})
            rows(i).Location = New Point(150, 20 + i * 36)
            rows(i).Width = 200
            Controls.Add(rows(i))
        Next
        btnBack = New SimpleButton With {.Text = "Back", .Location = New Point(150, 240)}
        btnNext = New SimpleButton With {.Text = "Next", .Location = New Point(260, 240)}
        Controls.AddRange(New Control() {btnBack, btnNext})
        Text = "Material Setup"
        ClientSize = New Size(380, 290)
        Name = "frmMaterialSetup"
    End Sub

    Private Sub frmMaterialSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Clearing first means the list holds just the rows the query returns.
            cboMaterial.Properties.Items.Clear()
            Using cnx As New SqlCeConnection(gsMaterialsData)
                Dim dt As New DataTable
                Dim da As New SqlCeDataAdapter(New SqlCeCommand("SELECT Name FROM Materials ORDER BY Name", cnx))
                da.Fill(dt)
                For Each dr As DataRow In dt.Rows
                    cboMaterial.Properties.Items.Add(CStr(dr("Name")))
                Next
            End Using
            cboMaterial.Text = udtLayout.MaterialName
            txtWidth.Text = CStr(udtLayout.FWidth)
            txtTopSelvage.Text = CStr(udtLayout.TopSelvage)
            txtBottomSelvage.Text = CStr(udtLayout.BottomSelvage)
            ' A new layout has an empty SpreadType, so the box defaults to Flat.
            cboSpreadType.Text = If(udtLayout.SpreadType = "", "Flat", udtLayout.SpreadType)
            txtStripePlaid.Text = udtLayout.StripePlaid
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>A material on record fills its width, selvages, spread and stripe/plaid.</summary>
    Private Sub cboMaterial_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMaterial.SelectedIndexChanged
        Try
            Using cnx As New SqlCeConnection(gsMaterialsData)
                Dim cmd As New SqlCeCommand("SELECT * FROM Materials WHERE Name = @Name", cnx)
                cmd.Parameters.AddWithValue("@Name", cboMaterial.Text)
                Dim dt As New DataTable
                Dim da As New SqlCeDataAdapter(cmd)
                da.Fill(dt)
                ' A name with no row leaves every box as it is, and with duplicate names the first
                ' row wins; Exit Sub inside Using still closes the connection.
                If dt.Rows.Count = 0 Then Exit Sub
                Dim dr As DataRow = dt.Rows(0)
                ' Null columns are skipped, so a material with only some values on record keeps
                ' what the user typed for the rest.
                If Not IsDBNull(dr("Width")) Then txtWidth.Text = CStr(dr("Width"))
                If Not IsDBNull(dr("TSelvage")) Then txtTopSelvage.Text = CStr(dr("TSelvage"))
                If Not IsDBNull(dr("BSelvage")) Then txtBottomSelvage.Text = CStr(dr("BSelvage"))
                If Not IsDBNull(dr("SpreadType")) Then cboSpreadType.Text = CStr(dr("SpreadType"))
                If Not IsDBNull(dr("StripePlaidName")) Then txtStripePlaid.Text = CStr(dr("StripePlaidName"))
                ' MaterialGroup and Direction have no box on this form and go into udtLayout at
                ' once, so they stay set even if the user then goes Back.
                If Not IsDBNull(dr("MaterialGroup")) Then udtLayout.MaterialGroup = CStr(dr("MaterialGroup"))
                If Not IsDBNull(dr("Direction")) Then udtLayout.Direction = CStr(dr("Direction"))
            End Using
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Val reads the leading number and ignores the rest: "60 in" gives 60, while a blank box
        ' or "abc" gives 0 and is refused.
        If Val(txtWidth.Text) <= 0 Then
            CustomBox("Please enter the width of the material.", eCustomBox.AlertStyle)
            Exit Sub
        End If
        udtLayout.MaterialName = cboMaterial.Text
        udtLayout.FWidth = Val(txtWidth.Text)
        ' DisplayWidth is FWidth scaled by udtGlobal.dUnits and rounded to two places; for
        ' example, FWidth 60 with dUnits 2.54 gives 152.4.
        udtLayout.DisplayWidth = Math.Round(udtLayout.FWidth * udtGlobal.dUnits, 2)
        udtLayout.TopSelvage = Val(txtTopSelvage.Text)
        udtLayout.BottomSelvage = Val(txtBottomSelvage.Text)
        udtLayout.SpreadType = cboSpreadType.Text
        udtLayout.StripePlaid = txtStripePlaid.Text
        ' The stripe/plaid flag is set whenever any text was entered.
        gbShowStripePlaid = udtLayout.StripePlaid <> ""
        Me.Dispose()
        frmLayoutReview.MdiParent = frmMain
        frmLayoutReview.Show()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Dispose()
        frmLayoutSetup.MdiParent = frmMain
        frmLayoutSetup.Show()
    End Sub

End Class
