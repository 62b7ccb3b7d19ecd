' Totals the pieces to be laid across every non-deleted style, sizes the shared piece array from
' that total, then builds the marker criteria document and shows it in the editor. The two
' checkboxes mirror the global rotate and lay-all flags in both directions. Back and Next dispose
' this form and show the neighbouring form under the main form.
Imports System.Reflection
Imports System.IO

Public Class frmLayoutReview
    Private bIsLoading As Boolean = True

    Private Sub frmLayoutReview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sDocxPath As String = ""

        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Under the Metropolis skin the form grows 40 pixels taller and 25 wider.
            Select Case udtGlobal.SkinName
                Case "Metropolis"
                    Me.Height = Me.Height + 40
                    Me.Width = Me.Width + 25


            End Select

            ' Setting Checked can raise the CheckedChanged handlers below, which only write the
            ' same value back.
            chkRotate.Checked = gbRotateAllPatterns
            chkLayAll.Checked = gbLayAllPatterns

            Dim iSizeCount As Integer, i As Integer


            ' This loop finds TotalPieceCount for use in Dim Area of Cutting Ticket Module.
            udtLayout.TotalPieceCount = 0
            For i = 0 To udtLayout.StyleCount - 1
                With udtLayout
                    If .StylesList(i) = "Deleted" Then
                        Continue For
                    End If
                    udtStyle.StyleNum = .StylesList(i)
                    udtGlobal.PatternType = .ModuleList(i)
                End With
                Call LoadStyleRecord()
                Call LoadPatternRecord()

                'This loads the Nested Marker Graded Pattern Record to get an iSizecount

                If udtGlobal.PatternType = 4 Then
                    iSizeCount = 0
                    Call LoadSizeRangeRecord()

                    ' GetTotalPatternCount reads udtPatterns and udtSizeRange, so it must follow
                    ' both loads for this style.
                    iSizeCount = GetTotalPatternCount(i)
                    udtLayout.TotalPieceCount = udtLayout.TotalPieceCount + iSizeCount

                ElseIf udtGlobal.PatternType = 5 Then
                    ' Type 5 multiplies by the diagonal client entry: 6 pieces with
                    ' giClientCount(i, i) = 3 adds 18.
                    udtLayout.TotalPieceCount = udtLayout.TotalPieceCount + (udtPatterns.NumPieces * giClientCount(i, i))
                Else
                    udtLayout.TotalPieceCount = udtLayout.TotalPieceCount + udtPatterns.NumPieces
                End If

            Next i

            ' This must follow the counting loop. VB bounds are inclusive, so each dimension has
            ' one spare slot.
            ReDim gsPieceArray(udtLayout.StyleCount, udtLayout.TotalPieceCount)
            Call GetDOCXPath("Layout", sDocxPath)

            Call GenerateMarkerCriteria(sDocxPath)

            If File.Exists(sDocxPath) Then
                RTFLoadDocument(rtfEdit, sDocxPath)
            End If

            chkRotate.Visible = True
            chkLayAll.Visible = True
        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod.Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub chkLayAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLayAll.CheckedChanged
        gbLayAllPatterns = chkLayAll.Checked
    End Sub

    Private Sub chkRotate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRotate.CheckedChanged
        gbRotateAllPatterns = chkRotate.Checked
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.ItemClick
        ' Disposing lets a later visit create a fresh default instance that reruns the load
        ' totals.
        Me.Dispose()

        frmYardage.MdiParent = frmMain

        frmYardage.Show()
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.ItemClick
        Me.Dispose()
        frmMaterialSetup.MdiParent = frmMain
        frmMaterialSetup.Show()
    End Sub

    Private Function GetTotalPatternCount(ByVal i As Integer) As Integer

        Dim k As Integer = 0

        Try

            ' Adds one per unit of quantity for each selected piece: 2 selected pieces with size
            ' quantities 3, 0 and 2 give 10.
            For y = 0 To udtPatterns.NumPieces - 1
                If gbPatternList(i, y) = False Then Continue For
                For j = 0 To udtSizeRange.SizeCount - 1
                    If giSizesQty(i, j) > 0 Then
                        For size As Integer = 0 To giSizesQty(i, j) - 1
                            k = k + 1
                        Next
                    End If
                Next
            Next
            Return k
        Catch ex As Exception
            Call GeneralError(MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Function

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

End Class
