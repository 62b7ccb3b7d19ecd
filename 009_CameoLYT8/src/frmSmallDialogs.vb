' Five small dialogs of the marker editor, each filling its controls from shared global state in
' its Load handler and writing that state back when OK or Print is clicked. Change Setup and
' Layout Text update udtLayout and udtPrintInfo. Each then disposes itself, calls module routines
' to erase and rebuild what it changed, and finishes with gActiveCAD.RedrawTool. Piece Constraints
' copies its controls into udtConstraint and saves them through Settings.UpdateLayoutSettings.
' Reprint prints the current drawing only when gbRetailMode is set. Select Stripe lists names from
' the StripesPlaids table of the SQL Server Compact materials database and draws the chosen one on
' the layout.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors

''' <summary>
''' Change Setup of the marker editor: new fabric width and selvages for the current layout, then
''' the marker is redrawn and its length recalculated.
''' </summary>
Public Class frmChangeSetup
    Inherits XtraForm

    ''' <summary>
    ''' The width and selvage boxes are filled from udtLayout on Load and read back with Val on OK,
    ''' so any non-numeric tail is ignored: "60in" reads as 60.
    ''' </summary>
    Friend txtWidth As TextEdit
    Friend txtTopSelvage As TextEdit
    Friend txtBottomSelvage As TextEdit
    Friend WithEvents btnOK As SimpleButton

    Public Sub New()
        txtWidth = New TextEdit With {.Location = New Point(150, 20)}
        txtTopSelvage = New TextEdit With {.Location = New Point(150, 56)}
        txtBottomSelvage = New TextEdit With {.Location = New Point(150, 92)}
        Controls.Add(New Label With {.Text = "Width", .Location = New Point(20, 23), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Top Selvage", .Location = New Point(20, 59), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Bottom Selvage", .Location = New Point(20, 95), .AutoSize = True})
        btnOK = New SimpleButton With {.Text = "OK", .Location = New Point(150, 130)}
        Controls.AddRange(New Control() {txtWidth, txtTopSelvage, txtBottomSelvage, btnOK})
        ClientSize = New Size(320, 170)
        Text = "Change Setup"
        Name = "frmChangeSetup"
    End Sub

    Private Sub frmChangeSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtWidth.Text = CStr(udtLayout.FWidth)
        txtTopSelvage.Text = CStr(udtLayout.TopSelvage)
        txtBottomSelvage.Text = CStr(udtLayout.BottomSelvage)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Val returns 0 for blank or non-numeric text, so a blank, zero or negative width leaves
        ' the dialog open with nothing changed; the selvages are not checked and take whatever Val
        ' yields, 0 for blank.
        If Val(txtWidth.Text) <= 0 Then Exit Sub
        udtLayout.FWidth = Val(txtWidth.Text)
        ' The displayed width is the stored width times the unit factor, rounded to two places:
        ' with FWidth 60 and dUnits 2.54 the caption reads "Width: 152.4" followed by sUnits.
        udtLayout.DisplayWidth = Math.Round(udtLayout.FWidth * udtGlobal.dUnits, 2)
        frmYardage.lblCurrWidth.Caption = "Width: " & udtLayout.DisplayWidth & " " & udtGlobal.sUnits
        udtLayout.TopSelvage = Val(txtTopSelvage.Text)
        udtLayout.BottomSelvage = Val(txtBottomSelvage.Text)
        ' Marks the layout as changed since its last save.
        gbLayoutSaved = False
        ' The dialog is disposed before the redraw; the calls after it use only module state and
        ' the CAD tool, not this form's controls.
        Me.Dispose()
        ' The walls and the fabric rectangle are erased and redrawn with the new width and
        ' selvages, and RedrawTool then repaints the view.
        modYardage.EraseWalls()
        modYardage.DrawRectangle()
        gActiveCAD.RedrawTool()
    End Sub

End Class

