' Sets up and drives the style sheet editor form. The load handler applies the skin, resizes the
' style schedule arrays and maps the global body type to combo text. It then fills the combos and
' the style tree and clears the sheet, all while bIsLoading is True so that the change handlers
' ignore these programmatic updates. Afterwards the selection and checkbox handlers copy the
' user's choices into udtStyle. The New command wipes the sheet, pattern tree and drawing after
' confirmation, and Open hands off to OpenStyle.
Imports DevExpress.XtraEditors.Filtering.Templates
Imports System.ComponentModel
Imports DevExpress.Drawing
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraLayout
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting.Control
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Reflection
Imports DevExpress.Utils.GesturesPrivate
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class frmStyles
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmStyles_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load

        ' bResult is never changed, so the second Case in the StylesExpand select below works as
        ' Case True.
        Dim bResult As Boolean = True

        Try

            ' Set before any control is filled so the SelectedIndexChanged and CheckedChanged
            ' handlers return early; the Finally block resets it even when loading fails.
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            giStylesFormFlag = 0
            gsFormFlag = Me.Name

            ' NOTE: This step must be done every time a new style sheet is CLEARED OR OPENED - dynamic arrays
            ReDim udtStyleSchedule.Target(12)
            ReDim udtStyleSchedule.Actual(12)
            ReDim udtStyleSchedule.By(12)
            ReDim udtStyleSchedule.Milestone(12)
            ReDim udtStyleSchedule.UseDate(12)

            ' Body type 1 gives Men, 2 gives Children, and any other value, including 0, gives
            ' Women; the edit combo and the filter combo get the same text.
            Select Case udtGlobal.BodyType

                Case 1
                    cboBodyType.Text = "Men"
                    cboShowBodyType.Text = "Men"

                Case 2
                    cboBodyType.Text = "Children"
                    cboShowBodyType.Text = "Children"

                Case Else
                    cboBodyType.Text = "Women"
                    cboShowBodyType.Text = "Women"

            End Select

            ' The filters start unrestricted, with garment type and season both "All", matching
            ' the combo text set just after.
            udtShow.ShowBodyType = udtGlobal.BodyType
            udtShow.ShowGarmentType = "All"
            udtShow.ShowSeason = "All"

            cboShowGarment.Text = "All"
            cboShowSeason.Text = "All"

            LoadStyleArrays()

            LoadShowViewCombo()

            LoadSeasonCombo()

            LoadStylesListBox()

            LoadGarmentTypeCombo()

            LoadShowGarmentTypeCombo()

            LoadShowSeasonCombo()

            chkStyleActive.Checked = True

            udtStyle.StyleActive = True

            chkExpand.Checked = udtShow.StylesExpand

            ' Expands or collapses the style tree to match the saved preference shown in
            ' chkExpand.
            Select Case udtShow.StylesExpand

                Case False
                    tvStyles.CollapseAll()

                Case bResult
                    tvStyles.ExpandAll()

            End Select

            ' Runs after every combo is filled and while bIsLoading is still True, so clearing the
            ' fields does not write back into udtStyle through the handlers.
            ClearStyleSheet()

            ' NOTE: RichTextBox is initialized in designer as NOT read-only
            rtfEdit.ReadOnly = gbReleaseMode

            txtDate.Text = Today.ToShortDateString()

        Catch ex As Exception

            ' Reports the failure under this method's name; the Finally block still runs.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        Finally

            bIsLoading = False

        End Try

    End Sub

    Private Sub LoadShowViewCombo()

        cboShowView.Properties.Items.Add("Show All Styles")
        cboShowView.Properties.Items.Add("Show Active Styles")
        cboShowView.Properties.Items.Add("Show Date Range")

        ' A ShowView of 1 preselects active styles, and any other value shows all styles, so "Show
        ' Date Range" is never preselected here.
        Select Case udtShow.ShowView

            Case 1
                cboShowView.Text = "Show Active Styles"

            Case Else
                cboShowView.Text = "Show All Styles"

        End Select

    End Sub

    Private Sub cboSeason_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSeason.SelectedIndexChanged

        If bIsLoading Then Return

        ' A SelectedIndex of -1 means no selection, and this check keeps ToString from being
        ' called on a missing item.
        If cboSeason.SelectedIndex >= 0 Then udtStyle.Season = cboSeason.SelectedItem.ToString()

    End Sub

    Private Sub cboGarmentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGarmentType.SelectedIndexChanged

        If bIsLoading Then Return

        Try
            Dim iIndex As Integer = cboGarmentType.SelectedIndex

            If cboGarmentType IsNot Nothing And cboGarmentType.SelectedIndex >= 0 Then udtStyle.sGarmentType = cboGarmentType.SelectedItem.ToString()

            ' The warning is shown after sGarmentType is stored, so the custom type stays selected
            ' and the message only informs the user.
            If CheckForCustomGarmentType() Then
                Dim sWarning As String = "A custom garment type has been selected.  Please note that custom garment types " &
                    "cannot be used for styles to be altered in Made to Fit or graded with the measurement grading method." & vbCrLf & vbCrLf
                sWarning = sWarning & "Custom garment types can only be used for garments to be graded by the coordinate " &
                    "grading or point grading methods.  Custom garment types can be used for styles that will be laid in Marker Layout."
                CustomBox(sWarning, 1)
            End If

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Logs without a dialog, since this handler fires on every selection change.
            GeneralErrorNoDialog(sProcName, ex)

        End Try

    End Sub

    Private Sub chkStyleActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStyleActive.CheckedChanged

        If bIsLoading Then Return

        udtStyle.StyleActive = chkStyleActive.Checked

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.ItemClick

        sMsg = "This command CANNOT be undone.  Clear style sheet?"
        ' CustomBox style 2 asks for confirmation, and only a return of 2 goes ahead with
        ' clearing.
        iResponse = CustomBox(sMsg, 2)

        If iResponse = 2 Then

            ' need the empty style number to signal that style sheet is cleared
            udtStyle.StyleNum = ""

            ClearStyleSheet()

            ' Beyond the sheet fields, clearing also empties the pattern tree and the CAD drawing,
            ' then redraws so the canvas shows blank. bStyleSaved False marks the cleared sheet as
            ' unsaved.
            tvPatterns.Nodes.Clear()

            CAD1.ClearDrawing()

            CAD1.RedrawTool()

            bStyleSaved = False

        End If

    End Sub

    Private Sub btnOpen_ItemClick(sender As Object, e As EventArgs) Handles btnOpen.ItemClick

        ' All opening work, including any prompts, is left to OpenStyle.
        OpenStyle()

    End Sub

End Class
