' Sets up and runs a help window with several tabs: on load it restores and clamps the saved
' window position and size, builds the tree views and filter combos, and opens the static or
' generated HTML page for each tab. The module in udtGlobal.CameoModule decides which index tree
' is built, the default combo text and which tab pages are hidden. Tree selection handlers copy
' the chosen node into shared fields (sHelpItem, sModule, sDictItem, sArticleName). They then call
' a generator that writes HTML to a fixed path and point the matching browser at it if the file
' exists. bIsLoading is held True throughout Load so those handlers and the mode toggles do
' nothing while controls are being filled. Done saves the form geometry through UpdateSettings,
' and gbShowHelp is True from Load until the form closes.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraRichEdit
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing

Partial Public Class frmHelp
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
#End Region

    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set first so every AfterSelect fired while trees are filled, and the selection made
            ' near the end of Load, is ignored. The Finally block clears it even when Load fails
            ' partway.
            bIsLoading = True

            Const sPROC_NAME As String = "frmHelp_Load"

            gbShowHelp = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Bad saved values are replaced rather than clamped: a negative X becomes 500, and a
            ' width under 500 becomes 1000. A saved size of 400 by 900 therefore loads as 1000 by
            ' 900.
            If udtFormSettings.formHelpPt.X < 0 Then udtFormSettings.formHelpPt.X = 500
            If udtFormSettings.formHelpPt.Y < 0 Then udtFormSettings.formHelpPt.Y = 200
            If udtFormSettings.formHelpSize.Width < 500 Then udtFormSettings.formHelpSize.Width = 1000
            If udtFormSettings.formHelpSize.Height < 500 Then udtFormSettings.formHelpSize.Height = 800

            udtFormSettings.formHelpSize = New System.Drawing.Size(udtFormSettings.formHelpSize.Width, udtFormSettings.formHelpSize.Height)
            udtFormSettings.formHelpPt = New Point(udtFormSettings.formHelpPt.X, udtFormSettings.formHelpPt.Y)

            Me.Location = udtFormSettings.formHelpPt
            Me.Size = udtFormSettings.formHelpSize
            ' Small displays override the restored size without changing udtFormSettings: a
            ' display 1024 wide gives a form 924 wide. The stored settings only change when Done
            ' copies the live size back.
            If udtDisplay.Width < 1200 Then Me.Width = udtDisplay.Width - 100
            If udtDisplay.Height < 825 Then Me.Height = udtDisplay.Height - 100

            udtLearning.All = True
            udtContents.All = True
            udtVideos.All = True

            LoadHelpControlArrays()

            LoadLearningCombos()
            LoadContentsCombo()
            LoadVideosCombo()

            SetContentsHelpTree()
            ' Module values 4, 5, 6, 7, 8 and 11 share the library index tree, modPDSDesign gets
            ' its own index tree, and every other module gets the default one.
            Select Case udtGlobal.CameoModule
                Case modPDSDesign
                    SetPDSIndexTree()
                Case 4, 5, 6, 7, 8, 11
                    SetLibraryIndexTree()
                Case Else
                    SetIndexTree()
            End Select

            SetArticlesTree()
            SetGetFitTree()
            SetVideosHelpTree()
            SetLearningTree()
            SetClassesTree()
            SetStyleSettingsTree()

            ' Only these six trees follow HelpExpand. The classes, settings and style trees are
            ' left as built.
            If udtGlobal.HelpExpand = True Then tvContents.ExpandAll()
            If udtGlobal.HelpExpand = True Then tvIndex.ExpandAll()
            If udtGlobal.HelpExpand = True Then tvFit.ExpandAll()
            If udtGlobal.HelpExpand = True Then tvLearning.ExpandAll()
            If udtGlobal.HelpExpand = True Then tvVideos.ExpandAll()
            If udtGlobal.HelpExpand = True Then tvArticles.ExpandAll()

            ' The "View All" texts stay only when the module matches none of the cases below.
            ' These assignments run while bIsLoading is True.
            cmbLearning.Text = "View All Lessons"
            cmbContents.Text = "View All Topics"
            cmbVideos.Text = "View All Videos"
            Select Case udtGlobal.CameoModule
                Case modPDSDesign
                    cmbContents.Text = "View Pattern Design"
                    cmbLearning.Text = "View Pattern Design"
                    cmbVideos.Text = "View Pattern Design"
                Case modMadetoFit
                    cmbContents.Text = "View Made to Fit"
                    cmbLearning.Text = "View Made to Fit"
                    cmbVideos.Text = "View Made to Fit"
                Case modGradingModifying
                    cmbContents.Text = "View Grading"
                    cmbLearning.Text = "View Grading"
                    cmbVideos.Text = "View Grading"
                Case modMarkerLayout
                    cmbContents.Text = "View Marker Layout"
                    cmbLearning.Text = "View Marker Layout"
                    cmbVideos.Text = "View Marker Layout"
                Case modLinebyLine
                    cmbContents.Text = "View Line for Line"
                    cmbLearning.Text = "View Line for Line"
                    cmbVideos.Text = "View Line for Line"
                Case 4, 5, 6, 7, 8, 11
                    cmbContents.Text = "View Pattern Libraries"
                    cmbLearning.Text = "View Pattern Libraries"
                    cmbVideos.Text = "View Pattern Libraries"
            End Select

            ' Opens the contents pane on whatever sModule and sHelpItem hold when the form loads,
            ' because this method does not set them first.
            GenerateIndexHelpHTML(sModule, sHelpItem)
            ' Each pane is navigated only if its file exists, so a missing page leaves that pane
            ' empty with no error.
            If File.Exists(gsHelpHTML) = True Then
                webContents.Navigate(gsHelpHTML)
            End If

            ' sHTMLName is reused for each static page, so after Load it holds only the help
            ' center path.
            sHTMLName = sHelpCenterPath & "index.html"
            If File.Exists(sHTMLName) = True Then
                webIndex.Navigate(sHTMLName)
            End If

            sArticleName = sArticlePath & "articles.html"
            If File.Exists(sArticleName) = True Then
                webArticles.Navigate(sArticleName)
            End If

            sHTMLName = sTutorialsPath & "learning.html"
            If File.Exists(sHTMLName) = True Then
                webLearning.Navigate(sHTMLName)
            End If

            sHTMLName = sGetFitPath & "getfit.html"
            If File.Exists(sHTMLName) = True Then
                webFit.Navigate(sHTMLName)
            End If

            sHTMLName = sClassesPath & "classes.html"
            If File.Exists(sHTMLName) = True Then
                webClasses.Navigate(sHTMLName)
            End If

            sHTMLName = sHelpCenterPath & "helpcenter.html"
            If File.Exists(sHTMLName) = True Then
                webCenter.Navigate(sHTMLName)
            End If

            ' A welcome flag of 2 with one of the five named modules opens the fourth tab, because
            ' TabPages is zero-based.
            If giWelcomeFlag = 2 Then
                Select Case udtGlobal.CameoModule
                    Case modPDSDesign, modMadetoFit, modGradingModifying, modLinebyLine, modMarkerLayout
                        tabAll.SelectedTabPage = tabAll.TabPages(3)
                End Select
            End If

            ' Pages are hidden by position, so adding or reordering tabs in the designer changes
            ' which pages disappear for each module.
            Select Case udtGlobal.CameoModule
                Case modClassDesign
                    tabAll.TabPages(4).PageVisible = False
                    tabAll.TabPages(7).PageVisible = False
                    tabAll.TabPages(8).PageVisible = False
                Case modPDSDesign, modMadetoFit, modGradingModifying, modLinebyLine, modMarkerLayout
                    tabAll.TabPages(7).PageVisible = False
                    tabAll.TabPages(8).PageVisible = False
                Case 4, 5, 6, 7, 8, 11
                    tabAll.TabPages(4).PageVisible = False
            End Select

            ' Because bIsLoading is still True, selecting the first contents node does not
            ' regenerate the page opened above. An empty tree makes Item(0) throw, which the Catch
            ' below reports.
            tvContents.SelectedNode = tvContents.Nodes.Item(0)

            ' Builds that are not release builds also show Save, the RTF and Print tabs, and the
            ' print button.
            If gbReleaseMode = False Then
                btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If

            If gbReleaseMode = False Then tabRTF.PageVisible = True

            If gbReleaseMode = False Then tabPrint.PageVisible = True
            If gbReleaseMode = False Then tbPrint.Enabled = True
        Catch ex As Exception
            ' The error report takes the method name by reflection, so it stays correct if the
            ' method is renamed.
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmHelp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the flag Load set, then disposes the browser controls before the form itself.
        gbShowHelp = False

        webContents.Dispose()
        webIndex.Dispose()
        webLearning.Dispose()
        webArticles.Dispose()

        webClasses.Dispose()

        Me.Dispose()

    End Sub

    Private Sub btnEUlA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEUlA.ItemClick
        ' GetEULALink supplies the path. The file opens with its associated program only when it
        ' exists, so a missing file makes the click do nothing.
        Dim sEulaPath As String = GetEULALink()
        If File.Exists(sEulaPath) = True Then
            Process.Start(sEulaPath)
        End If
    End Sub

    Private Sub btnMeasure_ItemClick(sender As Object, e As EventArgs) Handles tbMeasureGuide.ItemClick
        ' Each guide button builds a path under gsSystemPath\Help and opens the PDF with the
        ' default viewer through Process.Start, doing nothing when the file is absent.
        Dim sFilePath As String = gsSystemPath & "\Help\CameoMeasuringGuide.pdf"

        If File.Exists(sFilePath) = True Then
            Process.Start(sFilePath)
        End If
    End Sub

    Private Sub btnHelpGuide_Click(sender As Object, e As EventArgs) Handles tbHelpGuide.ItemClick
        Dim sFilePath As String = gsSystemPath & "\Help\CameoHelpGuide.pdf"

        If File.Exists(sFilePath) = True Then
            Process.Start(sFilePath)
        End If
    End Sub

    Private Sub tbProjectsGuide_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbProjectsGuide.ItemClick
        Dim sFilePath As String = gsSystemPath & "\Help\CameoProjectsGuide.pdf"

        If File.Exists(sFilePath) = True Then
            Process.Start(sFilePath)
        End If
    End Sub

    Private Sub btnChecklist_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnChecklist.ItemClick
        Dim sFilePath As String = gsSystemPath & "\Help\CameoChecklist.pdf"

        If File.Exists(sFilePath) = True Then
            Process.Start(sFilePath)
        End If
    End Sub

    Private Sub btnRefCard_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefCard.ItemClick
        Dim sFilePath As String = gsSystemPath & "\Help\CameoPDSRefCard.pdf"
        If File.Exists(sFilePath) = True Then
            Process.Start(sFilePath)
        End If
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles tbDone.ItemClick

        ' The live size and position are copied back before UpdateSettings, so the next Load
        ' starts from them, subject to the clamps at the top of Load.
        udtFormSettings.formHelpSize.Width = Me.Width
        udtFormSettings.formHelpSize.Height = Me.Height
        udtFormSettings.formHelpPt.X = Me.Location.X
        udtFormSettings.formHelpPt.Y = Me.Location.Y
        UpdateSettings()

        ' Clears gbShowHelp and gsHelpFlag before disposing the form.
        gbShowHelp = False

        gsHelpFlag = ""
        webContents.Dispose()
        webIndex.Dispose()
        webArticles.Dispose()

        Me.Dispose()

    End Sub

    Private Sub chkWMP_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkWMP.ItemClick
        ' Each click after loading inverts bFullScreenMode, and clicks raised during Load leave it
        ' unchanged.
        If bIsLoading = False Then
            bFullScreenMode = Not bFullScreenMode
        End If
    End Sub

    Private Sub chkBrowser_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkBrowser.ItemClick
        ' Same guard as the WMP toggle, applied to bBrowserMode.
        If bIsLoading = False Then
            bBrowserMode = Not bBrowserMode
        End If
    End Sub

    Private Sub tvContents_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvContents.AfterSelect
        Try
            Const sPROC_NAME As String = "tvContents_AfterSelect"

            If bIsLoading = False Then

                ' The trimmed node text becomes the topic. A Tag, when present, replaces sModule,
                ' so an untagged node is looked up under the last module chosen in either tree.
                sHelpItem = Trim(tvContents.SelectedNode.Text.ToString)
                If e.Node.Tag IsNot Nothing Then
                    sModule = e.Node.Tag.ToString
                End If
                ' Contents and Index share gsHelpHTML, so selecting in one tree overwrites the
                ' file the other pane last showed, though that pane keeps its loaded page until
                ' navigated again.
                GenerateIndexHelpHTML(sModule, sHelpItem)
                If File.Exists(gsHelpHTML) = True Then
                    webContents.Navigate(gsHelpHTML)
                End If
            End If

        Catch ex As Exception
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        End Try
    End Sub

    Private Sub tvIndex_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvIndex.AfterSelect
        Try
            Const sPROC_NAME As String = "tvIndex_AfterSelect"
            If bIsLoading = False Then

                ' Uses the same sHelpItem and sModule fields as the contents tree, so a tag picked
                ' here carries over to a later untagged contents selection.
                sHelpItem = Trim(tvIndex.SelectedNode.Text.ToString)
                If e.Node.Tag IsNot Nothing Then
                    sModule = e.Node.Tag.ToString
                End If
                GenerateIndexHelpHTML(sModule, sHelpItem)
                If File.Exists(gsHelpHTML) = True Then
                    webIndex.Navigate(gsHelpHTML)
                End If
            End If

        Catch ex As Exception
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        End Try
    End Sub

    Private Sub tvSettings_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvSettings.AfterSelect
        Try
            Const sPROC_NAME As String = "tvSettings_AfterSelect"

            If bIsLoading = False Then

                ' Settings pages are written to their own file, gsSettingsHelpHTML.
                sDictItem = Trim(tvSettings.SelectedNode.Text)
                ' Only the trimmed node text is passed on, and node tags play no part for settings
                ' pages.
                GenerateSettingsHTML(sDictItem)
                If File.Exists(gsSettingsHelpHTML) = True Then
                    webSettings.Navigate(gsSettingsHelpHTML)
                End If
            End If

        Catch ex As Exception
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        End Try
    End Sub

    Private Sub tvArticles_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvArticles.AfterSelect
        Try
            Const sPROC_NAME As String = "tvArticles_AfterSelect"

            If bIsLoading = False Then


                ' Articles and Get Fit both generate into gsArticleHTML through CreateHelpDoc,
                ' told apart only by the first argument. Both also overwrite sArticleName, which
                ' Load used for the articles.html path.
                sArticleName = Trim(tvArticles.SelectedNode.Text)
                CreateHelpDoc("Article", sArticleName, False)
                If File.Exists(gsArticleHTML) = True Then
                    webArticles.Navigate(gsArticleHTML)
                End If

            End If

        Catch ex As Exception
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(currentMethodName, ex)
        End Try
    End Sub

    Private Sub tvFit_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvFit.AfterSelect
        If bIsLoading = False Then

            ' Same flow as the articles tree but with the "GetFit" kind, and the result is shown
            ' in webFit.
            sArticleName = Trim(tvFit.SelectedNode.Text)
            CreateHelpDoc("GetFit", sArticleName, False)
            If File.Exists(gsArticleHTML) = True Then
                webFit.Navigate(gsArticleHTML)
            End If

        End If
    End Sub

End Class
