' Builds the connection strings and folder paths for the program's local SQL Server Compact
' databases, then loads and saves user settings through them. GetDataSources must run first,
' because every other method here opens gsStylesData. LoadSettings reads the Settings, Config,
' FilePaths, FormSettings and TDRSettings tables into shared global structures. UpdateSettings
' writes the file paths, window layout and drawing defaults back to their tables. Each method
' opens its own connection, reads or writes only the first row or the row with ID 0, and reports
' failures through GeneralError instead of throwing to the caller. The remaining methods map skin
' names between display and internal form, load company details and make automatic backups.
Imports System.Data.SqlServerCe
Imports CADEngineCameo.NET
Imports System.Drawing
Imports System.Globalization
Imports DevExpress.LookAndFeel

Module modSettings
	
	''' <summary>
	''' Derives every data source and drawing folder from gsSystemPath, so gsSystemPath must already
	''' be set when this runs. Nothing is opened or checked here; a wrong base path only shows up
	''' later, when a connection or folder is used.
	''' </summary>
	Friend Sub GetDataSources()
		Dim asKey As String = ""
		Dim iLevel As Integer = 0
		
		' GetCodes is given the empty asKey and iLevel. Whatever asKey holds afterwards becomes
		' the password in the styles connection string; iLevel is not used again in this method.
		Call modLicenseNET.GetCodes(asKey, iLevel)
		
		' Only the styles database gets a password; all settings tables read and written in this
		' module live in it.
		gsStylesData = "Data Source=" & gsSystemPath & "\Databases\CameoStyles.sdf;Password=" & asKey & ";"
		
		' The four designer databases are opened without a password, unlike the styles database.
		gsWDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoLFLWDesigner.sdf"
		gsMDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoLFLMDesigner.sdf"
		gsCDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoLFLCDesigner.sdf"
		gsVDesignerData = "Data Source=" & gsSystemPath & "\Databases\CameoLFLVDesigner.sdf"
		
		gsWDrawingsPath = gsSystemPath & "\Drawings\Tech\Women\"
		gsMDrawingsPath = gsSystemPath & "\Drawings\Tech\Men\"
		gsCDrawingsPath = gsSystemPath & "\Drawings\Tech\Children\"
		
		gsWDesignerImagesPath = gsSystemPath & "\Drawings\Designer\Women\"
		gsMDesignerImagesPath = gsSystemPath & "\Drawings\Designer\Men\"
		gsCDesignerImagesPath = gsSystemPath & "\Drawings\Designer\Children\"
		
		' These save folders sit under TechDrawings, separate from the Drawings\Tech source
		' folders above.
		gsWImagesSavePath = gsSystemPath & "\TechDrawings\Women\"
		gsMImagesSavePath = gsSystemPath & "\TechDrawings\Men\"
		gsCImagesSavePath = gsSystemPath & "\TechDrawings\Children\"
		
		' The backup root is a folder under the user's Documents folder. AutoBackupFiles only runs
		' when this folder already exists.
		udtFilePaths.BackUpPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\BrivoMexSoftware\Cameo"
		
	End Sub
	
	''' <summary>
	''' Loads user settings and then fills in derived values in a fixed order: settings row, image
	''' path, guest skin override, text defaults, unit labels, screen size, config, file paths, form
	''' layout and drawing defaults. A failure in the settings query is reported, but the later
	''' steps still run.
	''' </summary>
	Friend Sub LoadSettings()
		Dim sSQL As String
		Dim oRows As DataRow
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim dt As New DataTable
		
		
		Try
			'load settings
			sSQL = "SELECT * FROM Settings"
			
			' Fill opens the closed connection itself and closes it again afterwards, so no
			' explicit Open is needed for these reads.
			Dim da As New SqlCeDataAdapter(sSQL, oConnection)
			da.Fill(dt)
			
			'only read values if records exist
			If dt.Rows.Count <> 0 Then
				' Only the first row is read; any further rows in Settings are ignored.
				oRows = dt.Rows(0)
				
				' A null column leaves the matching global field at whatever value it already
				' held, so defaults set elsewhere survive empty columns.
				If Not DBNull.Value.Equals(oRows.Item("Name")) Then
					udtGlobal.Name = CStr(oRows.Item("Name"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("Email")) Then
					udtGlobal.Email = CStr(oRows.Item("Email"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("Telephone")) Then
					udtGlobal.Telephone = CStr(oRows.Item("Telephone"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("SessionCode")) Then
					udtGlobal.SessionCode = CStr(oRows.Item("SessionCode"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("LastUpdate")) Then
					udtGlobal.LastUpdate = CStr(oRows.Item("LastUpdate"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("Units")) Then
					' Units drives the inch or centimetre choice further down; a null column
					' leaves the earlier value in place.
					udtGlobal.iUnits = CInt(oRows.Item("Units"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("SkinName")) Then
					udtGlobal.SkinName = CStr(oRows.Item("SkinName"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("BodyType")) Then
					udtGlobal.BodyType = CInt(oRows.Item("BodyType"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("TouchMode")) Then
					udtGlobal.TouchMode = CBool(oRows.Item("TouchMode"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("OptionalData")) Then
					udtGlobal.OptionalDataFlag = CBool(oRows.Item("OptionalData"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("AllToBlack")) Then
					udtPrint.AllToBlack = CBool(oRows.Item("AllToBlack"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("PrintMarks")) Then
					udtPrint.PrintMarks = CBool(oRows.Item("PrintMarks"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("LineWidth")) Then
					udtPrint.LineWidth = CInt(oRows.Item("LineWidth"))
				End If
			End If
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			' Finally also runs after an exception has been handled, so the table and connection
			' are released on every path.
			dt.Dispose()
			oConnection.Dispose()
		End Try
		
		' Set after the Try block, so the help image path is assigned even when the settings query
		' fails.
		udtImagePath.Settings = gsSystemPath & "\Help\Images\StyleSettings\"
		
		'don't allow guests to change any of the three skins
		If Not gbReleaseMode Then udtGlobal.SkinName = "Metropolis"
		
		'define default text variables for attribute identifier labels and text
		If udtText.FontName = "" Then udtText.FontName = "Verdana"
		' These defaults only matter when LoadTDRSettings later returns early or fails before its
		' text fields; a readable TDRSettings row overwrites FontName and TextHeight without
		' checking what is already there.
		If udtText.TextHeight = 0 Then udtText.TextHeight = 0.15
		
		' Only a stored value of exactly 1 selects centimetres. Any other value, including 0 when
		' the row is missing or the column is null, selects inches: dUnits 1, RoundUnits 3 and the
		' labels in, yds.
		If udtGlobal.iUnits = 1 Then
			udtGlobal.dUnits = 2.54
			udtGlobal.RoundUnits = 1
			udtGlobal.sUnits = "Centimeters"
			udtGlobal.sUnitsAbr = "cm"
			udtGlobal.sYdUnits = "m"
		Else
			udtGlobal.dUnits = 1
			udtGlobal.RoundUnits = 3
			udtGlobal.sUnits = "Inches"
			udtGlobal.sUnitsAbr = "in"
			udtGlobal.sYdUnits = "yds"
		End If
		
		'get output size
		GetScreenResolution()
		
		'get config info
		Call LoadConfigSettings()
		
		'get the FilePath record
		Call LoadFilePaths()
		
		' Runs after LoadFilePaths and before LoadTDRSettings; each of these opens its own
		' connection, so a failure in one does not stop the others.
		Call LoadFormSettings()
		
		Call LoadTDRSettings()
		
	End Sub
	''' <summary>
	''' Reads only the LaunchInstance flag from the first Config row; with no rows the flag keeps
	''' its current value.
	''' </summary>
	Friend Sub LoadConfigSettings()
		Dim sSQL As String
		Dim oRows As DataRow
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim dt As New DataTable
		
		Try
			'load config settings
			sSQL = "SELECT * FROM Config"
			
			Dim da As New SqlCeDataAdapter(sSQL, oConnection)
			da.Fill(dt)
			
			'get out if no records exist
			If dt.Rows.Count = 0 Then Return
			' The early Return still passes through Finally, so the table and connection are
			' disposed.
			oRows = dt.Rows(0)
			
			If Not DBNull.Value.Equals(oRows.Item("LaunchInstance")) Then
				udtGlobal.LaunchInstance = CBool(oRows.Item("LaunchInstance"))
			End If
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
			oConnection.Dispose()
		End Try
	End Sub
	
	''' <summary>
	''' Restores the last report and CAD folders from the first FilePaths row; null columns leave
	''' the current values, and empty values are replaced with the Patterns folder only when
	''' UpdateFilePaths saves them.
	''' </summary>
	Friend Sub LoadFilePaths()
		Dim sSQL As String
		Dim oRows As DataRow
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim dt As New DataTable
		
		Try
			'load file paths
			sSQL = "SELECT * FROM FilePaths"
			
			Dim da As New SqlCeDataAdapter(sSQL, oConnection)
			da.Fill(dt)
			
			'get out if no records exist
			If dt.Rows.Count = 0 Then Return
			oRows = dt.Rows(0)
			
			If Not DBNull.Value.Equals(oRows.Item("LastReportSavePath")) Then
				udtFilePaths.LastReportSavePath = CStr(oRows.Item("LastReportSavePath"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("LastReportOpenPath")) Then
				udtFilePaths.LastReportOpenPath = CStr(oRows.Item("LastReportOpenPath"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("LastCADSavePath")) Then
				udtFilePaths.LastCADSavePath = CStr(oRows.Item("LastCADSavePath"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("LastCADOpenPath")) Then
				udtFilePaths.LastCADOpenPath = CStr(oRows.Item("LastCADOpenPath"))
			End If
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
			oConnection.Dispose()
		End Try
	End Sub
	
	''' <summary>
	''' Reads saved window positions and sizes, replaces out-of-range values with fixed defaults,
	''' and then packs them into the Point and Size fields for the forms to use.
	''' </summary>
	Friend Sub LoadFormSettings()
		Dim sSQL As String
		Dim oRows As DataRow
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim dt As New DataTable
		' Reset before the query, so a missing row or null column gives WindowState 0 instead of a
		' value left over from an earlier load.
		udtFormSettings.WindowState = 0
		
		Try
			'load form settings
			sSQL = "SELECT * FROM FormSettings"
			
			Dim da As New SqlCeDataAdapter(sSQL, oConnection)
			da.Fill(dt)
			
			'only read values if records exist
			If dt.Rows.Count <> 0 Then
				oRows = dt.Rows(0)
				
				If Not DBNull.Value.Equals(oRows.Item("WindowState")) Then
					udtFormSettings.WindowState = CInt(oRows.Item("WindowState"))
				End If
				
				If Not DBNull.Value.Equals(oRows.Item("formMainX")) Then
					udtFormSettings.formMainX = CInt(oRows.Item("formMainX"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formMainY")) Then
					udtFormSettings.formMainY = CInt(oRows.Item("formMainY"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formMainWidth")) Then
					udtFormSettings.formMainWidth = CInt(oRows.Item("formMainWidth"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formMainHeight")) Then
					udtFormSettings.formMainHeight = CInt(oRows.Item("formMainHeight"))
				End If
				
				If Not DBNull.Value.Equals(oRows.Item("formHelpX")) Then
					udtFormSettings.formHelpX = CInt(oRows.Item("formHelpX"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formHelpY")) Then
					udtFormSettings.formHelpY = CInt(oRows.Item("formHelpY"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formHelpWidth")) Then
					udtFormSettings.formHelpWidth = CInt(oRows.Item("formHelpWidth"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formHelpHeight")) Then
					udtFormSettings.formHelpHeight = CInt(oRows.Item("formHelpHeight"))
				End If
				
				If Not DBNull.Value.Equals(oRows.Item("formDockerX")) Then
					udtFormSettings.formDockerX = CInt(oRows.Item("formDockerX"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formDockerY")) Then
					udtFormSettings.formDockerY = CInt(oRows.Item("formDockerY"))
				End If
				
				If Not DBNull.Value.Equals(oRows.Item("formTextX")) Then
					udtFormSettings.formTextX = CInt(oRows.Item("formTextX"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formTextY")) Then
					udtFormSettings.formTextY = CInt(oRows.Item("formTextY"))
				End If
				
				If Not DBNull.Value.Equals(oRows.Item("formTapeMeasX")) Then
					udtFormSettings.formTapeMeasX = CInt(oRows.Item("formTapeMeasX"))
				End If
				If Not DBNull.Value.Equals(oRows.Item("formTapeMeasY")) Then
					udtFormSettings.formTapeMeasY = CInt(oRows.Item("formTapeMeasY"))
				End If
			End If
			
			'check form size and location
			If udtFormSettings.formMainX < 0 Then udtFormSettings.formMainX = 200
			' Only negative values are replaced, so 0 is kept. For example, a stored formMainY of
			' -8 becomes 100, while 0 stays 0.
			If udtFormSettings.formMainY < 0 Then udtFormSettings.formMainY = 100
			
			' A width or height of 0 passes these checks; only negative sizes fall back to 1300 by
			' 900.
			If udtFormSettings.formMainWidth < 0 Then udtFormSettings.formMainWidth = 1300
			If udtFormSettings.formMainHeight < 0 Then udtFormSettings.formMainHeight = 900
			
			'initialize help window points and sizes
			If udtFormSettings.formHelpX < 0 Then udtFormSettings.formHelpX = 200
			If udtFormSettings.formHelpY < 0 Then udtFormSettings.formHelpY = 200
			' The help window uses a 200 pixel floor. A stored width of 150 becomes 1000, and a
			' height of 199 becomes 800.
			If udtFormSettings.formHelpWidth < 200 Then udtFormSettings.formHelpWidth = 1000
			If udtFormSettings.formHelpHeight < 200 Then udtFormSettings.formHelpHeight = 800
			
			'add user settings to FormSettings structure
			udtFormSettings.formMainSize = New Size(udtFormSettings.formMainWidth, udtFormSettings.formMainHeight)
			' The Point and Size fields are rebuilt from the checked integers. The docker, text
			' and tape measure positions get no range check, so negative positions are kept.
			udtFormSettings.formMainPt = New Point(udtFormSettings.formMainX, udtFormSettings.formMainY)
			udtFormSettings.formHelpSize = New Size(udtFormSettings.formHelpWidth, udtFormSettings.formHelpHeight)
			udtFormSettings.formHelpPt = New Point(udtFormSettings.formHelpX, udtFormSettings.formHelpY)
			udtFormSettings.formDockerPt = New Point(udtFormSettings.formDockerX, udtFormSettings.formDockerY)
			udtFormSettings.formTextPt = New Point(udtFormSettings.formTextX, udtFormSettings.formTextY)
			udtFormSettings.formTapeMeasPt = New Point(udtFormSettings.formTapeMeasX, udtFormSettings.formTapeMeasY)
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
			oConnection.Dispose()
		End Try
	End Sub
	
	''' <summary>
	''' Loads drawing defaults from the first TDRSettings row: the super tips flag, text font, size,
	''' color, angle and justification, and the object line color, width, style and type.
	''' </summary>
	Friend Sub LoadTDRSettings()
		Dim sSQL As String
		Dim oRows As DataRow
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim dt As New DataTable
		
		
		Try
			'load tdr settings
			sSQL = "SELECT * FROM TDRSettings"
			
			Dim da As New SqlCeDataAdapter(sSQL, oConnection)
			da.Fill(dt)
			
			'get out if no records exist
			If dt.Rows.Count = 0 Then Return
			oRows = dt.Rows(0)
			
			'tdr settings
			If Not DBNull.Value.Equals(oRows.Item("ShowSuperTips")) Then
				udtGlobal.ShowSuperTips = CBool(oRows.Item("ShowSuperTips"))
			End If
			
			' Unlike the other loaders, these columns have no DBNull check. A null raises a
			' conversion exception, GeneralError reports it, and every field after that column
			' keeps its previous value.
			udtText.FontName = CStr(oRows.Item("FontName"))
			udtText.TextHeight = CDbl(oRows.Item("TextHeight"))
			' Colors are stored as signed ARGB integers, matching the ToArgb values written by
			' UpdateTDRSettings.
			udtText.TextColor = Color.FromArgb(CInt(oRows.Item("TextColor")))
			udtText.TextAngle = CDbl(oRows.Item("TextAngle"))
			udtText.Justify = CShort(oRows.Item("TextJustify"))
			
			Obj.Color = Drawing.Color.FromArgb(CInt(oRows.Item("ObjLineColor")))
			Obj.Width = CInt(oRows.Item("ObjLineWidth"))
			Obj.Style = CInt(oRows.Item("ObjLineStyle"))
			Obj.Type = CInt(oRows.Item("ObjLineType"))
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
			oConnection.Dispose()
		End Try
		
	End Sub
	
	''' <summary>
	''' Saves the file paths, window layout and drawing defaults, each through its own connection.
	''' The backup copy then runs only in retail mode, after the databases have been written.
	''' </summary>
	Friend Sub UpdateSettings()
		
		Call UpdateFilePaths()
		
		Call UpdateFormSettings()
		
		Call UpdateTDRSettings()
		
		'-- backup files only in retail mode
		If gbRetailMode Then Call AutoBackupFiles()
		
	End Sub
	
	
	''' <summary>
	''' Writes the four remembered folders to the FilePaths row with ID 0. If that row does not
	''' exist, the UPDATE changes nothing and no error is raised.
	''' </summary>
	Friend Sub UpdateFilePaths()
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim oCommand As New SqlCeCommand
		
		'checks
		If udtFilePaths.LastCADOpenPath = "" Then udtFilePaths.LastCADOpenPath = gsSystemPath & "\Patterns"
		' Empty CAD folders are replaced in the global structure itself, not only in the saved
		' row, so later dialogs also see the Patterns folder.
		If udtFilePaths.LastCADSavePath = "" Then udtFilePaths.LastCADSavePath = gsSystemPath & "\Patterns"
		
		Try
			oCommand.Connection = oConnection
			oConnection.Open()
			
			' The folder paths go in as parameters, so quotes or other special characters in a
			' path cannot break the statement text.
			Dim strCommand As String = "UPDATE FilePaths SET LastReportOpenPath = @LastReportOpenPath, " & _
				"LastReportSavePath = @LastReportSavePath, " & _
				"LastCADSavePath = @LastCADSavePath, " & _
				"LastCADOpenPath = @LastCADOpenPath " & _
				"WHERE ID = " & CStr(0)
			oCommand.CommandText = strCommand
			' If() turns a Nothing path into an empty string, so every parameter gets a string
			' value.
			oCommand.Parameters.AddWithValue("@LastReportOpenPath", If(udtFilePaths.LastReportOpenPath, ""))
			oCommand.Parameters.AddWithValue("@LastReportSavePath", If(udtFilePaths.LastReportSavePath, ""))
			oCommand.Parameters.AddWithValue("@LastCADSavePath", If(udtFilePaths.LastCADSavePath, ""))
			oCommand.Parameters.AddWithValue("@LastCADOpenPath", If(udtFilePaths.LastCADOpenPath, ""))
			oCommand.ExecuteNonQuery()
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			' Close runs even when Open failed, so the connection is always released.
			oConnection.Close()
		End Try
	End Sub
	
	''' <summary>
	''' Captures the main form's current state and saves the whole layout to the FormSettings row
	''' with ID 0.
	''' </summary>
	Friend Sub UpdateFormSettings()
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim oCommand As New SqlCeCommand
		
		' The main form's size and position are read live from frmMain. The help, docker, text and
		' tape measure positions are saved as they currently stand in udtFormSettings.
		udtFormSettings.WindowState = frmMain.WindowState
		udtFormSettings.formMainWidth = frmMain.Width
		udtFormSettings.formMainHeight = frmMain.Height
		udtFormSettings.formMainPt.X = frmMain.Location.X
		udtFormSettings.formMainPt.Y = frmMain.Location.Y
		
		'checks
		If frmMain.WindowState = FormWindowState.Minimized Then udtFormSettings.WindowState = FormWindowState.Normal
		
		' A minimized window is saved as Normal above, so the next LoadFormSettings does not
		' restore the program minimized.
		Try
			oCommand.Connection = oConnection
			oConnection.Open()
			
			' All values are integers, so plain CStr concatenation produces valid SQL numbers, for
			' example "formMainX = 200".
			Dim strCommand As String = "UPDATE FormSettings SET WindowState = " & CStr(udtFormSettings.WindowState) & ", " & _
				"formMainX = " & CStr(udtFormSettings.formMainPt.X) & ", " & _
				"formMainY = " & CStr(udtFormSettings.formMainPt.Y) & ", " & _
				"formMainWidth = " & CStr(udtFormSettings.formMainWidth) & ", " & _
				"formMainHeight = " & CStr(udtFormSettings.formMainHeight) & ", " & _
				"formHelpX = " & CStr(udtFormSettings.formHelpPt.X) & ", " & _
				"formHelpY = " & CStr(udtFormSettings.formHelpPt.Y) & ", " & _
				"formHelpWidth = " & CStr(udtFormSettings.formHelpWidth) & ", " & _
				"formHelpHeight = " & CStr(udtFormSettings.formHelpHeight) & ", " & _
				"formDockerX = " & CStr(udtFormSettings.formDockerPt.X) & ", " & _
				"formDockerY = " & CStr(udtFormSettings.formDockerPt.Y) & ", " & _
				"formTextX = " & CStr(udtFormSettings.formTextPt.X) & ", " & _
				"formTextY = " & CStr(udtFormSettings.formTextPt.Y) & ", " & _
				"formTapeMeasX = " & CStr(udtFormSettings.formTapeMeasPt.X) & ", " & _
				"formTapeMeasY = " & CStr(udtFormSettings.formTapeMeasPt.Y) & _
				" WHERE ID = " & CStr(0)
			oCommand.CommandText = strCommand
			oCommand.ExecuteNonQuery()
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			oConnection.Close()
		End Try
		
	End Sub
	
	''' <summary>
	''' Writes the drawing defaults to the TDRSettings row with ID 0, in the same integer and ARGB
	''' forms that LoadTDRSettings reads back.
	''' </summary>
	Friend Sub UpdateTDRSettings()
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim oCommand As New SqlCeCommand
		
		
		Try
			
			oCommand.Connection = oConnection
			oConnection.Open()
			
			'save to table
			Dim strCommand As String = "UPDATE TDRSettings SET " & _
				"OpenFileName = @OpenFileName, " & _
				"FontName = @FontName, " & _
				"ShowSuperTips = '" & CStr(udtGlobal.ShowSuperTips) & "', " & _
				"TextHeight = " & udtText.TextHeight.ToString(CultureInfo.InvariantCulture) & ", " & _
				"TextAngle = " & udtText.TextAngle.ToString(CultureInfo.InvariantCulture) & ", " & _
				"TextColor = " & udtText.TextColor.ToArgb & ", " & _
				"TextJustify = " & CStr(udtText.Justify) & ", " & _
				"ObjLineStyle = " & CStr(Obj.Style) & ", " & _
				"ObjLineColor = " & Obj.Color.ToArgb & ", " & _
				"ObjLineWidth = " & CStr(Obj.Width) & ", " & _
				"ObjLineType = " & CStr(Obj.Type) & " WHERE ID = 0"
			
			oCommand.CommandText = strCommand
			' The open file name and font name are user-visible strings, so they go in as
			' parameters, with Nothing replaced by an empty string. The numeric fields are
			' concatenated instead.
			oCommand.Parameters.AddWithValue("@OpenFileName", If(udtGlobal.OpenTDRName, ""))
			oCommand.Parameters.AddWithValue("@FontName", If(udtText.FontName, ""))
			oCommand.ExecuteNonQuery()
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			oConnection.Close()
		End Try
		
	End Sub
	
	''' <summary>
	''' Resets the line appearance to dark blue, style 0, width 0, type 0 and layer 0, then saves
	''' immediately. In retail mode this also triggers a backup.
	''' </summary>
	Friend Sub FactorySettings()
		'--------------------------------------------------------------------------------------
		'reset to factory settings
		'--------------------------------------------------------------------------------------
		
		'init to factory settings
		objCameo.SEColor = Color.DarkBlue
		objCameo.SEStyle = 0
		objCameo.SEWidth = 0
		
		Obj.Color = Color.DarkBlue
		Obj.Width = 0
		Obj.Style = 0
		Obj.Type = 0
		Obj.Layer = 0
		
		' Because UpdateSettings re-reads frmMain, the current window layout and file paths are
		' saved along with the reset values.
		Call UpdateSettings()
		
	End Sub
	
	''' <summary>
	''' Records the full bounds of the primary screen only; other monitors are not considered.
	''' </summary>
	Friend Sub GetScreenResolution()
		Dim WidthX, HeightY As Integer
		
		WidthX = Screen.PrimaryScreen.Bounds.Width
		HeightY = Screen.PrimaryScreen.Bounds.Height
		
		udtDisplay.Width = WidthX
		udtDisplay.Height = HeightY
		
	End Sub
	
	''' <summary>
	''' Maps a skin name shown to the user to its internal name, the reverse of
	''' SetSkinNameForDisplay. For example, "Gray" becomes "Foggy", and "Foggy" maps back to "Gray".
	''' </summary>
	Friend Function GetSkinNameFromDisplay(ByVal sSkinName As String) As String
		
		'rename skins from display
		Select Case sSkinName
			Case "BrivoMex Classic"
				Return "MySkin_Silver"
				
			Case "Black"
				Return "Black"
				
			Case "Blue"
				Return "Blue"
				
			Case "Christmas"
				Return "Xmas 2008 Blue"
				
			Case "Gray"
				Return "Foggy"
				
			Case "Halloween"
				Return "Pumpkin"
				
			Case "Mac Skin"
				Return "McSkin"
				
			Case "Springtime"
				Return "Springtime"
				
			Case "Summertime"
				Return "Summer 2008"
				
			Case "Valentine"
				Return "Valentine"
				
			Case "Win 7 Classic"
				Return "Seven Classic"
				
			Case "Metropolis"
				Return "Metropolis"
				
			Case "Stitches"
				Return "Whiteprint"
				
			Case "Silver"
				Return "Office 2010 Silver"
				
			Case "Pink"
				Return "Office 2007 Pink"
				
			' An unrecognised display name falls back to the same internal skin used for the
			' default display entry, so callers always get a usable name.
			Case Else
				Return "MySkin_Silver"
		End Select
		
	End Function
	
	''' <summary>
	''' Maps an internal skin name to the label shown to the user. The pairs mirror
	''' GetSkinNameFromDisplay case for case.
	''' </summary>
	Friend Function SetSkinNameForDisplay(ByVal sSkinName As String) As String
		
		'rename skins for display
		Select Case sSkinName
			Case "MySkin_Silver"
				Return "BrivoMex Classic"
				
			Case "Black"
				Return "Black"
				
			Case "Blue"
				Return "Blue"
				
			Case "Xmas 2008 Blue"
				Return "Christmas"
				
			Case "Pumpkin"
				Return "Halloween"
				
			Case "McSkin"
				Return "Mac Skin"
				
			Case "Springtime"
				Return "Springtime"
				
			Case "Summer 2008"
				Return "Summertime"
				
			Case "Valentine"
				Return "Valentine"
				
			Case "Seven Classic"
				Return "Win 7 Classic"
				
			Case "Foggy"
				Return "Gray"
				
			Case "Metropolis"
				Return "Metropolis"
				
			Case "Whiteprint"
				Return "Stitches"
				
			Case "Office 2010 Silver"
				Return "Silver"
				
			Case "Office 2007 Pink"
				Return "Pink"
				
			' An unknown internal name shows as the default label, which GetSkinNameFromDisplay
			' turns back into the default skin. Round-tripping therefore replaces unknown skins
			' with the default.
			Case Else
				Return "BrivoMex Classic"
		End Select
		
	End Function
	
	''' <summary>
	''' Fills udtCompany from the CompanyInfo row with ID 0; a missing row or null columns leave the
	''' existing fields unchanged.
	''' </summary>
	Friend Sub LoadCompanyInfo()
		Dim sSQL As String
		Dim oRows As DataRow
		Dim oConnection As New SqlCeConnection(gsStylesData)
		Dim dt As New DataTable
		
		Try
			sSQL = "SELECT * FROM CompanyInfo WHERE ID = 0"
			
			Dim da As New SqlCeDataAdapter(sSQL, oConnection)
			da.Fill(dt)
			
			'bail if no records exist
			If dt.Rows.Count = 0 Then Return
			
			oRows = dt.Rows(0)
			
			If Not DBNull.Value.Equals(oRows.Item("Company")) Then
				udtCompany.Name = CStr(oRows.Item("Company"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Address1")) Then
				udtCompany.Address1 = CStr(oRows.Item("Address1"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Address2")) Then
				udtCompany.Address2 = CStr(oRows.Item("Address2"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("City")) Then
				udtCompany.City = CStr(oRows.Item("City"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("State")) Then
				udtCompany.State = CStr(oRows.Item("State"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("ZipCode")) Then
				udtCompany.ZipCode = CStr(oRows.Item("ZipCode"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Country")) Then
				udtCompany.Country = CStr(oRows.Item("Country"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Website")) Then
				udtCompany.Website = CStr(oRows.Item("Website"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Phone")) Then
				udtCompany.Phone = CStr(oRows.Item("Phone"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Fax")) Then
				udtCompany.Fax = CStr(oRows.Item("Fax"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Contact")) Then
				udtCompany.Contact = CStr(oRows.Item("Contact"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Email")) Then
				udtCompany.Email = CStr(oRows.Item("Email"))
			End If
			If Not DBNull.Value.Equals(oRows.Item("Logo")) Then
				udtCompany.Logo = CStr(oRows.Item("Logo"))
			End If
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
			oConnection.Dispose()
		End Try
		
	End Sub
	
	'backup DATA, STYLES, PATTERNS files
	Friend Sub AutoBackupFiles()
		' Copies the Databases, Patterns and Styles folders under the backup root, each into a
		' subfolder with the same name.
		Try
			Dim sPath As String = ""
			Dim sBackUp As String = udtFilePaths.BackUpPath
			
			'check is backup path exists in USER DOCUMENTS
			If IO.Directory.Exists(sBackUp) Then
				' The wait cursor is reset both at the end of the copy and in the Catch block,
				' since there is no Finally.
				frmMain.Cursor = Cursors.WaitCursor
				
				'backup styles and data
				sPath = gsSystemPath & "\Databases\"
				' DirectoryInfo.Name drops the trailing separator, so "\Databases\" gives the
				' target subfolder "Databases". CreateDirectory does nothing if that folder
				' already exists, and the target is created even when the source folder is
				' missing.
				Dim di As IO.DirectoryInfo = IO.Directory.CreateDirectory(sBackUp & "\" & New IO.DirectoryInfo(sPath).Name)
				If IO.Directory.Exists(sPath) Then Call modUtilities.CopyFilesAndFolders(New IO.DirectoryInfo(sPath), di)
				
				sPath = gsSystemPath & "\Patterns\"
				di = IO.Directory.CreateDirectory(sBackUp & "\" & New IO.DirectoryInfo(sPath).Name)
				If IO.Directory.Exists(sPath) Then Call modUtilities.CopyFilesAndFolders(New IO.DirectoryInfo(sPath), di)
				
				sPath = gsSystemPath & "\Styles\"
				di = IO.Directory.CreateDirectory(sBackUp & "\" & New IO.DirectoryInfo(sPath).Name)
				If IO.Directory.Exists(sPath) Then Call modUtilities.CopyFilesAndFolders(New IO.DirectoryInfo(sPath), di)
				
				frmMain.Cursor = Cursors.Default
			Else
				'do nothing
			End If
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralErrorNoDialog(sProcName, ex)
			' Errors here use the no-dialog handler, so a failed backup during a save is logged
			' without showing a dialog.
			frmMain.Cursor = Cursors.Default
		End Try
	End Sub
	
	''' <summary>
	''' In retail mode, saves the active drawing under its own name with a .tdr extension into
	''' gsBackUpPath, but only when that folder already exists.
	''' </summary>
	Friend Sub AutoSaveTDR()
		Try
			'- in retail mode auto save the TDR file with the same name but in AutoSave folder
			If gbRetailMode Then
				' Or evaluates both tests, but either an empty or a Nothing name gets the default
				' name "Drawing 1".
				If gsDrawingName = "" Or gsDrawingName Is Nothing Then gsDrawingName = "Drawing 1"
				Dim sFileName As String = GetFileNameWithoutExtension(gsDrawingName)
				' gsBackUpPath is joined directly to the name with no separator, so it must
				' already end with one. For example, "Pattern A.xyz" becomes gsBackUpPath &
				' "Pattern A.tdr".
				Dim sAutoSavePath As String = gsBackUpPath & sFileName & ".tdr"
				
				If IO.Directory.Exists(gsBackUpPath) Then
					Call gActiveCAD.SaveLAS(sAutoSavePath)
				End If
			End If
			
		Catch ex As Exception
			Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralErrorNoDialog(sProcName, ex)
		End Try
	End Sub
	
End Module
