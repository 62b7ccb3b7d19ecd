' A floating tool window that measures selected CAD entities and does simple arithmetic on pairs
' of lengths. It has two independent rows, each with two length boxes and one result label. Pick
' buttons fill an empty box with the rounded length of the current selection, and operator buttons
' combine that row's two values into its result label. TMObjectIndex records which row was used
' last, and srcBtn holds the button that raised the latest click. Both the close box and the done
' button clear the active tool, store the window position and save settings.
Imports System.Reflection

Public Class frmTapeMeas
    ''' <summary>
    ''' Row selector: 0 means txtTM0, txtTM1 and lblTM0; 1 means txtTM2, txtTM3 and lblTM1. Both the
    ''' pick and the operator handlers set it.
    ''' </summary>
    Dim TMObjectIndex As Integer = 0
    Dim bIsloading As Boolean = False
    Dim sMsg As String
    Dim iResponse As Integer = 0
    Dim srcBtn As DevExpress.XtraEditors.SimpleButton
    Dim bReturnVal As Boolean = False


    ''' <summary>
    ''' Closing by the window's close box runs the same save steps as cmdExit_Click, so the position
    ''' is kept either way.
    ''' </summary>
    Private Sub frmTapeMeas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        glCurrUserTool = 0

        'Save form settings
        udtFormSettings.formTapeMeasPt = Me.Location

        UpdateMTFSettings()
        Me.Dispose()
    End Sub

    Private Sub frmTapeMeas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'Position the form
            If udtFormSettings.formTapeMeasPt.X <= 0 Then
                udtFormSettings.formTapeMeasPt.X = 700
            End If
            If udtFormSettings.formTapeMeasPt.Y <= 0 Then
                udtFormSettings.formTapeMeasPt.Y = 200
            End If
            Me.Location = udtFormSettings.formTapeMeasPt

            txtTM0.Focus()
            Me.TopMost = True

        Catch excep As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, excep)
        End Try
    End Sub

    ''' <summary>
    ''' All four pick buttons share this handler. Each button's Tag must convert to an integer from
    ''' 1 to 4, matching a case in TapeMeasureEvent, or nothing is filled.
    ''' </summary>
    Private Sub btnTM0_Click(sender As Object, e As EventArgs) Handles btnTM0.Click, btnTM1.Click, btnTM2.Click, btnTM3.Click
        srcBtn = sender
        If bIsloading = False And srcBtn IsNot Nothing Then
            TapeMeasureEvent(CInt(srcBtn.Tag))
        End If
    End Sub

    Private Sub cmdTMSignButtons_Click(sender As System.Object, e As System.EventArgs) Handles TMSign4.Click, TMSign5.Click, TMSign6.Click, TMSign7.Click, TMSign3.Click, TMSign2.Click, TMSign1.Click, TMSign0.Click
        '1. Assign tag value to srcBtn
        '2. Switch tag value
        '3. Continue or Exit depending on selection
        Dim dVal1 As Double = 0.0
        Dim dVal2 As Double = 0.0
        Dim dResult As Double = 0.0

        Try
            srcBtn = sender
            If Not srcBtn Is Nothing Then
                ' Tags 0 to 3 belong to the first row and 4 to 7 to the second. The row chosen
                ' here decides which pair of boxes is read below.
                Dim iTag As Integer = CInt(srcBtn.Tag)
                If Not bIsloading Then
                    Select Case CInt(srcBtn.Tag)
                        Case 0, 1, 2, 3
                            TMObjectIndex = 0
                        Case 4, 5, 6, 7
                            TMObjectIndex = 1
                    End Select
                End If

                Select Case TMObjectIndex
                    Case 0
                        'validate text boxes
                        If txtTM0.Text = "" Or txtTM1.Text = "" Then
                            sMsg = My.Resources.str1420
                            iResponse = CustomBox(sMsg, 1)
                            Exit Sub
                        End If
                        dVal1 = CDbl(txtTM0.Text)
                        dVal2 = CDbl(txtTM1.Text)

                    Case 1
                        'validate text boxes
                        If txtTM2.Text = "" Or txtTM3.Text = "" Then
                            sMsg = My.Resources.str1421
                            iResponse = CustomBox(sMsg, 1)
                            Exit Sub
                        End If
                        dVal1 = CDbl(txtTM2.Text)
                        dVal2 = CDbl(txtTM3.Text)
                End Select

                ' The operator is the tag modulo 4: 0 adds, 1 subtracts, 2 multiplies and 3
                ' divides. For example, tag 6 with 12.5 and 2 writes 25 to lblTM1.
                Select Case iTag
                    Case 0, 4
                        dResult = dVal1 + dVal2
                    Case 1, 5
                        dResult = dVal1 - dVal2
                    Case 2, 6
                        dResult = dVal1 * dVal2
                    Case 3, 7
                        dResult = dVal1 / dVal2
                End Select

                ' Rounds to at most three decimals by going through text. For example, 10 / 3
                ' formats as "3.333" and converts back to 3.333.
                dResult = CDbl(Format(dResult, "0.###"))


                Select Case TMObjectIndex
                    Case 0
                        lblTM0.Text = CStr(dResult)
                    Case 1
                        lblTM1.Text = CStr(dResult)
                End Select

            End If

        Catch excep As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, excep)
        End Try
    End Sub

    Private Sub cmdTMClear0_Click(sender As System.Object, e As System.EventArgs) Handles btnTMClear0.Click
        txtTM0.Text = ""
        txtTM1.Text = ""

        lblTM0.Text = ""

        txtTM0.BackColor = Color.White
        txtTM1.BackColor = Color.White

        ' Clearing a row also deselects everything in the active drawing, so the next pick starts
        ' from a new selection.
        gActiveCAD.DeSelectAll()
    End Sub

    Private Sub cmdTMClear1_Click(sender As System.Object, e As System.EventArgs) Handles btnTMClear1.Click
        txtTM2.Text = ""
        txtTM3.Text = ""

        lblTM1.Text = ""

        txtTM2.BackColor = Color.White
        txtTM3.BackColor = Color.White

        gActiveCAD.DeSelectAll()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles btnTMDone.Click
        glCurrUserTool = 0

        'Save form settings
        udtFormSettings.formTapeMeasPt = Me.Location

        UpdateMTFSettings()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Needs something selected in the active drawing, otherwise it shows a message and does
    ''' nothing. A box is filled only while it is empty, so a filled box must be cleared before it
    ''' can be re-measured. The length is rounded to udtGlobal.RoundUnits decimals; with 2, a length
    ''' of 12.3456 becomes "12.35".
    ''' </summary>
    Private Sub TapeMeasureEvent(senderTag As Integer)
        Dim dLen As Double = 0.0

        Try
            If Not gActiveCAD.IsAnythingSelected() Then
                sMsg = My.Resources.str1420
                iResponse = CustomBox(sMsg, 1)
                Exit Sub
            End If

            Select Case senderTag
                Case 1
                    If txtTM0.Text = "" Then
                        dLen = GetEntityLength()
                        txtTM0.Text = Math.Round(dLen, udtGlobal.RoundUnits).ToString
                        TMObjectIndex = 0
                    End If

                Case 2
                    If txtTM1.Text = "" Then
                        dLen = GetEntityLength()
                        txtTM1.Text = Math.Round(dLen, udtGlobal.RoundUnits).ToString
                        TMObjectIndex = 0
                    End If

                Case 3
                    If txtTM2.Text = "" Then
                        dLen = GetEntityLength()
                        txtTM2.Text = Math.Round(dLen, udtGlobal.RoundUnits).ToString
                        TMObjectIndex = 1
                    End If

                Case 4
                    If txtTM3.Text = "" Then
                        dLen = GetEntityLength()
                        txtTM3.Text = Math.Round(dLen, udtGlobal.RoundUnits).ToString
                        TMObjectIndex = 1
                    End If
            End Select


        Catch excep As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, excep)
        End Try
    End Sub

    Private Sub btnTMCopy0_Click(sender As Object, e As EventArgs) Handles btnTMCopy0.Click
        ' Copies the row's result into the copy field. An empty result leaves the field's previous
        ' value in place.
        txtCopyLength.Caption = "Length:"
        If lblTM0.Text <> "" Then txtCopyLength.EditValue = lblTM0.Text
    End Sub

    Private Sub btnTMCopy1_Click(sender As Object, e As EventArgs) Handles btnTMCopy1.Click
        txtCopyLength.Caption = "Length:"
        If lblTM1.Text <> "" Then txtCopyLength.EditValue = lblTM1.Text
    End Sub

End Class
