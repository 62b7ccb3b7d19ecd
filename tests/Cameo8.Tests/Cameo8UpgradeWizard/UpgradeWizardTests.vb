Imports System.IO
Imports System.Data.SqlServerCe
Imports Xunit
Imports W = Cameo8UpgradeWizard

''' <summary>
''' The upgrade wizard (003, Cameo8UpgradeWizard) through its own code, set up as its start does
''' (data sources, settings), on a copy of the v8 databases and a small old (v7) installation made
''' in a temp folder. The old databases are SQLite files the SqlServerCe stand-in opens.
''' </summary>
<Collection("Cameo8UpgradeWizard")>
Public Class UpgradeWizardTests
    Implements IDisposable

    Private ReadOnly sRoot As String = Path.Combine(Path.GetTempPath(), "UpgradeWizard_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sNew As String = Path.Combine(sRoot, "Cameo8")
    Private ReadOnly sOld As String = Path.Combine(sRoot, "Cameo7")

    Public Sub New()
        ' the v8 installation: a copy of the built databases
        Dim sBin As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        Directory.CreateDirectory(Path.Combine(sNew, "Databases"))
        For Each f In Directory.GetFiles(Path.Combine(sBin, "Databases"), "*.sdf")
            File.Copy(f, Path.Combine(sNew, "Databases", Path.GetFileName(f)))
        Next
        W.modGlobals.gsSystemPath = sNew
        W.modSettings.GetDataSources()
        W.modSettings.LoadSettings()
        W.modWizardGlobals.LoadFormSettings()
        W.modWizardGlobals.gbCameo6 = False
        W.modWizardGlobals.gbCameo7 = False
        MakeOldInstall()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(sRoot, True)
        Catch
        End Try
    End Sub

    ' Runs SQL on a (new) SQLite file: an empty file is an empty SQLite database.
    Private Shared Sub Exec(ByVal sFile As String, ParamArray sSQL() As String)
        If Not File.Exists(sFile) Then File.WriteAllBytes(sFile, New Byte() {})
        Using cn As New SqlCeConnection("Data Source=" & sFile & ";Password=x;")
            cn.Open()
            For Each s In sSQL
                Using cm As New SqlCeCommand(s, cn)
                    cm.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Query(ByVal sFile As String, ByVal sSQL As String) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlCeConnection("Data Source=" & sFile)
            Dim da As New SqlCeDataAdapter(sSQL, cn)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub MakeOldInstall()
        Dim sDB As String = Path.Combine(sOld, "Databases")
        Directory.CreateDirectory(sDB)
        Exec(Path.Combine(sDB, "CameoStyles.sdf"),
             "CREATE TABLE CompanyInfo (ID int, Company nvarchar(255), City nvarchar(255))",
             "INSERT INTO CompanyInfo VALUES (0, 'Old Patterns Ltd', 'Leeds')",
             "CREATE TABLE Seasons (Season nvarchar(255))",
             "INSERT INTO Seasons VALUES ('Spring 1999')",
             "CREATE TABLE GarmentType (GarmentType nvarchar(255), BodyType int, Custom bit)",
             "INSERT INTO GarmentType VALUES ('Capes', 0, 1)",
             "CREATE TABLE Clients (FirstName nvarchar(255), LastName nvarchar(255), City nvarchar(255))",
             "INSERT INTO Clients VALUES ('Ada', 'Lovell', 'York')",
             "CREATE TABLE Charts (ChartName nvarchar(255), BodyType int, Chest float, Waist float, Hip float, Photo1 nvarchar(255))",
             "INSERT INTO Charts VALUES ('Old Chart 12', 0, 36, 28, 38, 'C:\Cameo7\Charts\ada.jpg')",
             "CREATE TABLE Styles (StyleNum nvarchar(255), BodyType int, StyleType int, StyleName nvarchar(255), Season nvarchar(255), GarmentType nvarchar(255), StyleActive bit, DateCreated nvarchar(100), SizeRange nvarchar(255), NumPieces int, PieceNames nvarchar(255), PieceTypes nvarchar(255), BodySide nvarchar(255), TagsDone int, RulesDone int, NumDarts int, CenterDart int, SideDart int, LayoutSaved bit)",
             "INSERT INTO Styles VALUES ('OLD-100', 0, 1, 'Old Blouse', 'Spring 1999', 'Blouses', 1, '01/02/1999', 'Misses', 3, 'Front,Back,Sleeve', '1,1,2', '0,0,0', 2, 0, 2, 1, 1, 1)",
             "CREATE TABLE StyleSchedules (StyleNum nvarchar(255), BodyType int, Milestone0 nvarchar(255), Target0 nvarchar(255))",
             "INSERT INTO StyleSchedules VALUES ('OLD-100', 0, 'First sample', '03/01/1999')",
             "CREATE TABLE StylePhotos (StyleName nvarchar(255), GarmentType int, Program nvarchar(255), ProgramFlag int)",
             "INSERT INTO StylePhotos VALUES ('Old Blouse', 2, 'Cameo', 0)",
             "CREATE TABLE Layouts (Name nvarchar(255), LayoutType int, FWidth float, StylesList nvarchar(4000))",
             "INSERT INTO Layouts VALUES ('Old Marker 1', 1, 58, 'OLD-100')")
        Exec(Path.Combine(sDB, "CameoLibStyles.sdf"),
             "CREATE TABLE StyleOptions (StyleName nvarchar(255), BodyType int, GarmentType int)",
             "INSERT INTO StyleOptions VALUES ('Old Lib Shirt', 0, 2)")
        Exec(Path.Combine(sDB, "CameoMTF.sdf"),
             "CREATE TABLE MTFClients (Name nvarchar(255), Rules int, XY nvarchar(255), Coordinate float)",
             "INSERT INTO MTFClients VALUES ('Ada Lovell', 4, 'X', 0.5)")
        Directory.CreateDirectory(Path.Combine(sOld, "Styles"))
        File.WriteAllText(Path.Combine(sOld, "Styles", "OLD-100.sty"), "old style")
        Directory.CreateDirectory(Path.Combine(sOld, "Patterns"))
        File.WriteAllText(Path.Combine(sOld, "Patterns", "OLD-100.pat"), "old pattern")
    End Sub

    ' Runs a command whose message boxes are modal: a timer presses each box's first visible button.
    ' Returns the texts shown.
    Private Shared Function RunAnsweringDialogs(ByVal command As Action) As List(Of String)
        Dim lShown As New List(Of String)
        Dim tmr As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = System.Windows.Forms.Application.OpenForms.OfType(Of W.frmDialog)().FirstOrDefault(Function(f) f.Visible)
                                 If dlg Is Nothing Then Exit Sub
                                 lShown.Add(dlg.lblInfo.Text)
                                 Dim btn = {dlg.btn0, dlg.btn1, dlg.btn2, dlg.btn3}.First(Function(b) b.Visible)
                                 btn.PerformClick()
                             End Sub
        tmr.Start()
        command()
        tmr.Stop()
        System.Windows.Forms.Application.DoEvents()
        Return lShown
    End Function

    ' The upgrade page inside the main window, as the intro page's Next opens it
    Private Shared Function ShowUpgradePage() As W.frmUpgrade
        W.My.MyProject.Forms.frmMain.Show()
        ' an earlier test's message box has left the main window enabled again
        Assert.True(W.My.MyProject.Forms.frmMain.Enabled)
        ' a new page for each test (the default instance of an earlier test is let go)
        W.My.MyProject.Forms.frmUpgrade = Nothing
        Dim frm = W.My.MyProject.Forms.frmUpgrade
        frm.MdiParent = W.My.MyProject.Forms.frmMain
        frm.Show()
        Return frm
    End Function

    ' Upgrade a v7 installation from the wizard's upgrade page
    <Fact>
    Public Sub UpgradeCarriesOldInstallIntoV8()
        Dim frm = ShowUpgradePage()
        frm.txtPath.Text = sOld
        frm.optCameo7.Checked = True
        Dim lShown = RunAnsweringDialogs(Sub() frm.btnUpgrade.PerformClick())

        Assert.Contains(lShown, Function(s) s.Contains("upgrade to Cameo v8 has been completed"))
        Dim sStyles As String = Path.Combine(sNew, "Databases", "CameoStyles.sdf")
        ' the old databases were backed up and read from the backup
        Assert.True(File.Exists(Path.Combine(sNew, "BackUp", "Databases", "CameoStyles.sdf")))
        ' settings, clients, charts
        Assert.Equal("Old Patterns Ltd", Query(sStyles, "SELECT Company FROM CompanyInfo WHERE ID = 0").Rows(0)(0))
        Assert.Equal(1, Query(sStyles, "SELECT * FROM Seasons WHERE Season = 'Spring 1999'").Rows.Count)
        Assert.Equal(1, Query(sStyles, "SELECT * FROM GarmentType WHERE GarmentType = 'Capes'").Rows.Count)
        Assert.Equal(1, Query(sStyles, "SELECT * FROM Clients WHERE FirstName = 'Ada' AND LastName = 'Lovell'").Rows.Count)
        Assert.Equal(36.0, CDbl(Query(sStyles, "SELECT Chest FROM Charts WHERE ChartName = 'Old Chart 12'").Rows(0)(0)))
        Assert.Equal(1, Query(sStyles, "SELECT * FROM MTFClients WHERE Name = 'Ada Lovell'").Rows.Count)
        ' the style with its patterns, darts and saved layout
        Dim dt = Query(sStyles, "SELECT * FROM Styles WHERE StyleNum = 'OLD-100' AND BodyType = 0")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Old Blouse", CStr(dt.Rows(0)("StyleName")))
        Assert.Equal(3, CInt(dt.Rows(0)("NumPieces")))
        Assert.Equal("Front,Back,Sleeve", CStr(dt.Rows(0)("PieceNames")))
        Assert.Equal(2, CInt(dt.Rows(0)("TagsDone")))
        Assert.Equal(2, CInt(dt.Rows(0)("NumDarts")))
        Assert.True(CBool(dt.Rows(0)("LayoutSaved")))
        ' the layout, marked as brought over for Marker Layout's upgraded-layout path
        Dim dtLayout = Query(sStyles, "SELECT FWidth, Upgraded FROM Layouts WHERE Name = 'Old Marker 1'")
        Assert.Equal(58.0, CDbl(dtLayout.Rows(0)(0)))
        Assert.True(CBool(dtLayout.Rows(0)(1)))
        ' library styles
        Assert.Equal(1, Query(Path.Combine(sNew, "Databases", "CameoLibStyles.sdf"), "SELECT * FROM StyleOptions WHERE StyleName = 'Old Lib Shirt'").Rows.Count)
        ' files, and the upgrade is recorded
        Assert.True(File.Exists(Path.Combine(sNew, "Styles", "OLD-100.sty")))
        Assert.True(File.Exists(Path.Combine(sNew, "Patterns", "OLD-100.pat")))
        Assert.True(W.modStructures.udtGlobal.Upgraded)
        Assert.True(CBool(Query(sStyles, "SELECT Upgraded FROM Settings WHERE ID = 0").Rows(0)(0)))
    End Sub

    ' From v6: the old databases go through the format upgrade, and v6's style and chart photos move
    <Fact>
    Public Sub UpgradeFromV6MovesPhotos()
        Dim frm = ShowUpgradePage()
        frm.txtPath.Text = sOld
        frm.optCameo6.Checked = True
        Dim lShown = RunAnsweringDialogs(Sub() frm.btnUpgrade.PerformClick())

        Assert.Contains(lShown, Function(s) s.Contains("upgrade to Cameo v8 has been completed"))
        Assert.Equal("ada.jpg", CStr(Query(Path.Combine(sNew, "Databases", "CameoStyles.sdf"), "SELECT Photo1 FROM Charts WHERE ChartName = 'Old Chart 12'").Rows(0)(0)))
        Assert.Equal(1, Query(Path.Combine(sNew, "Databases", "CameoPhotos.sdf"), "SELECT * FROM StylePhotos WHERE StyleName = 'Old Blouse'").Rows.Count)
        Assert.Equal(1, Query(Path.Combine(sNew, "Databases", "CameoStyles.sdf"), "SELECT * FROM Styles WHERE StyleNum = 'OLD-100'").Rows.Count)
    End Sub

    ' The page refuses a folder without a Databases folder and leaves the v8 data alone
    <Fact>
    Public Sub UpgradeRefusesFolderWithoutDatabases()
        Dim frm = ShowUpgradePage()
        frm.txtPath.Text = Path.Combine(sRoot, "Nowhere")
        Dim lShown = RunAnsweringDialogs(Sub() frm.btnUpgrade.PerformClick())
        Assert.Contains(lShown, Function(s) s.Contains("No Cameo Databases folder"))
        Assert.False(Directory.Exists(Path.Combine(sNew, "BackUp")))
    End Sub

    ' Schedules: LoadDates writes the old milestones through modSaveDates
    <Fact>
    Public Sub StyleSchedulesCarryOver()
        W.modWizardGlobals.gbCameo7 = True
        W.modWizardGlobals.gsCameoPrevPath = sOld
        Directory.CreateDirectory(Path.Combine(sNew, "BackUp"))
        W.modUpgrade.BackupDatabases()
        W.modUpgrade.UpgradeStyleSchedules()
        Dim dt = Query(Path.Combine(sNew, "Databases", "CameoStyles.sdf"), "SELECT Milestone0, Target0 FROM StyleSchedules WHERE StyleNum = 'OLD-100'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("First sample", CStr(dt.Rows(0)(0)))
        Assert.Equal("03/01/1999", CStr(dt.Rows(0)(1)))
    End Sub

    ' An old row replaces the v8 row with the same key rather than adding a second one
    <Fact>
    Public Sub CopyOldRowsReplacesSameKey()
        Dim sSource As String = "Data Source=" & Path.Combine(sOld, "Databases", "CameoStyles.sdf") & ";"
        Assert.Equal(1, W.modLoadOldData.CopyOldRows(sSource, "Seasons", W.modGlobals.gsStylesData, {"Season"}))
        Assert.Equal(1, W.modLoadOldData.CopyOldRows(sSource, "Seasons", W.modGlobals.gsStylesData, {"Season"}))
        Assert.Equal(1, Query(Path.Combine(sNew, "Databases", "CameoStyles.sdf"), "SELECT * FROM Seasons WHERE Season = 'Spring 1999'").Rows.Count)
        ' a table the old install does not have copies nothing
        Assert.Equal(0, W.modLoadOldData.CopyOldRows(sSource, "PDSSettings", W.modGlobals.gsStylesData, {"ID"}))
    End Sub
End Class
