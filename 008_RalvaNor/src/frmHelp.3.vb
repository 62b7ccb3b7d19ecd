' Drives a help window's tabs, trees and toolbar. Choosing a tab or a tree node regenerates a help
' page through shared helpers, then points that tab's web browser at the resulting file. The combo
' boxes rebuild their trees from one set of filter flags. Form-level fields carry state between
' handlers: sArticleName and sModule hold the current topic, and iTabSelected records which tab is
' active for the zoom and print buttons. The static iModule inside the tab handler remembers the
' last article tab, so the guided-document tab knows what to render, while printing and saving
' both work through the rtfEdit editor.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraRichEdit
Imports System.IO

Partial Public Class frmHelp
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Regenerates the Guided Learning page for the clicked node; the trimmed node text becomes
    ''' sArticleName, which the print and save buttons later reuse.
    ''' </summary>
    Private Sub tvLearning_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvLearning.AfterSelect

        Try
            ' Selection events raised while bIsLoading is True, such as while the trees are being
            ' filled, are ignored, so no page is generated for them.
            If bIsLoading = True Then Exit Sub
            sArticleName = Trim(tvLearning.SelectedNode.Text)
            CreateHelpDoc("Learning", sArticleName, False)
            ' Navigation happens only when the generated file exists, so a topic that produced no
            ' file leaves the previous page showing.
            If File.Exists(gsArticleHTML) Then webLearning.Navigate(gsArticleHTML)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the learning tree, but for the Classes tab: the node text picks a "Class"
    ''' document and webClasses shows it.
    ''' </summary>
    Private Sub tvClasses_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvClasses.AfterSelect

        Try
            If bIsLoading = True Then Exit Sub
            sArticleName = Trim(tvClasses.SelectedNode.Text)
            CreateHelpDoc("Class", sArticleName, False)
            If File.Exists(gsArticleHTML) Then webClasses.Navigate(gsArticleHTML)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens a video instead of rendering a page: the node's Tag carries the module code, its Text
    ''' carries the video title, and GetVideoName combines both into a file path.
    ''' </summary>
    Private Sub tvVideos_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvVideos.AfterSelect

        Try
            Dim sName As String
            Dim sVideoName As String

            If bIsLoading = True Then Exit Sub
            sModule = Trim(tvVideos.SelectedNode.Tag.ToString)
            sVideoName = Trim(tvVideos.SelectedNode.Text)
            sName = GetVideoName(sVideoName, sModule)

            ' A path with no file behind it, such as one built from a heading node, gets a prompt
            ' instead of a launch.
            If Not File.Exists(sName) Then
                sMsg = "Please select a movie from the list."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' Process.Start hands the path to the shell, so the video opens in whatever
            ' application the system associates with that file type.
            Process.Start(sName)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    Private Sub tbSupport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbSupport.ItemClick

        Me.Close()
        frmTechSupport.ShowDialog()

    End Sub

    ''' <summary>
    ''' Each tab switch first disables print and the browser checkbox and resets iTabSelected to 0;
    ''' only the branches for tabs 2, 3, 4, 5, 7 and 8 set it again, and the zoom and print buttons
    ''' act on that value.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

        ' Static, so the value survives between tab switches; it holds the last of tabs 3, 4, 5, 7
        ' or 8 that was visited, and tab 9 reads it to decide which document to rebuild.
        Static iModule As Integer

        Try
            tbPrint.Enabled = False
            chkBrowser.Enabled = False
            iTabSelected = 0
            If e.Page Is tabAll.TabPages(0) Then

                sHTMLName = sHelpCenterPath & "helpcenter.html"
                If File.Exists(sHTMLName) Then webCenter.Navigate(sHTMLName)

            ElseIf e.Page Is tabAll.TabPages(1) Then

                ' Maps the current module number to the title and code passed to
                ' GenerateIndexHelpHTML; for example, CameoModule 9 yields "Line for Line" and
                ' "LFL". Numbers not listed leave sHelpItem and sModule as they were.
                Select Case udtGlobal.CameoModule
                    Case 0
                        sHelpItem = "System Manager"
                        sModule = "SysMgr"
                    Case 1
                        sHelpItem = "Pattern Design"
                        sModule = "PDS"
                    Case 9
                        sHelpItem = "Line for Line"
                        sModule = "LFL"
                    Case 3
                        sHelpItem = "Grading"
                        sModule = "GRD"
                    Case 2
                        sHelpItem = "Made to Fit"
                        sModule = "MTF"
                    Case 10
                        sHelpItem = "Marker Layout"
                        sModule = "LYT"
                    Case 4, 5, 6, 7, 8, 11
                        sHelpItem = "Pattern Libraries"
                        sModule = "LIB"
                End Select
                ' Selecting the first contents node before generating the page keeps the tree and
                ' the displayed page in step.
                tvContents.SelectedNode = tvContents.Nodes(0)
                GenerateIndexHelpHTML(sModule, sHelpItem)
                If File.Exists(gsHelpHTML) Then webContents.Navigate(gsHelpHTML)

            ElseIf e.Page Is tabAll.TabPages(2) Then
                iTabSelected = 2
                sHelpItem = ""
                ' The index tab always uses the SysMgr module with an empty help item, whatever
                ' module is currently active.
                sModule = "SysMgr"
                GenerateIndexHelpHTML(sModule, sHelpItem)
                If File.Exists(gsHelpHTML) Then webIndex.Navigate(gsHelpHTML)
                tvIndex.SelectedNode = tvIndex.Nodes(0)

            ElseIf e.Page Is tabAll.TabPages(3) Then 'Guided Learning

                iTabSelected = 3
                iModule = iTabSelected
                ' Print availability follows gbRetailMode, so in evaluation mode the print button
                ' stays disabled on the article tabs.
                tbPrint.Enabled = gbRetailMode
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True

                ' Entering the tab always resets to the "General" article, replacing any topic
                ' chosen earlier in the session.
                sArticleName = "General"
                CreateHelpDoc("Learning", sArticleName, False)
                If File.Exists(gsArticleHTML) Then webLearning.Navigate(gsArticleHTML)

            ElseIf e.Page Is tabAll.TabPages(4) Then 'Classes
                iTabSelected = 4
                iModule = iTabSelected
                tbPrint.Enabled = gbRetailMode
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True

                sArticleName = "General"
                CreateHelpDoc("Class", sArticleName, False)
                If File.Exists(gsArticleHTML) Then webClasses.Navigate(gsArticleHTML)

            ElseIf e.Page Is tabAll.TabPages(5) Then 'Articles
                iTabSelected = 5
                iModule = iTabSelected
                tbPrint.Enabled = gbRetailMode
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True

                sArticleName = "General"
                CreateHelpDoc("Article", sArticleName, False)
                If File.Exists(gsArticleHTML) Then webArticles.Navigate(gsArticleHTML)

            ElseIf e.Page Is tabAll.TabPages(6) Then 'Movies

                ' sModule is not set in this branch, so the movie index uses whatever module code
                ' the last handler left in it.
                sHelpItem = ""
                GenerateIndexHelpHTML(sModule, sHelpItem)
                If File.Exists(gsHelpHTML) Then webVideos.Navigate(gsHelpHTML)

            ElseIf e.Page Is tabAll.TabPages(7) Then
                'Configuration

                iTabSelected = 7
                iModule = iTabSelected
                ' The settings page is built from an empty dictionary item and loaded from
                ' sSettingsHTML rather than gsArticleHTML.
                sDictItem = ""
                GenerateSettingsHTML(sDictItem)
                If File.Exists(sSettingsHTML) Then webSettings.Navigate(sSettingsHTML)

            ElseIf e.Page Is tabAll.TabPages(8) Then 'Made to Fit

                iTabSelected = 8
                iModule = iTabSelected

                tbPrint.Enabled = gbRetailMode
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True

                ' The trailing space is part of the name handed to CreateHelpDoc and later reused
                ' by print and save.
                sArticleName = "Get Fit "
                CreateHelpDoc("GetFit", sArticleName, False)
                If File.Exists(gsArticleHTML) Then webFit.Navigate(gsArticleHTML)

            ElseIf e.Page Is tabAll.TabPages(9) Then 'Guided Document

                tbPrint.Enabled = gbRetailMode
                ' Outside release mode, a fixed guide named "HelpGuideLYT" is built with
                ' CreateHelpGuide. In release mode, the article last shown on tab 3, 4, 5 or 8 is
                ' regenerated with True as the third argument, the only calls here that pass True.
                If Not gbReleaseMode Then
                    sArticleName = "HelpGuideLYT"
                    CreateHelpGuide()
                Else
                    ' When iModule is 0 or 7, no case matches and nothing is regenerated, so
                    ' whatever gsArticleHTML already names is used below.
                    Select Case iModule
                        Case 3
                            CreateHelpDoc("Learning", sArticleName, True)
                        Case 4
                            CreateHelpDoc("Class", sArticleName, True)
                        Case 5
                            CreateHelpDoc("Article", sArticleName, True)
                        Case 8
                            CreateHelpDoc("GetFit", sArticleName, True)
                    End Select
                End If
                ' The same file feeds both the browser of the originating tab and rtfEdit, where
                ' page style and a pagination footer with an empty title are applied.
                If File.Exists(gsArticleHTML) Then

                    If iModule = 3 Then
                        webLearning.Navigate(gsArticleHTML)
                    End If
                    If iModule = 4 Then
                        webClasses.Navigate(gsArticleHTML)
                    End If
                    If iModule = 5 Then
                        webArticles.Navigate(gsArticleHTML)
                    End If
                    If iModule = 8 Then
                        webFit.Navigate(gsArticleHTML)
                    End If
                    RTFLoadDocument(rtfEdit, gsArticleHTML)
                    SetRTFPageStyle(rtfEdit)
                    RTFAddPaginationFooter(rtfEdit, "", True)

                End If

            End If

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Every filter flag is cleared, then the one matching the combo text is set, so at most one is
    ''' True when SetContentsHelpTree runs; text matching no case leaves all of them False.
    ''' </summary>
    Private Sub cmbContents_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cmbContents.SelectedIndexChanged

        Try
            udtContents.All = False
            udtContents.GRD = False
            udtContents.LFL = False
            udtContents.LYT = False
            udtContents.Libraries = False
            udtContents.Meas = False
            udtContents.MTF = False
            udtContents.PDS = False
            udtContents.Print = False
            udtContents.Specs = False
            udtContents.StyleMgr = False
            udtContents.SysMgr = False

            Select Case cmbContents.Text
                Case "View All Topics"
                    udtContents.All = True
                Case "View System Manager"
                    udtContents.SysMgr = True
                Case "View Style Manager"
                    udtContents.StyleMgr = True
                Case "View Pattern Design"
                    udtContents.PDS = True
                Case "View Made to Fit"
                    udtContents.MTF = True
                Case "View Grading"
                    udtContents.GRD = True
                Case "View Marker Layout"
                    udtContents.LYT = True
                Case "View Specifications"
                    udtContents.Specs = True
                Case "View Line for Line"
                    udtContents.LFL = True
                Case "View Pattern Libraries"
                    udtContents.Libraries = True
                Case "View Measurements"
                    udtContents.Meas = True
                Case "View Printing"
                    udtContents.Print = True
            End Select
            ' Clearing first keeps the rebuild from adding to the old nodes, and expanding
            ' afterwards shows every topic at once.
            tvContents.Nodes.Clear()
            SetContentsHelpTree()
            tvContents.ExpandAll()
            ' Selecting the first node gives the rebuilt tree a current topic.
            If Not tvContents.Nodes(0) Is Nothing Then tvContents.SelectedNode = tvContents.Nodes(0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same clear-then-set pattern as the contents filter, feeding SetLearningTree; this list
    ''' offers a Projects option but no Measurements option.
    ''' </summary>
    Private Sub cmbLearning_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        cmbLearning.SelectedIndexChanged

        udtLearning.All = False
        udtLearning.SysMgr = False
        udtLearning.StyleMgr = False
        udtLearning.PDS = False
        udtLearning.MTF = False
        udtLearning.GRD = False
        udtLearning.LYT = False
        udtLearning.Specs = False
        udtLearning.Libraries = False
        udtLearning.LFL = False
        udtLearning.LFL = False
        udtLearning.Projects = False
        udtLearning.Printing = False

        Try
            Select Case Me.cmbLearning.Text
                Case "View All Lessons"
                    udtLearning.All = True
                Case "View System Manager"
                    udtLearning.SysMgr = True
                Case "View Style Manager"
                    udtLearning.StyleMgr = True
                Case "View Pattern Design"
                    udtLearning.PDS = True
                Case "View Made to Fit"
                    udtLearning.MTF = True
                Case "View Grading"
                    udtLearning.GRD = True
                Case "View Marker Layout"
                    udtLearning.LYT = True
                Case "View Specifications"
                    udtLearning.Specs = True
                Case "View Line for Line"
                    udtLearning.LFL = True
                Case "View Pattern Libraries"
                    udtLearning.Libraries = True
                Case "View Projects"
                    udtLearning.Projects = True
                Case "View Printing"
                    udtLearning.Printing = True
            End Select
            tvLearning.Nodes.Clear()
            SetLearningTree()
            tvLearning.ExpandAll()

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Video filter using the same pattern; unlike the learning list it offers both Measurements
    ''' and Projects, and SetVideosHelpTree rebuilds tvVideos from the result.
    ''' </summary>
    Private Sub cmbVideos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        cmbVideos.SelectedIndexChanged

        udtVideos.All = False
        udtVideos.SysMgr = False
        udtVideos.StyleMgr = False
        udtVideos.PDS = False
        udtVideos.MTF = False
        udtVideos.GRD = False
        udtVideos.LFL = False
        udtVideos.Libraries = False
        udtVideos.LYT = False
        udtVideos.Meas = False
        udtVideos.Specs = False
        udtVideos.Projects = False
        udtVideos.Print = False

        Try

            Select Case Me.cmbVideos.Text
                Case "View All Videos"
                    udtVideos.All = True
                Case "View System Manager"
                    udtVideos.SysMgr = True
                Case "View Style Manager"
                    udtVideos.StyleMgr = True
                Case "View Pattern Design"
                    udtVideos.PDS = True
                Case "View Made to Fit"
                    udtVideos.MTF = True
                Case "View Grading"
                    udtVideos.GRD = True
                Case "View Marker Layout"
                    udtVideos.LYT = True
                Case "View Measurements"
                    udtVideos.Meas = True
                Case "View Specifications"
                    udtVideos.Specs = True
                Case "View Line for Line"
                    udtVideos.LFL = True
                Case "View Pattern Libraries"
                    udtVideos.Libraries = True
                Case "View Printing"
                    udtVideos.Print = True
                Case "View Projects"
                    udtVideos.Projects = True
            End Select

            tvVideos.Nodes.Clear()
            SetVideosHelpTree()
            tvVideos.ExpandAll()

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Gives focus to the browser of the tab recorded in iTabSelected, then sends Ctrl and the plus
    ''' key. Values without a case, such as 0, leave focus where it is, so the keystroke goes to
    ''' whatever control currently holds it.
    ''' </summary>
    Private Sub btnZoomIn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnZoomIn.ItemClick

        Try
            ' set the focus to the page
            Select Case iTabSelected
                Case 1
                    webContents.Focus()
                Case 2
                    webIndex.Focus()
                Case 3
                    webLearning.Focus()
                Case 4
                    webClasses.Focus()
                Case 5
                    webArticles.Focus()
                Case 7
                    webSettings.Focus()
                Case 8
                    webFit.Focus()
            End Select

            ' SendKeys delivers keystrokes to the active control, which is why focus moves to the
            ' browser first; "{+}" is braced because a bare + means Shift in SendKeys syntax.
            SendKeys.Send("^{+}")

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the zoom-in handler, focusing the same browser but sending Ctrl and minus.
    ''' </summary>
    Private Sub btnZoomOut_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnZoomOut.ItemClick

        Try

            ' set the focus to the page
            Select Case iTabSelected
                Case 1
                    webContents.Focus()
                Case 2
                    webIndex.Focus()
                Case 3
                    webLearning.Focus()
                Case 4
                    webClasses.Focus()
                Case 5
                    webArticles.Focus()
                Case 7
                    webSettings.Focus()
                Case 8
                    webFit.Focus()
            End Select

            SendKeys.Send("^-")

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Printing is refused in evaluation mode. Only tabs 3, 4, 5 and 8 print: the current article
    ''' is regenerated, shown in webPrint, and loaded into rtfEdit with page style and a footer
    ''' carrying the article name. It is then printed through ctrlPrintLink.
    ''' </summary>
    Private Sub btnPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbPrint.ItemClick

        Try

            If gbRetailMode = False Then
                sMsg = "This program is running in evaluation mode.  Printing has been disabled."
                CustomBox(sMsg, 1)
                Exit Sub
            End If
            Select Case iTabSelected
                Case 3, 4, 5, 8
                    ' The inner Select picks the document kind for CreateHelpDoc from the same tab
                    ' number, matching the kinds used when each tab was opened.
                    Select Case iTabSelected
                        Case 3
                            CreateHelpDoc("Learning", sArticleName, False)
                        Case 4
                            CreateHelpDoc("Class", sArticleName, False)
                        Case 5
                            CreateHelpDoc("Article", sArticleName, False)
                        Case 8
                            CreateHelpDoc("GetFit", sArticleName, False)
                    End Select
                    If File.Exists(gsArticleHTML) Then

                        webPrint.Navigate(gsArticleHTML)
                        RTFLoadDocument(rtfEdit, gsArticleHTML)
                        SetRTFPageStyle(rtfEdit)
                        RTFAddPaginationFooter(rtfEdit, sArticleName, True)
                        PrintRTFDocument(True, ctrlPrintLink)

                    End If

            End Select
            ' Outside release mode the editor content is also saved in Word OpenXml format; this
            ' runs for any tab, so on other tabs it writes whatever rtfEdit last held.
            If Not gbReleaseMode Then
                ' For example, sArticleName "General" gives gsSystemPath &
                ' "\Contents\Summary\General.docx".
                Dim sFilename As String = gsSystemPath & "\Contents\Summary\" & sArticleName & ".docx"
                rtfEdit.SaveDocument(sFilename, DocumentFormat.OpenXml)
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Saves rtfEdit as a .docx named after sArticleName under Contents\Summary without
    ''' regenerating anything. The file therefore holds whatever was last loaded into the editor,
    ''' for example by the print button or the guided document tab.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSave.ItemClick

        Try
            Dim sFilename As String = gsSystemPath & "\Contents\Summary\" & sArticleName & ".docx"
            rtfEdit.SaveDocument(sFilename, DocumentFormat.OpenXml)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

End Class