''' <summary>
''' Piece constraints of the layout (udtConstraint: copy, flip, rotate and its angle, scale, tilt
''' and its maximum, mirror, move and its increment), kept in LayoutSettings.
''' </summary>
Public Class frmPieceContraints
    Inherits XtraForm

    ''' <summary>
    ''' Eight check boxes map one-to-one onto the Allow flags of udtConstraint; their position in
    ''' the constructor's arrays decides which box is which.
    ''' </summary>
    Friend chkCopy, chkFlipH, chkFlipV, chkRotate, chkScale, chkTilt, chkMirror, chkMove As CheckEdit
    Friend cboRotateAngle As ComboBoxEdit
    Friend txtMaxTilt As TextEdit
    Friend txtMoveIncrement As TextEdit
    Friend WithEvents btnOK As SimpleButton

    Public Sub New()
        ' The names and checks arrays are paired by index, and the boxes are then assigned to
        ' fields by index, so a new label means shifting every assignment after it; each box sits
        ' 28 pixels below the last, from y 16 to y 212.
        Dim names() As String = {"Allow Copy", "Allow Horizontal Flip", "Allow Vertical Flip", "Allow Rotate", "Allow Scale", "Allow Tilt", "Allow Mirror", "Allow Move"}
        Dim checks(7) As CheckEdit
        For i As Integer = 0 To 7
            checks(i) = New CheckEdit With {.Text = names(i), .Location = New Point(20, 16 + i * 28), .Width = 200}
            Controls.Add(checks(i))
        Next
        chkCopy = checks(0) : chkFlipH = checks(1) : chkFlipV = checks(2) : chkRotate = checks(3)
        chkScale = checks(4) : chkTilt = checks(5) : chkMirror = checks(6) : chkMove = checks(7)
        cboRotateAngle = New ComboBoxEdit With {.Location = New Point(240, 100)}
        cboRotateAngle.Properties.Items.AddRange(New Object() {"45 deg", "90 deg", "180 deg"})
        txtMaxTilt = New TextEdit With {.Location = New Point(240, 156)}
        txtMoveIncrement = New TextEdit With {.Location = New Point(240, 212)}
        btnOK = New SimpleButton With {.Text = "OK", .Location = New Point(240, 250)}
        Controls.AddRange(New Control() {cboRotateAngle, txtMaxTilt, txtMoveIncrement, btnOK})
        ClientSize = New Size(380, 290)
        Text = "Piece Constraints"
        Name = "frmPieceContraints"
    End Sub

    Private Sub frmPieceContraints_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With udtConstraint
            chkCopy.Checked = .AllowCopy : chkFlipH.Checked = .AllowHFlip : chkFlipV.Checked = .AllowVFlip
            chkRotate.Checked = .AllowRotate : chkScale.Checked = .AllowScale : chkTilt.Checked = .AllowTilt
            chkMirror.Checked = .AllowMirror : chkMove.Checked = .AllowMove
            ' RotateAngle holds a list index, not degrees: 0, 1 and 2 select 45, 90 and 180 deg,
            ' and any stored value outside 0 to 2 shows as 45 deg.
            cboRotateAngle.SelectedIndex = If(.RotateAngle >= 0 AndAlso .RotateAngle <= 2, .RotateAngle, 0)
            txtMaxTilt.Text = CStr(.MaxTilt)
            txtMoveIncrement.Text = CStr(.MoveIncrement)
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With udtConstraint
            .AllowCopy = chkCopy.Checked : .AllowHFlip = chkFlipH.Checked : .AllowVFlip = chkFlipV.Checked
            ' AllowFlip has no box of its own: it is True when either the horizontal or the
            ' vertical flip is allowed.
            .AllowFlip = .AllowHFlip Or .AllowVFlip
            .AllowRotate = chkRotate.Checked : .AllowScale = chkScale.Checked : .AllowTilt = chkTilt.Checked
            .AllowMirror = chkMirror.Checked : .AllowMove = chkMove.Checked
            ' With nothing selected SelectedIndex is -1, which is saved as 0, the 45 deg entry.
            .RotateAngle = Math.Max(cboRotateAngle.SelectedIndex, 0)
            ' MaxTilt is stored as an integer and CInt rounds halves to even, so "7.5" becomes 8
            ' and "6.5" becomes 6, while MoveIncrement keeps its fraction.
            .MaxTilt = CInt(Val(txtMaxTilt.Text))
            .MoveIncrement = Val(txtMoveIncrement.Text)
        End With
        ' The constraints are saved from udtConstraint after every field above has been copied
        ' into it.
        Settings.UpdateLayoutSettings()
        Me.Dispose()
    End Sub

End Class

''' <summary>
''' Layout text settings: which layout information the marker carries as text (udtPrintInfo flags),
''' then the layout text is redrawn.
''' </summary>
Public Class frmPrintSettings
    Inherits XtraForm

    ''' <summary>
    ''' Six check boxes mirror the udtPrintInfo flags in the order of the constructor's names array.
    ''' </summary>
    Friend chkName, chkMaterial, chkStyles, chkLength, chkWidth, chkDate As CheckEdit
    Friend WithEvents btnOK As SimpleButton

    Public Sub New()
        Dim names() As String = {"Layout Name", "Material", "Styles", "Length", "Width", "Date"}
        Dim checks(5) As CheckEdit
        For i As Integer = 0 To 5
            checks(i) = New CheckEdit With {.Text = names(i), .Location = New Point(20, 16 + i * 28), .Width = 200}
            Controls.Add(checks(i))
        Next
        chkName = checks(0) : chkMaterial = checks(1) : chkStyles = checks(2)
        chkLength = checks(3) : chkWidth = checks(4) : chkDate = checks(5)
        btnOK = New SimpleButton With {.Text = "OK", .Location = New Point(20, 190)}
        Controls.Add(btnOK)
        ClientSize = New Size(260, 230)
        Text = "Layout Text"
        Name = "frmPrintSettings"
    End Sub

    Private Sub frmPrintSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkName.Checked = udtPrintInfo.LayoutName : chkMaterial.Checked = udtPrintInfo.MaterialName
        chkStyles.Checked = udtPrintInfo.StyleNums : chkLength.Checked = udtPrintInfo.Length
        chkWidth.Checked = udtPrintInfo.Width : chkDate.Checked = udtPrintInfo.LayoutDate
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        udtPrintInfo.LayoutName = chkName.Checked : udtPrintInfo.MaterialName = chkMaterial.Checked
        udtPrintInfo.StyleNums = chkStyles.Checked : udtPrintInfo.Length = chkLength.Checked
        udtPrintInfo.Width = chkWidth.Checked : udtPrintInfo.LayoutDate = chkDate.Checked
        ' After the flags are saved, the old layout text is erased and rebuilt from them, then the
        ' CAD view is repainted.
        Me.Dispose()
        modYardage.EraseLayoutText()
        modYardage.AddLayoutText()
        gActiveCAD.RedrawTool()
    End Sub

End Class

''' <summary>
''' Reprint of a saved layout (frmLayoutEdit, retail mode only): the layout's file is loaded into
''' the edit screen's drawing and printed.
''' </summary>
Public Class frmReprint
    Inherits XtraForm

    Friend WithEvents btnPrint As SimpleButton
    Friend WithEvents btnCancel As SimpleButton
    Friend lblInfo As Label

    Public Sub New()
        lblInfo = New Label With {.Location = New Point(20, 20), .Size = New Size(300, 40)}
        btnPrint = New SimpleButton With {.Text = "Print", .Location = New Point(20, 70)}
        btnCancel = New SimpleButton With {.Text = "Cancel", .Location = New Point(120, 70)}
        Controls.AddRange(New Control() {lblInfo, btnPrint, btnCancel})
        ClientSize = New Size(340, 110)
        Text = "Reprint Layout"
        Name = "frmReprint"
    End Sub

    Private Sub frmReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The prompt names whichever layout udtLayout holds when the dialog loads.
        lblInfo.Text = "Reprint layout " & udtLayout.Name & "?"
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Outside retail mode the click only shows an alert, and the dialog stays open.
        If Not gbRetailMode Then
            CustomBox("This program is running in evaluation mode.  This feature has been disabled.", eCustomBox.AlertStyle)
            Exit Sub
        End If
        Me.Dispose()
        ' Prints the drawing that is already current; this dialog loads nothing itself.
        modFileTools.PrintCurrentDrawing()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class

''' <summary>
''' Picks the stripe/plaid of the marker from the materials database and draws it over the layout.
''' </summary>
Public Class frmSelectStripe
    Inherits XtraForm

    Friend lstStripes As ListBox
    Friend WithEvents btnOK As SimpleButton

    Public Sub New()
        lstStripes = New ListBox With {.Location = New Point(20, 20), .Size = New Size(240, 160)}
        btnOK = New SimpleButton With {.Text = "OK", .Location = New Point(20, 190)}
        Controls.AddRange(New Control() {lstStripes, btnOK})
        ClientSize = New Size(280, 230)
        Text = "Select Stripe/Plaid"
        Name = "frmSelectStripe"
    End Sub

    Private Sub frmSelectStripe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lstStripes.Items.Clear()
            ' Fill opens and closes the connection itself, and the Using block disposes it even
            ' when an exception is thrown.
            Using cnx As New SqlCeConnection(gsMaterialsData)
                Dim dt As New DataTable
                ' Names come back in alphabetical order; an empty table leaves the list empty.
                Dim da As New SqlCeDataAdapter(New SqlCeCommand("SELECT Name FROM StripesPlaids ORDER BY Name", cnx))
                da.Fill(dt)
                For Each dr As DataRow In dt.Rows
                    lstStripes.Items.Add(CStr(dr("Name")))
                Next
            End Using
        Catch ex As Exception
            ' Any failure is reported through GeneralError under this handler's name, and the list
            ' keeps whatever rows were added before the error.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' With nothing selected, which includes an empty list, OK leaves the dialog open.
        If lstStripes.SelectedIndex < 0 Then Exit Sub
        udtLayout.StripePlaid = lstStripes.SelectedItem.ToString
        udtStripe.StripePlaidName = udtLayout.StripePlaid
        ' The stripe record takes the chosen name and the layout's current fabric length before
        ' anything is drawn.
        udtStripe.StripeFLength = udtLayout.FLength
        gbShowStripePlaid = True
        Me.Dispose()
        ' The stripe already on the layout is erased before the chosen one is drawn. The toolbar's
        ' show and clear stripe buttons are then enabled, and the show button gets the lit glyph.
        modStripesDBRecords.EraseStripePlaid()
        modStripesDBRecords.ShowStripePlaidOnLayout()
        frmYardage.btnShowStripes.Enabled = True
        frmYardage.btnShowStripes.Glyph = My.Resources.LightOn
        frmYardage.btnClearStripe.Enabled = True
    End Sub

End Class
