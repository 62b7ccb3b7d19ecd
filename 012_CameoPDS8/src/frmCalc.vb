' Implements an always-on-top calculator window with four-operation arithmetic, percent and two
' circle conversions, all reading and writing one display label. An operator button stores the
' shown value in Operand1, records the operator and sets clearDisplay, so the next digit or period
' starts a new entry. Equals then reads Operand2 from the display and applies the stored operator.
' Key presses are routed to the matching buttons through PerformClick, so keyboard and mouse input
' follow one path. The circle-type option buttons set iCircleType and switch which conversion
' button is enabled; the conversions work on the current display value.
Imports System.Math
Imports DevExpress.XtraEditors

Public Class frmCalc
    Private iCircleType As Short = 0 '0 = Full Circle  1 = Quarter Circle   2 = Half Circle  3 = 3/4 Circle
    ''' <summary>
    ''' Set to True after an operator, Equals, Percent or Clear Entry; the next digit or period
    ''' empties the display first and resets it.
    ''' </summary>
    Private clearDisplay As Boolean
    Private Operand1 As Double
    Private Operand2 As Double
    ''' <summary>
    ''' Stays Nothing until an operator button is clicked; Equals matches it against "+", "-", "*"
    ''' and "/".
    ''' </summary>
    Private MathOperator As String

    Private Sub frmCalc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseDocker()
    End Sub

    Private Sub frmCalc_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Places the window at (500, 500) when no docker point is saved (0,0) or when the saved X
        ' is more than 200 pixels past the left of udtDisplay's right edge. With Width 1920, an X
        ' of 1800 exceeds 1720, so the fallback position is used.
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Me.TopMost = True

        If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(500, 500)
        Else
            If udtFormSettings.formDockerPt.X > udtDisplay.Width - 200 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = udtFormSettings.formDockerPt
            End If
        End If
    End Sub

    Private Sub DigitClick(ByVal sender As Object, ByVal e As EventArgs) Handles btn0.Click, btn1.Click,
                                                                                             btn2.Click, btn3.Click,
                                                                                             btn4.Click, btn5.Click,
                                                                                             btn6.Click, btn7.Click,
                                                                                             btn8.Click, btn9.Click
        ' Starts a fresh number after an operator or result instead of appending to it; without
        ' this, typing 5 after a result of 12 would show 125.
        If clearDisplay Then
            lblDisplay.Text = String.Empty
            clearDisplay = False
        End If
        ' Each digit button's own caption is the digit it appends, so one handler serves all ten
        ' buttons.
        lblDisplay.Text &= CType(sender, SimpleButton).Text
        btnEquals.Focus()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        lblDisplay.Text = String.Empty
        btnEquals.Focus()
    End Sub

    Private Sub btnPeriod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPeriod.Click
        If clearDisplay Then
            lblDisplay.Text = String.Empty
            clearDisplay = False
        End If
        ' Keeps one decimal point per entry; a second press changes nothing but still moves focus.
        If lblDisplay.Text.IndexOf(".") >= 0 Then
            btnEquals.Focus()
            Exit Sub
        End If
        lblDisplay.Text &= "."
        btnEquals.Focus()
    End Sub

    Private Sub btnPlus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlus.Click
        ' Captures the first operand at the moment the operator is chosen, so the display can then
        ' be overwritten by the second operand.
        Operand1 = Convert.ToDouble(lblDisplay.Text)
        MathOperator = "+"
        clearDisplay = True
        btnEquals.Focus()
    End Sub

    Private Sub btnEquals_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEquals.Click
        Dim result As Double

        Try
            Operand2 = Convert.ToDouble(lblDisplay.Text)
            ' With no stored operator, no case matches and result stays at its default 0. Division
            ' by zero skips the assignment, so the display also shows 0.
            Select Case MathOperator
                Case "+"
                    result = Operand1 + Operand2
                Case "-"
                    result = Operand1 - Operand2
                Case "*"
                    result = Operand1 * Operand2
                Case "/"
                    If Not Operand2 = 0 Then result = Operand1 / Operand2
            End Select
            lblDisplay.Text = result.ToString
            ' Allows chaining: a following operator reads this result as Operand1, and a following
            ' digit replaces it.
            clearDisplay = True
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            Dim msgReply As Integer = CustomBox(strProcName & " " & ex.Message, vbOKCancel)
        End Try
    End Sub

    Private Sub btnMinus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMinus.Click
        Operand1 = Convert.ToDouble(lblDisplay.Text)
        MathOperator = "-"
        clearDisplay = True
        btnEquals.Focus()
    End Sub

    Private Sub btnMultiply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMultiply.Click
        Operand1 = Convert.ToDouble(lblDisplay.Text)
        MathOperator = "*"
        clearDisplay = True
        btnEquals.Focus()
    End Sub

    Private Sub btnDivide_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDivide.Click
        Operand1 = Convert.ToDouble(lblDisplay.Text)
        MathOperator = "/"
        clearDisplay = True
        btnEquals.Focus()
    End Sub

    Private Sub btnClearEntry_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearEntry.Click
        ' Sets the display to "0.", which differs from the exact "0" text that the circle
        ' conversions test for.
        lblDisplay.Text = "0."
        clearDisplay = True
        btnEquals.Focus()
    End Sub

    Private Sub btnPercent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPercent.Click
        ' A zero value leaves the display as it is; otherwise, for example, 25 becomes 0.25 and
        ' the next digit starts a new entry.
        If Convert.ToDouble(lblDisplay.Text) = 0 Then
            btnEquals.Focus()
            Exit Sub
        End If

        lblDisplay.Text = (Convert.ToDouble(lblDisplay.Text) / 100).ToString()
        clearDisplay = True
        btnEquals.Focus()
    End Sub

    Private Sub CalculatorForm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Each key is routed through PerformClick so it runs the same handler as the button; keys
        ' not listed are ignored.
        Select Case e.KeyChar
            'numbers
            Case "1"
                btn1.PerformClick()
                Exit Select
            Case "2"
                btn2.PerformClick()
                Exit Select
            Case "3"
                btn3.PerformClick()
                Exit Select
            Case "4"
                btn4.PerformClick()
                Exit Select
            Case "5"
                btn5.PerformClick()
                Exit Select
            Case "6"
                btn6.PerformClick()
                Exit Select
            Case "7"
                btn7.PerformClick()
                Exit Select
            Case "8"
                btn8.PerformClick()
                Exit Select
            Case "9"
                btn9.PerformClick()
                Exit Select
            Case "0"
                btn0.PerformClick()
                Exit Select
            Case "."
                btnPeriod.PerformClick()
                Exit Select
            'when C (Clear) is pressed, clear lblDisplay
            Case "C", "c"
                btnClear.PerformClick()
                Exit Select
            Case "+"
                btnPlus.PerformClick()
                Exit Select
            Case "-"
                btnMinus.PerformClick()
                Exit Select
            Case "*"
                btnMultiply.PerformClick()
                Exit Select
            Case "/"
                btnDivide.PerformClick()
                Exit Select
            Case "%"
                btnPercent.PerformClick()
                Exit Select
            Case "="
                btnEquals.PerformClick()
                Exit Select
        End Select
    End Sub

    Private Sub CalculatorForm_Keydown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is handled on KeyDown rather than in KeyPress and is marked handled after it
        ' triggers Equals.
        If e.KeyData = Keys.Enter Then
            btnEquals.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub optFullCircle_CheckedChanged(sender As Object, e As EventArgs) Handles optFullCircle.Click
        iCircleType = 0
        ' Only the full-circle option re-enables cmdConvertCircle and disables cmdConvertRadians;
        ' the other options enable cmdConvertRadians and leave cmdConvertCircle as it is.
        cmdConvertCircle.Enabled = True
        cmdConvertRadians.Enabled = False
    End Sub

    Private Sub optHalfCircle_CheckedChanged(sender As Object, e As EventArgs) Handles optHalfCircle.Click
        iCircleType = 2
        cmdConvertRadians.Enabled = True
    End Sub

    Private Sub optQuarterCircle_CheckedChanged(sender As Object, e As EventArgs) Handles optQuarterCircle.Click
        iCircleType = 1
        cmdConvertRadians.Enabled = True
    End Sub

    Private Sub optThreeQtrCircle_CheckedChanged(sender As Object, e As EventArgs) Handles optThreeQtrCircle.Click
        iCircleType = 3
        cmdConvertRadians.Enabled = True
    End Sub

    Private Sub cmdConvertCircle_Click(sender As Object, e As EventArgs) Handles cmdConvertCircle.Click
        Dim dRadians As Double
        Dim dRadius As Double
        Dim dCircumference As Double

        If lblDisplay.Text = "0" Then Exit Sub

        dCircumference = Convert.ToDouble(lblDisplay.Text)
        ' Treats the display as the arc length of the chosen fraction of a circle and computes its
        ' radius: the full-circle radius C/(2π) is scaled by the reciprocal of the fraction. For
        ' example, 6.2832 gives about 1 for a full circle, 4 for a quarter, 2 for a half and 1.333
        ' for three quarters.
        Select Case iCircleType
            Case 0 'Full Circle
                dRadius = dCircumference / (PI * 2)
                dRadians = dRadius
            Case 1 '1/4 Circle
                dRadius = dCircumference / (PI * 2)
                dRadians = dRadius
                dRadians = dRadians * 4
            Case 2 '1/2 Circle
                dRadius = dCircumference / (PI * 2)
                dRadians = dRadius
                dRadians = dRadians * 2
            Case 3 '3/4 Circle
                dRadius = dCircumference / (PI * 2)
                dRadians = dRadius
                dRadians = dRadians * (4 / 3)
        End Select

        ' The value held in dRadians is passed through RoundNum before it replaces the display.
        lblDisplay.Text = RoundNum(dRadians).ToString
    End Sub

    Private Sub cmdConvertRadians_Click(sender As Object, e As EventArgs) Handles cmdConvertRadians.Click
        Dim dCircumference As Double
        Dim dRadius As Double

        If lblDisplay.Text = "0" Then Exit Sub

        dRadius = Convert.ToDouble(lblDisplay.Text)
        ' Treats the display as a radius and returns the full circumference 2πr. For example, a
        ' radius of 1 gives about 6.2832, which then goes through RoundNum. iCircleType is not
        ' used here.
        dCircumference = (PI * 2) * dRadius
        lblDisplay.Text = RoundNum(dCircumference).ToString
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        ' Returns the global tool state to idle before the form is disposed.
        glCurrUserTool = enumUserTool.IDLE_TOOL
        Dispose()
    End Sub

End Class
