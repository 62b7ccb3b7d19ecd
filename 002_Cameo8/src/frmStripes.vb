' Edits the one stripe or plaid held in udtStripe. Load turns its distance and colour arrays into
' editable lines. Save checks the name and the repeat, parses both line lists, and only then
' writes the results back, stores them and draws them. FormatStripes and ParseStripes mirror each
' other: both use the invariant culture and ColorTranslator's HTML form, so a saved stripe reloads
' as the same text. Nothing in udtStripe changes until every check in Save has passed.
Imports System.Globalization

''' <summary>
''' Defines a stripe or plaid for the material sheet: a name, the repeat (width by length) and the
''' stripes, one a line as "distance, colour" (colour by name or #RRGGBB), across the width
''' (vertical) and along the length (horizontal). Save stores it (StripesPlaids) and shows it in
''' the material sheet's stripe drawing.
''' </summary>
Public Class frmStripes
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtName As TextBox
    Friend WithEvents txtRepeatWidth As TextBox
    Friend WithEvents txtRepeatLength As TextBox
    Friend WithEvents txtVertStripes As TextBox
    Friend WithEvents txtHorzStripes As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button

    Public Sub New()
        Text = "Stripes and Plaids"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(420, 380)
        Dim y As Integer = 12
        ' The three labels land at y 15, 45 and 75, three pixels below the text boxes at 12, 42
        ' and 72, so their text lines up.
        For Each s As String In {"Name:", "Repeat width:", "Repeat length:"}
            Controls.Add(New Label With {.Text = s, .Location = New Point(12, y + 3), .AutoSize = True})
            y += 30
        Next
        txtName = New TextBox With {.Location = New Point(130, 12), .Width = 270}
        txtRepeatWidth = New TextBox With {.Location = New Point(130, 42), .Width = 80}
        txtRepeatLength = New TextBox With {.Location = New Point(130, 72), .Width = 80}
        Controls.Add(New Label With {.Text = "Width stripes (distance, colour):", .Location = New Point(12, 105), .AutoSize = True})
        txtVertStripes = New TextBox With {.Location = New Point(12, 125), .Size = New Size(190, 200), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        Controls.Add(New Label With {.Text = "Length stripes (distance, colour):", .Location = New Point(212, 105), .AutoSize = True})
        txtHorzStripes = New TextBox With {.Location = New Point(212, 125), .Size = New Size(190, 200), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
        btnSave = New Button With {.Text = "Save", .Location = New Point(220, 340), .Width = 85}
        ' Only Cancel carries a DialogResult. Save closes the form itself, and only after its
        ' checks pass.
        btnCancel = New Button With {.Text = "Cancel", .Location = New Point(315, 340), .Width = 85, .DialogResult = DialogResult.Cancel}
        Controls.AddRange({txtName, txtRepeatWidth, txtRepeatLength, txtVertStripes, txtHorzStripes, btnSave, btnCancel})
        CancelButton = btnCancel
    End Sub

    Private Sub frmStripes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A blank name means a new stripe, so the boxes stay empty.
        If udtStripe.StripePlaidName <> "" Then
            txtName.Text = udtStripe.StripePlaidName
            txtRepeatWidth.Text = udtStripe.StripeRepeatWidth.ToString(CultureInfo.InvariantCulture)
            txtRepeatLength.Text = udtStripe.StripeRepeatLength.ToString(CultureInfo.InvariantCulture)
            txtVertStripes.Lines = FormatStripes(udtStripe.StripeWidth, udtStripe.WidthColor, udtStripe.NumVertStripes)
            txtHorzStripes.Lines = FormatStripes(udtStripe.StripeLength, udtStripe.LengthColor, udtStripe.NumHorzStripes)
        End If
    End Sub

    ''' <summary>
    ''' Only the first iCount entries are written; for example, 2.5 with Color.Navy gives "2.5,
    ''' Navy". ToHtml writes known colours by name and others as #RRGGBB.
    ''' </summary>
    Private Shared Function FormatStripes(dist() As Double, colors() As Color, iCount As Integer) As String()
        Dim lines As New List(Of String)
        For i As Integer = 0 To iCount - 1
            lines.Add(dist(i).ToString(CultureInfo.InvariantCulture) & ", " & ColorTranslator.ToHtml(colors(i)))
        Next
        Return lines.ToArray()
    End Function

    ''' <summary>
    ''' Reads "distance, colour" lines into the distances and colours; False (with sError) for a
    ''' line that is not a number and a colour, or a distance outside 0 to dRepeat.
    ''' </summary>
    Friend Shared Function ParseStripes(lines() As String, dRepeat As Double, ByRef dist() As Double, ByRef colors() As Color, ByRef sError As String) As Boolean
        Dim lstDist As New List(Of Double)
        Dim lstColor As New List(Of Color)
        For Each sLine As String In lines
            ' Blank lines are skipped, so an empty box gives zero stripes and returns True.
            If sLine.Trim() = "" Then Continue For
            ' Exactly one comma is allowed, so a line such as 2,5, Red with a comma decimal fails
            ' as three parts.
            Dim parts() As String = sLine.Split(","c)
            Dim d As Double
            If parts.Length <> 2 OrElse Not Double.TryParse(parts(0).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                sError = "Please enter each stripe as distance, colour: " & sLine
                Return False
            End If
            ' Both ends of the repeat are allowed: with a repeat width of 4, a stripe at 0 or 4
            ' passes and one at 4.5 fails.
            If d < 0 Or d > dRepeat Then
                sError = "The stripe at " & parts(0).Trim() & " lies outside the repeat."
                Return False
            End If
            Dim c As Color
            ' A colour text that ColorTranslator cannot read throws, and this is reported as an
            ' unknown colour instead of ending the save.
            Try
                c = ColorTranslator.FromHtml(parts(1).Trim())
            Catch ex As Exception
                sError = "Unknown colour: " & parts(1).Trim()
                Return False
            End Try
            lstDist.Add(d)
            lstColor.Add(c)
        Next
        ' The ByRef arrays are set only on success. On failure they keep what the caller passed,
        ' and sError holds the message.
        dist = lstDist.ToArray()
        colors = lstColor.ToArray()
        Return True
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim dW, dL As Double
        Dim sError As String = ""
        If txtName.Text.Trim() = "" Then
            CustomBox("Please enter a name for the stripe or plaid.", 1)
            Exit Sub
        End If
        ' A failed TryParse leaves 0, so the <= 0 checks also catch text that is not a number.
        If Not Double.TryParse(txtRepeatWidth.Text, NumberStyles.Float, CultureInfo.InvariantCulture, dW) Or Not Double.TryParse(txtRepeatLength.Text, NumberStyles.Float, CultureInfo.InvariantCulture, dL) Or dW <= 0 Or dL <= 0 Then
            CustomBox("Please enter the repeat width and length.", 1)
            Exit Sub
        End If
        Dim vDist(), hDist() As Double
        Dim vColor(), hColor() As Color
        ' OrElse skips the length stripes when the width stripes fail, so sError always comes from
        ' the first list that failed.
        If Not ParseStripes(txtVertStripes.Lines, dW, vDist, vColor, sError) OrElse Not ParseStripes(txtHorzStripes.Lines, dL, hDist, hColor, sError) Then
            CustomBox(sError, 1)
            Exit Sub
        End If
        udtStripe.StripePlaidName = txtName.Text.Trim()
        udtStripe.StripeRepeatWidth = dW
        udtStripe.StripeRepeatLength = dL
        udtStripe.StripeWidth = vDist
        udtStripe.WidthColor = vColor
        udtStripe.NumVertStripes = vDist.Length
        udtStripe.StripeLength = hDist
        udtStripe.LengthColor = hColor
        udtStripe.NumHorzStripes = hDist.Length
        SaveStripesRecord()
        ' gActiveCAD is pointed at the material sheet's stripe drawing before ShowStripePlaid
        ' runs.
        gActiveCAD = frmMaterials.CADStripes
        ShowStripePlaid()
        ' Setting DialogResult closes a form opened with ShowDialog and returns OK to its caller.
        DialogResult = DialogResult.OK
    End Sub

End Class
