' Lets the user pick a size, style or client from one list and selects the matching placed pieces
' in the active CAD drawing. On load, the global tool code glCurrUserTool sets the caption and
' picks which loader fills lstSizes. The Select handler reads the same code and maps the chosen
' list index back to a style and size, or a style and client, by repeating that loader's loops and
' filters. It then passes a symbol-name suffix to SelectPieces. Each loader and its branch in the
' Select handler must loop in the same order, or indices point at the wrong pieces.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors

Public Class frmSizeSelect


    ''' <summary>
    ''' Set only while the form loads, so Select clicks made during filling are ignored; the Finally
    ''' block clears it even when a loader throws.
    ''' </summary>
    Private bIsLoading As Boolean = False
    'ImageListBoxControl - To populate the sizes listbox.
    Private Sub frmSizeSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Any other tool code leaves the list empty and the caption unchanged.
            Select Case glCurrUserTool
                Case 1079
                    Text = "Select by Size"
                    LoadSizeManager()
                Case 1080
                    Text = "Select by Style"
                    LoadStyleManager()
                Case 1081
                    Text = "Select by Client"
                    LoadClientManager()
            End Select
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub btnSizeSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.ItemClick
        Dim iIndex As Integer
        Dim lHandle As Long = -1
        Dim lColor As Long
        Dim bResult As Boolean

        Try
            If Not bIsLoading Then
                Select Case glCurrUserTool
                    Case 1079
                        ' The list holds each style's laid sizes in turn (LoadSizeManager), and
                        ' graded pieces are placed as piece_size_style# (LoadNewGradedPatternsMarker).
                        For iStyle As Integer = 0 To udtLayout.StyleCount - 1
                            For iSize As Integer = 0 To udtSizeRange.SizeCount - 1
                                ' Using the same qty > 0 filter as LoadSizeManager means only
                                ' listed sizes advance iIndex. For example, if style 1 has sizes S
                                ' and M laid and style 2 has only M, index 2 gives the suffix
                                ' "_M_2".
                                If giSizesQty(iStyle, iSize) > 0 Then
                                    ' The loops do not exit on a match, but only one position can
                                    ' equal the selection. A selection of -1 matches nothing.
                                    If iIndex = lstSizes.SelectedIndex Then SelectPieces("_" & udtSizeRange.Sizes(iSize) & "_" & CStr(iStyle + 1))
                                    iIndex += 1
                                End If
                            Next iSize
                        Next iStyle
                    Case 1080
                        ' Style list items are added in order 0 to StyleCount - 1, and pieces are placed as
                        ' piece_style# or piece_size_style#, client pieces as piece_client + style#
                        ' (modLoadMarkers; XData slot 4 holds a graded piece's size). With nothing picked
                        ' the index is -1.
                        iIndex = lstSizes.SelectedIndex
                        If iIndex >= 0 And udtLayout.LayoutType = CLIENT_OPTION Then
                            ' For example, with style index 0 and a client "A", the suffix is
                            ' "_A1".
                            For iClient As Integer = 0 To giClientCount(iIndex, iIndex) - 1
                                SelectPieces("_" & gsClientList(iIndex, iClient) & CStr(iIndex + 1))
                            Next iClient
                        ElseIf iIndex >= 0 Then
                            ' For example, index 2 gives "_3", which also matches sized pieces of
                            ' that style such as "x_M_3".
                            SelectPieces("_" & CStr(iIndex + 1))
                        End If
                    Case 1081
                        ' The list holds each style's clients in turn (LoadClientManager), and client
                        ' pieces are placed as piece_client + style# (LoadNewClientPatternsMarker).
                        For iStyle As Integer = 0 To udtLayout.StyleCount - 1
                            For iClient As Integer = 0 To giClientCount(iStyle, iStyle) - 1
                                ' For example, with clients A and B under style 1 and C under
                                ' style 2, index 2 gives "_C2".
                                If iIndex = lstSizes.SelectedIndex Then SelectPieces("_" & gsClientList(iStyle, iClient) & CStr(iStyle + 1))
                                iIndex += 1
                            Next iClient
                        Next iStyle
                End Select
            End If
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>Selects the placed pieces whose symbol name ends with sEnd, then redraws.</summary>
    Private Sub SelectPieces(ByVal sEnd As String)
        Dim lHandle As Long = -1
        ' Visits each valid entity in turn and adds the matching ones to the selection; pieces
        ' that are already selected stay selected.
        Dim bFound As Boolean = gActiveCAD.FirstValid(lHandle)
        While bFound
            If gActiveCAD.GetSymbolName(lHandle).EndsWith(sEnd) Then gActiveCAD.SetSelected(lHandle, True)
            bFound = gActiveCAD.NextValid(lHandle)
        End While
        ' Redraws once after the loop, so every new selection shows together.
        gActiveCAD.RedrawTool()
    End Sub

    Private Sub LoadClientManager()
        Try
            lstSizes.Items.Clear()
            For iCntr As Integer = 0 To udtLayout.StyleCount - 1
                ' The diagonal entry holds the style's client count.
                Dim iClientQty As Integer = giClientCount(iCntr, iCntr)

                ' A style with a client count of zero adds no rows.
                For iCntr2 As Integer = 0 To iClientQty - 1
                    lstSizes.Items.Add(gsClientList(iCntr, iCntr2))
                Next iCntr2
            Next iCntr

            ' Leaves nothing picked, so Select does nothing until the user chooses a row.
            lstSizes.SelectedIndex = -1
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub LoadStyleManager()
        Try
            lstSizes.Items.Clear()
            For iCntr As Integer = 0 To udtLayout.StyleCount - 1
                lstSizes.Items.Add(udtLayout.StylesList(iCntr))
            Next iCntr
            lstSizes.SelectedIndex = -1
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub LoadSizeManager()
        Try
            lstSizes.Items.Clear()

            For iStlyeCtr As Integer = 0 To udtLayout.StyleCount - 1

                For iSzCntr As Integer = 0 To udtSizeRange.SizeCount - 1

                    If giSizesQty(iStlyeCtr, iSzCntr) > 0 Then
                        ' Rows read like "StyleName Size M"; this text is for display only,
                        ' because selection works from the index.
                        lstSizes.Items.Add(udtLayout.StylesList(iStlyeCtr) & " Size " & udtSizeRange.Sizes(iSzCntr))
                    End If
                Next iSzCntr
            Next iStlyeCtr

            lstSizes.SelectedIndex = -1
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Private Sub btnDone_Click(sender As System.Object, e As System.EventArgs) Handles btnDone.ItemClick
        ''Setting Variables
        glCurrUserTool = 0
        ' Resetting the tool code to 0 before disposing ends the select mode that opened this
        ' form.
        Dispose()
    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub


End Class
