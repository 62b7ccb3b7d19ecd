''' <summary>
''' The Decimal toolbar button's chart: the fractions of an inch in sixteenths with their decimal
''' and centimetre values, so a fractional measure can be typed into the decimal combo boxes.
''' </summary>
Public Class frmDecimal
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lstDecimal As ListBox
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        lstDecimal = New ListBox With {.Dock = DockStyle.Fill, .Font = New Font("Courier New", 10.0!)}
        btnOK = New DevExpress.XtraEditors.SimpleButton With {.Text = "OK", .Dock = DockStyle.Bottom, .Height = 30}
        Me.Text = "Decimal Equivalents"
        Me.ClientSize = New Size(300, 420)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(lstDecimal)
        Me.Controls.Add(btnOK)
    End Sub

    Private Sub frmDecimal_Load(sender As Object, e As EventArgs) Handles Me.Load
        lstDecimal.Items.Clear()
        For i As Integer = 1 To 16
            lstDecimal.Items.Add(DecimalLine(i))
        Next
    End Sub

    ''' <summary>One line of the chart: i/16 reduced, its decimal inches and centimetres.</summary>
    Friend Shared Function DecimalLine(ByVal iSixteenths As Integer) As String
        Dim n As Integer = iSixteenths, d As Integer = 16
        Do While n Mod 2 = 0 And d > 1
            n \= 2 : d \= 2
        Loop
        Dim dInches As Double = iSixteenths / 16
        Return (n & "/" & d).PadRight(8) & dInches.ToString("0.0000").PadRight(10) & (dInches * 2.54).ToString("0.000") & " cm"
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
