Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Security.Cryptography

Module modUtilities
    'used for tables' cell boundaries
    Friend Const aSPC As Integer = 32
    Friend Const aTab As Integer = 9
    Friend gbExitToSysMgr As Boolean = True
    Friend gbCommaSep, gbEuroCurrency As Boolean    'culture info booleans
    Friend FileNodes(20) As String
    'utilities and funcions used many times
    Friend Function GetSizeKB(ByVal filename As String) As Double
        ' FileLen gives bytes, so 2048 bytes returns 2.0; a missing file throws.
        Return (FileLen(filename) / 1024)
    End Function
    'ensures users don't create folders with illegal characters
    Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean
        Dim bHasInvalidChar As Boolean
        Dim intCharCount As Integer
        Dim sSearchChar As String

        bHasInvalidChar = False

        Try
            sSearchChar = "'"                'single quote
            intCharCount = InstrCount(sPathText, sSearchChar)
            If intCharCount > 0 Then
                CustomBox("The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding.", 1)
                Return True
            End If

            sSearchChar = "?" 'question mark
            intCharCount = InstrCount(sPathText, sSearchChar)
            If intCharCount > 0 Then
                CustomBox("The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding.", 1)
                Return True
            End If

            sSearchChar = "#"
            intCharCount = InstrCount(sPathText, sSearchChar)
            If intCharCount > 0 Then
                CustomBox("The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding.", 1)
                Return True
            End If

        Catch ex As Exception
            Dim sErrorMsg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrorMsg, ex)
        End Try
        Return bHasInvalidChar
    End Function
    'for Contact/Create E-Mail
    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean
        ' Local part must start and end with a letter or digit. Each domain label needs at least
        ' two characters. The final label is 2 to 9 letters.
        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function
    'used in Print and Statistics Services
    Friend Function FileExists(ByVal FileFullPath As String) As Boolean
        Dim f As New FileInfo(FileFullPath)
        ' Exists is False for a folder path, so this only confirms files.
        Return f.Exists
    End Function
    'used in save services for users choice of location
    Friend Function FolderExists(ByVal FolderPath As String) As Boolean
        Dim d As New DirectoryInfo(FolderPath)
        Return d.Exists
    End Function
    'to determine if a process is currently running
    Public Function CheckIfRunning(ByVal sProcess As String) As Boolean
        Dim proc() = System.Diagnostics.Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(sProcess))
        If proc.Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    'tests if connection is available
    Friend Function IsConnectionAvailable() As Boolean
        Dim bNetAvailable As Boolean = False
        Try
            ' A thrown ping failure goes to the Catch and returns False without trying
            ' IsAvailable. IsAvailable only reports that a network connection is up, not that the
            ' internet is reachable.
            If My.Computer.Network.Ping("www.google.com") Then
                Return True
            Else
                If My.Computer.Network.IsAvailable Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Dim sError As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sError, ex)
        End Try
        Return bNetAvailable
    End Function
    'used as a workaround when setting the sizes with the comma separated values used in Canada/Europe
    Friend Sub GetCurrentCulture()
        ' Must run before SetCurrentCulture(False), which restores this saved name.
        gsCurrCulture = Globalization.CultureInfo.CurrentCulture.Name
        ' Both flags are only ever set True here, never reset.
        If Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then gbCommaSep = True
        If Globalization.NumberFormatInfo.CurrentInfo.CurrencySymbol = "€" Then gbEuroCurrency = True
    End Sub
    'used before saving values converted from inches to metric and set back to American for saving to database
    Friend Sub SetCurrentCulture(bSetUS As Boolean)
        ' en-US makes "." the decimal separator while converted values are saved. Only the current
        ' thread is changed.
        If bSetUS Then
            Dim cultureInfo As New System.Globalization.CultureInfo("en-US")
            Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
            Threading.Thread.CurrentThread.CurrentUICulture = cultureInfo
        Else
            Dim cultureInfo As New System.Globalization.CultureInfo(gsCurrCulture)
            Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
            Threading.Thread.CurrentThread.CurrentUICulture = cultureInfo
        End If
    End Sub
    'used to return 'yes' or 'no' values used throughout the program
    Friend Function GetYesNo(ByVal bStatus As Boolean) As String
        Select Case bStatus
            Case True : Return "Yes"
            Case Else : Return "No"
        End Select
    End Function
    'checks if the xml file is in use
    Friend Function FileInUse(ByVal sFile As String) As Boolean
        Dim ff As Short

        FileInUse = False
        If System.IO.File.Exists(sFile) Then
            Try
                ff = FreeFile()
                ' An exclusive ReadWrite lock fails if any other handle has the file open, which
                ' is read as in use. A missing file reports False.
                FileOpen(ff, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(ff)
            Catch
                FileInUse = True
            End Try
        End If
    End Function
    'removes xml file errors that have been opened
    Friend Sub KillErrorMessageFiles()
        Try
            If System.IO.File.Exists(gsSystemPath & "\error.txt") Then FileSystem.Kill(gsSystemPath & "error.txt")
        Catch ex As Exception
            Dim sErrorMsg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sErrorMsg, ex)
        End Try
    End Sub
    'used when copying user's custom templates to their local c drive from their network locaiton
    Friend Function IsFolderEmpty(ByVal strPath As String) As Boolean
        Dim sFiles() As String
        IsFolderEmpty = False
        If Directory.Exists(strPath) Then
            ' Only files are counted, so a folder holding just subfolders counts as empty. A
            ' missing folder returns False.
            sFiles = Directory.GetFiles(strPath)
            If sFiles.Length = 0 Then
                IsFolderEmpty = True
            Else
            End If
        Else
        End If
    End Function
    'used to add file name without extension to CutterName in the database
    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String
        Return Path.GetFileNameWithoutExtension(FileSpec)
    End Function
    Friend Function GetFileExtension(ByVal FileSpec As String) As String
        Return Path.GetExtension(FileSpec)
    End Function
    'copy all files and folders from primary source to primary target
    'copy all files and subdirectories from secondary source to secondary target
    Friend Sub CopyFilesAndFolders(FolderFrom As DirectoryInfo, FolderTo As DirectoryInfo)
        Dim Files() As String
        Dim Folders() As String
        ' These calls sit outside the Try, so a missing source folder throws to the caller.
        Files = Directory.GetFiles(FolderFrom.FullName)
        Folders = Directory.GetDirectories(FolderFrom.FullName)

        Try
            Dim Index As Integer
            ' Copy any missing files in primary target.
            For Index = Files.GetLowerBound(0) To Files.GetUpperBound(0)
                'Convert Index entry into a FileInfo entry for File.Copy function
                File.Copy(Files(Index), FolderTo.FullName & "\" & New FileInfo(Files(Index)).Name, True)
            Next
            ' Cycle through secondary folders creating directories if neccessary
            ' and then copying files from that secondary source to the
            ' secondary target using recursion
            For Index = Folders.GetLowerBound(0) To Folders.GetUpperBound(0)
                Dim FolderName As String = New DirectoryInfo(Folders(Index)).Name
                Dim NewFolder As New DirectoryInfo(FolderTo.FullName & "\" & FolderName)
                ' Create does nothing if the folder already exists.
                NewFolder.Create()
                CopyFilesAndFolders(New DirectoryInfo(FolderFrom.FullName & "\" & FolderName), NewFolder)  'Recursion
            Next
        Catch ex As Exception
            Dim sErrorMsg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sErrorMsg, ex)
        End Try
    End Sub
    'used to display file names seperated by \ (similar to Windows' explorer's navigatable folders)
    Friend Function GetSubNodes() As Integer
        Dim intNumCtr, intMarker, intMarker2, intPathLen As Integer
        Dim sLastPath, sLastFolder As String

        intNumCtr = 0
        Try
            ' The trailing backslash terminates the last folder so it is counted and extracted.
            ' This also changes the stored LastCADOpenPath.
            If Not udtFilePaths.LastCADOpenPath.ToLower.EndsWith("\") Then udtFilePaths.LastCADOpenPath = udtFilePaths.LastCADOpenPath & "\"
            ' "C:\Pat\Dart\" has 3 backslashes, giving FileNodes(0)="C:", (1)="Pat", (2)="Dart".
            ' The array gets one extra slot that stays empty.
            intPathLen = InstrCount(udtFilePaths.LastCADOpenPath, "\")
            sLastPath = udtFilePaths.LastCADOpenPath
            sLastFolder = ""
            ReDim FileNodes(intPathLen)
            For intNumCtr = 0 To intPathLen - 1
                If intMarker = 0 Then
                    intMarker = 1
                Else
                    intMarker = intMarker2 + 1
                End If
                intMarker2 = InStr(intMarker, sLastPath, "\", CompareMethod.Binary)
                If intMarker2 > 0 Then sLastFolder = Mid(sLastPath, intMarker, (intMarker2 - intMarker))
                FileNodes(intNumCtr) = sLastFolder
            Next
            Return intPathLen
        Catch ex As Exception
            Dim sErrorMsg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(sErrorMsg, ex)
        End Try
    End Function
    'used when counting number of user-selected pieces
    'used to show an icon or not, for example, press icon on pressboard
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
        Dim intOccurrences As Integer = 0

        If source <> "" Then
            ' Each match is replaced by the search text minus its first character, so each match
            ' shortens the string by exactly one. "a'b'c" becomes "abc", giving 5 - 3 = 2.
            ' Matching is case-sensitive.
            intOccurrences = Len(source) - Len(Replace(source, Search, Mid(Search, 2), 1, , CompareMethod.Binary))
        End If
        Return intOccurrences
    End Function
    'used to encrypt password
    Friend Function EncryptPassword(ByVal sAdmin As String, ByVal sPassword As String) As String
        Dim sEncryptedPwd As String
        Dim bSaltKey() As Byte
        Dim hmac As System.Security.Cryptography.HMACSHA1
        Dim inArray() As Byte
        Dim ctr As Integer

        sEncryptedPwd = ""
        ' The key is the upper-cased admin name in UTF-16, so the admin name is case-insensitive
        ' while the password is not. Changing the encoding, key or hex format stops matching
        ' hashes already stored.
        bSaltKey = New UnicodeEncoding().GetBytes(sAdmin.ToUpper)
        hmac = New System.Security.Cryptography.HMACSHA1(bSaltKey, True)
        inArray = hmac.ComputeHash(New UnicodeEncoding().GetBytes(sPassword))

        For ctr = 0 To inArray.Length - 1
            ' Hex writes bytes below 16 as one digit, so the 20-byte SHA-1 result gives 21 to 40
            ' characters.
            sEncryptedPwd += Hex(inArray(ctr))
        Next
        ' Keeps the first 20 hex characters. At least 21 always exist, so Remove never gets a
        ' negative count.
        sEncryptedPwd = sEncryptedPwd.Remove(20, sEncryptedPwd.Length - 20)
        Return sEncryptedPwd
    End Function
    'checks for proper template, darts folders when used with the Open dialog
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
        ' The test has no dot, so any name ending in those letters passes. Case is ignored.
        If FileName.ToLower.EndsWith("pat") Then
            Return True
        Else
            Return False
        End If
    End Function
    Friend Function IsValidFile(ByVal FileName As String, ByVal FilePattern As String) As Boolean
        ' Only FileName is lower-cased, so FilePattern must be passed in lower case.
        If FileName.ToLower.EndsWith(FilePattern) Then
            Return True
        Else
            Return False
        End If
    End Function
    'gets user's first and last name
    Friend Function GetFirstLastName(sName As String, ByRef NewFirstName As String, ByRef NewLastName As String) As Boolean
        Dim bIsFound As Boolean

        bIsFound = False
        If sName <> "" Then
            Dim intSpcLoc As Integer
            intSpcLoc = sName.IndexOf(" ")          'name in database is first middle last
            ' The text before the first space goes to NewLastName and the rest to NewFirstName. "X
            ' Y Z" gives last "X" and first "Y Z". No space, or a space at position 0, returns
            ' False and leaves both outputs unchanged.
            If intSpcLoc > 0 Then
                Dim buff1(intSpcLoc - 1) As Char
                Dim buff2(sName.Length - (intSpcLoc + 2)) As Char
                sName.CopyTo(0, buff1, 0, intSpcLoc)
                sName.CopyTo(intSpcLoc + 1, buff2, 0, (sName.Length - (intSpcLoc + 1)))
                NewFirstName = CType(buff2, String).Trim
                NewLastName = CType(buff1, String).Trim
                bIsFound = True
            Else
            End If
        Else
        End If
        Return bIsFound
    End Function
    'used to program in updates
    Public Function EncryptDate() As String
        Dim sString, sDate As String
        Dim intCtr1, intCtr2 As Integer

        sDate = DateTime.Today.ToShortDateString
        sString = ""
        Try
            If sDate.Length <> 10 Then              'occurs for dates < 10/10/YYYY getting length = 7
                intCtr1 = sDate.IndexOf("/")
                intCtr2 = sDate.LastIndexOf("/")
                If intCtr1 = 1 Then sDate = sDate.Insert(0, "0")
                If intCtr2 - intCtr1 = 2 Then sDate = sDate.Insert(3, "0")
                If sDate.Length <> 10 Then sDate = sDate.Insert(sDate.Length - (intCtr2 + 1), "20")
            Else
            End If
            ' The fixed offsets 0, 3 and 6 assume a padded MM/DD/YYYY string. The result is day,
            ' month, four-digit year and then a literal 20.
            Dim MM(1), DD(1), YYYY(3) As Char
            sDate.CopyTo(0, MM, 0, 2)
            sDate.CopyTo(3, DD, 0, 2)
            sDate.CopyTo(6, YYYY, 0, 4)
            sString = New String(DD) & New String(MM) & New String(YYYY) & 20
            Return sString
        Catch ex As Exception
            Dim sErrorMsg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrorMsg, ex)
        End Try
        Return sString
    End Function
    'processes the frmDialog form based on button styles
    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer
        frmDialog.btn0.Visible = False
        frmDialog.btn1.Visible = False
        frmDialog.btn2.Visible = False
        frmDialog.btn3.Visible = False
        ' Any other style shows no buttons.
        Select Case bStyle
            Case 1   '3 Buttons, One color-Code combination
                frmDialog.btn0.Visible = True
            Case 2   '2 Buttons
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
            Case 3   '3 buttons
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True
        End Select
        frmDialog.lblInfo.Text = sInfo
        If frmDialog.Visible Then
            ' ShowDialog throws on a form that is already visible, so it is hidden first.
            frmDialog.Visible = False
        End If
        If Not frmMain.Visible Then
            ' Show does not wait, so while frmMain is hidden the function returns intMsgReturn
            ' before the user answers.
            frmDialog.Show()
        Else
            frmDialog.ShowDialog()          'puts focus on this form
        End If
        CustomBox = intMsgReturn
    End Function
    'used when copying user's custom templates to their local c drive from their network locaiton
    Friend Sub TimedDialog(ByVal sInfo As String, ByVal Interval As Integer)
        frmTimedDialog.lblInfo.Text = sInfo
        ' Interval is in milliseconds.
        frmTimedDialog.Timer1.Interval = Interval
        If frmTimedDialog.Visible Then
            ' ShowDialog throws on a form that is already visible.
            frmTimedDialog.Visible = False
        End If
        frmTimedDialog.ShowDialog()
    End Sub
    'used to round the measurement to the nearest quarter
    Friend Function RoundQtr(ByVal Number As Double) As Double
        Dim dbEncX, dbX1 As Double
        Dim dbX2, dbX3, dbX4 As Double
        Dim dbX2A, dbX3A, dbX4A As Double
        Dim RoundHoldQTR, RoundHoldEncX As Double

        RoundHoldQTR = 0
        Try
            ' Compares the value with the nearest whole number and the quarter point between. 2.6
            ' gives 2.5, 2.1 gives 2.0, and ties go up, so 2.125 gives 2.25. Whole numbers come
            ' back unchanged. NaN matches no branch and returns 0.
            dbX1 = Math.Round(Number)
            If dbX1 > Number Then
                dbX2 = dbX1 - 0.5
                dbX3 = dbX1 - 0.25
                dbX4 = dbX1 + 0
                RoundHoldEncX = Number
                dbX2A = Math.Abs(dbX2 - RoundHoldEncX)
                dbX3A = Math.Abs(dbX3 - RoundHoldEncX)
                dbX4A = Math.Abs(dbX4 - RoundHoldEncX)
                If RoundHoldEncX < dbX3 Then
                    If dbX3A <= dbX2A Then
                        dbEncX = dbX3
                    Else
                        dbEncX = dbX2
                    End If
                End If
                If RoundHoldEncX > dbX3 Then
                    If dbX4A <= dbX3A Then
                        dbEncX = dbX4
                    Else
                        dbEncX = dbX3
                    End If
                End If
                If RoundHoldEncX = dbX3 Then
                    dbEncX = dbX3
                End If
            ElseIf dbX1 < Number Then
                dbX2 = dbX1 + 0.5
                dbX3 = dbX1 + 0.25
                dbX4 = dbX1 - 0
                RoundHoldEncX = Number
                dbX2A = Math.Abs(dbX2 - RoundHoldEncX)
                dbX3A = Math.Abs(dbX3 - RoundHoldEncX)
                dbX4A = Math.Abs(dbX4 - RoundHoldEncX)
                If RoundHoldEncX > dbX3 Then
                    If dbX2A <= dbX3A Then
                        dbEncX = dbX2
                    Else
                        dbEncX = dbX3
                    End If
                End If
                If RoundHoldEncX < dbX3 Then
                    If dbX3A <= dbX4A Then
                        dbEncX = dbX3
                    Else
                        dbEncX = dbX4
                    End If
                End If
                If RoundHoldEncX = dbX3 Then
                    dbEncX = dbX3
                End If
            ElseIf dbX1 = Number Then
                dbEncX = Math.Round(Number)
            End If
        Catch ex As Exception
            Dim sErrorMsg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
        End Try
        Return dbEncX
    End Function
    Friend Function CheckForInvalidTableName(sText As String) As Boolean
        Dim bInvalidChar As Boolean

        bInvalidChar = False
        ' True at the first character that is not a letter, digit, underscore or whitespace.
        ' Whitespace passes, and Unicode letters and digits count as valid. Empty text returns
        ' False.
        For Each C As Char In sText
            If Char.IsNumber(C) Then
                bInvalidChar = False
            ElseIf Char.IsLetter(C) Then
                bInvalidChar = False
            ElseIf C = "_" Then
                bInvalidChar = False
            ElseIf Not Char.IsWhiteSpace(C) Then
                bInvalidChar = True
                Exit For
            End If
        Next
        Return bInvalidChar
    End Function
    'can't have a table name start with a number or an underscore
    Friend Function CheckFirstLetterInTableName(sText As String) As Boolean
        Dim sFirstChar As String
        Dim bIsValidChar As Boolean

        sFirstChar = Left(sText, 1)
        bIsValidChar = False
        For Each C As Char In sFirstChar
            If Char.IsNumber(C) Then
                bIsValidChar = True
                Exit For
            ElseIf C = "_" Then
                bIsValidChar = True
                Exit For
            Else
            End If
        Next
        Return bIsValidChar
    End Function
    'used when naming each control and generating lookup table names
    Friend Function GetBodyType() As String
        Select Case udtGlobal.BodyType
            Case 0 : Return "Women"
            Case 1 : Return "Men"
            Case 2 : Return "Children"
            Case Else : Return ""
        End Select
    End Function
    'database doesn't allow for apostrophies in the actual tables.
    Friend Function ReplaceApostrophe(sOldText As String, sNewChar As String) As String
        'called from modDB.ConvertSLTTables()
        Dim intChar, intCtr As Integer
        Dim sChar As String = ""
        Dim intNumApos As Integer = 0         'number of apostrophes
        Dim intApoLoc As Integer = 0
        Dim sApos As String = "'"
        ReplaceApostrophe = ""
        Try
            ' Each apostrophe is overwritten in place by the first character of sNewChar, so the
            ' length never changes. If an exception occurs, the function returns "".
            intNumApos = InstrCount(sOldText, sApos)
            If intNumApos > 0 Then                  'if one or more apostrophes are found, search from here max number of chars - replace char with sNewChar parameter
                intChar = Len(sOldText)
                For intCtr = 1 To intChar
                    sChar = Mid(sOldText, intCtr, 1)
                    If sChar = sApos Then           'found apostrophe, replace with sNewChar parameter sent from menuform or statisticsform
                        intApoLoc = InStr(intCtr, sOldText, sApos, CompareMethod.Text)
                        Mid(sOldText, intApoLoc, 1) = sNewChar
                    End If
                Next
            End If
            Return sOldText
        Catch ex As Exception
            Dim sErrorMsg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sErrorMsg, ex)
        End Try
    End Function
    'database doesn't allow for spaces in the actual tables.
    Friend Function ReplaceSpace(sOldText As String, sNewChar As String) As String
        'called from modDB.ConvertSLTTables()
        Dim intChar, intCtr, intNumSpc As Integer
        Dim sChar As String = ""
        Dim intSpcLoc As Integer = 0
        Dim sSpace As String = " "

        ' Same in-place rule as ReplaceApostrophe, but with no Try, so errors reach the caller.
        intNumSpc = InstrCount(sOldText, sSpace)
        If intNumSpc > 0 Then                  'if one or more spaces are found, search from here max number of chars - replace char with sNewChar parameter
            intChar = Len(sOldText)
            For intCtr = 1 To intChar
                sChar = (Mid(sOldText, intCtr, 1))
                If sChar = sSpace Then           'found space, replace with sNewChar parameter sent from menuform or statisticsform
                    intSpcLoc = InStr(intCtr, sOldText, sSpace, CompareMethod.Text)
                    Mid(sOldText, intSpcLoc, 1) = sNewChar
                End If
            Next
        End If
        Return sOldText
    End Function
    'used as part of Searching for template by Model/Body
    Friend Function GetDate(sOldDate As String) As String
        If sOldDate <> "" Then
            Dim intSpaceMarker As Integer = InStr(sOldDate, " ", CompareMethod.Text)    'date in database contains additional time stamp
            If intSpaceMarker = 0 Then intSpaceMarker = Len(sOldDate) + 1
            ' Keeps only the text before the first space, dropping the time stamp.
            Dim sDateOnly As String = Mid(sOldDate, 1, intSpaceMarker - 1)
            GetDate = sDateOnly
        Else
            GetDate = ""
        End If
    End Function
    'used when building materials list for 3 decimals
    Friend Function SetUnitTextPositions(sTextIN As String, sTextCM As String) As String
        ' CDbl parses with the current culture, so sTextCM must use the current decimal separator.
        Dim iUnit As Double = CDbl(sTextCM)
        Dim sUnit As String = "cm"
        If (iUnit < 1) Then
            ' Values under 1 cm become whole millimetres with banker's rounding: 0.64 gives 6 mm
            ' and 0.25 gives 2 mm.
            iUnit = CInt(iUnit * 10)
            sUnit = "mm"
        End If
        sTextCM = iUnit.ToString()
        Select Case udtGlobal.sUnits
            Case "Metric"
                Return sTextCM & " " & sUnit & " (" & sTextIN & " in)"
            Case Else
                Return sTextIN & " in (" & sTextCM & " " & sUnit & ")"
        End Select
    End Function
    Friend Function ReplaceHyphen(sOldText As String, sNewChar As String) As String
        'called from modDB.ConvertSLTTables()
        Dim intChar, intCtr, intNumHy As Integer
        Dim sChar As String = ""
        Dim intHyLoc As Integer = 0
        Dim sHyphen As String = "-"

        ' Same in-place rule as ReplaceApostrophe, with errors reaching the caller.
        intNumHy = InstrCount(sOldText, sHyphen)
        If intNumHy > 0 Then                  'if one or more hyphens are found, search from here max number of chars - replace char with sNewChar parameter
            intChar = Len(sOldText)
            For intCtr = 1 To intChar
                sChar = (Mid(sOldText, intCtr, 1))
                If sChar = sHyphen Then           'found hyphen, replace with sNewChar parameter sent from menuform or statisticsform
                    intHyLoc = InStr(intCtr, sOldText, sHyphen, CompareMethod.Text)
                    Mid(sOldText, intHyLoc, 1) = sNewChar
                End If
            Next
        End If
        Return sOldText
    End Function
    ''' <summary>
    ''' Same rule as CheckForInvalidTableName: True at the first character that is not a letter,
    ''' digit, underscore or whitespace.
    ''' </summary>
    Friend Function CheckForInvalidText(sText As String) As Boolean
        Dim bInvalidChar As Boolean

        bInvalidChar = False
        For Each C As Char In sText
            If Char.IsNumber(C) Then
                bInvalidChar = False
            ElseIf Char.IsLetter(C) Then
                bInvalidChar = False
            ElseIf C = "_" Then
                bInvalidChar = False
            ElseIf Not Char.IsWhiteSpace(C) Then
                bInvalidChar = True
                Exit For
            End If
        Next
        Return bInvalidChar
    End Function
End Module
