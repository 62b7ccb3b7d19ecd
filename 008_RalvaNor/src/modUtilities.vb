Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading

Module modUtilities

    Friend gbCommaSep As Boolean
    Friend gsCurrCulture As String

    Friend gbExitToSysMgr As Boolean = True
    ''' <summary>
    ''' GetSubNodes replaces this array with one sized to the path, so its initial 21 slots last
    ''' only until then.
    ''' </summary>
    Friend FileNodes(20) As String

    '******************************************************************************
    '*  IsEvenNum                                                                 *
    '******************************************************************************

    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean

        ' What you are doing here is simple Right(1) the
        ' value passed in iInput and equating a character
        ' or charset.

        Select Case CInt(Right(iInput, 1))
            ' The last digit of the decimal text decides, so "-7" counts as odd and 0 as even.
            Case 1, 3, 5, 7, 9
                ' If a number has these common digits at the
                ' end of the intval then it is not an even
                ' number.
                Return (False)

            Case Else
                ' If not odd, then even.
                Return (True)
        End Select

    End Function

    Friend Function GetYesNo(bStatus As Boolean) As String

        Select Case bStatus
            Case True
                Return ("Yes")

            Case False
                Return ("No")
        End Select

    End Function

    '******************************************************************************
    '*  GetDirectoryName                                                          *
    '*                                                                            *
    '*  Given the path returns a string containing the Directory Name.            *
    '*  Use GetPath(), for a string containing only the Directory Path.           *
    '******************************************************************************

    Friend Function GetDirectoryName(sFileName As String) As String

        ' Returns Nothing for a root such as "C:\".
        Return (System.IO.Path.GetDirectoryName(sFileName))

    End Function

    '******************************************************************************
    '*  GetFileNameWithoutExtension                                               *
    '*                                                                            *
    '*  Given a file name or full path where the last node is a file name,        *
    '*  return a file name with no extension in leu of the full path.             *
    '******************************************************************************

    Friend Function GetFileNameWithoutExtension(FileSpec As String) As String

        Return (System.IO.Path.GetFileNameWithoutExtension(FileSpec))

    End Function

    '******************************************************************************
    '*  GetFileExtension                                                          *
    '*                                                                            *
    '*  Given the path returns string containing the file extension.              *
    '******************************************************************************

    Friend Function GetFileExtension(FileSpec As String) As String

        ' The result includes the leading dot, and is "" when there is no extension.
        Return (System.IO.Path.GetExtension(FileSpec))

    End Function

    '******************************************************************************
    '*  FileExists                                                                *
    '*                                                                            *
    '*  Checks if a file exists in a specific path.                               *
    '******************************************************************************

    Friend Function FileExists(FileFullPath As String) As Boolean

        Dim fi = New FileInfo(FileFullPath)

        ' False for a path that names a folder.
        Return (fi.Exists)

    End Function

    Friend Function FolderExists(FolderPath As String) As Boolean

        ' DirectoryInfo throws ArgumentException for an empty path or invalid characters rather
        ' than returning False.
        Dim di = New DirectoryInfo(FolderPath)

        Return (di.Exists)

    End Function

    '******************************************************************************
    '*  IsValidEmailFormat                                                        *
    '*                                                                            *
    '*  Not using built-in function(s) for this.  Using .NET Regular Expression.  *
    '******************************************************************************
    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean

        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")

    End Function

    '******************************************************************************
    '*  CopyFilesAndFolders                                                       *
    '*                                                                            *
    '*  Copies the files and sub folders from one folder to folder.               *
    '******************************************************************************

    Friend Sub CopyFilesAndFolders(FolderFrom As System.IO.DirectoryInfo, FolderTo As System.IO.DirectoryInfo)
        Dim SourceFQNs() As String
        Dim SourceDirectories() As String
        Dim Index As Integer

        'Retrieve the files
        SourceFQNs = Directory.GetFiles(FolderFrom.FullName)
        ' These two calls are outside the Try, so a missing or unreadable source throws to the
        ' caller; in a nested call that caller is the parent level's Try.
        SourceDirectories = Directory.GetDirectories(FolderFrom.FullName)

        Try
            'Copy the files, overwrite if exists

            For Index = SourceFQNs.GetLowerBound(0) To SourceFQNs.GetUpperBound(0)
                ' FolderTo must already exist; files already there with the same name are
                ' overwritten.
                File.Copy(SourceFQNs(Index), FolderTo.FullName & "\" & New FileInfo(SourceFQNs(Index)).Name, True)
            Next
            'Doing the else, call ourselves
            For Index = SourceDirectories.GetLowerBound(0) To SourceDirectories.GetUpperBound(0)
                Dim SubFolderName As String = New DirectoryInfo(SourceDirectories(Index)).Name
                Dim NewFolder As New DirectoryInfo(FolderTo.FullName & "\" & SubFolderName)
                ' Create does nothing when the folder exists, so copying into an existing tree
                ' merges into it.
                NewFolder.Create()
                CopyFilesAndFolders(New DirectoryInfo(FolderFrom.FullName & "\" & SubFolderName), NewFolder)
            Next
        Catch ex As Exception
            ' An error ends only this level; copies already made stay, and the parent level goes
            ' on with its next folder.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    '******************************************************************************
    '*  CheckIfRunning                                                            *
    '*                                                                            *
    '*  Used in conjunction with main menu executables to check if process is     *
    '*  already running as an instance of a previous process.                     *
    '******************************************************************************
    Public Function CheckIfRunning(sProcess As String) As Boolean

        Dim aProcesses() As Process

        ' The calling process is counted too, so asking for this program's own name always returns True.
        aProcesses = Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(sProcess))
        If aProcesses.Length > 0 Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

    '******************************************************************************
    '*  IsConnectionAvailable                                                     *
    '******************************************************************************

    Friend Function IsConnectionAvailable() As Boolean

        On Error Resume Next

        ' True when any network connection is up, which says nothing about whether a given server
        ' can be reached; an error leaves the result False.
        Return My.Computer.Network.IsAvailable

    End Function

    '******************************************************************************
    '*  GetCurrentCulture                                                         *
    '*                                                                            *
    '*  Get current culture and set Net culture for American language.            *
    '******************************************************************************

    Friend Sub GetCurrentCulture()

        ' gbCommaSep is only ever set here and never cleared. This must run before
        ' SetCurrentCulture(True), or the saved culture name is en-US.
        If NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            gbCommaSep = True
        End If

        '**These globals are used for writing out to the text file at Shutdown of program.
        gsCurrCulture = CultureInfo.CurrentCulture.Name

    End Sub

    '******************************************************************************
    '*  SetCurrentCulture                                                         *
    '*                                                                            *
    '*  Set the current culture to American language.                             *
    '******************************************************************************

    Friend Sub SetCurrentCulture(bSetUS As Boolean)
        ' Set the current culture to American language 

        If bSetUS = True Then
            ' Only the calling thread changes; other threads keep their culture.
            Dim newCulture As CultureInfo = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentCulture = newCulture
            Thread.CurrentThread.CurrentUICulture = newCulture
        Else
            ' gsCurrCulture must be set by GetCurrentCulture first; New CultureInfo throws
            ' ArgumentNullException when it is Nothing.
            Dim newCulture As CultureInfo = New CultureInfo(gsCurrCulture)
            Thread.CurrentThread.CurrentCulture = newCulture
            Thread.CurrentThread.CurrentUICulture = newCulture
        End If

    End Sub


    '******************************************************************************
    '*  GetSubNodes                                                               *
    '*                                                                            *
    '*  Get the subnodes of the same parent and saves to array 'FileNodes'.       *
    '*  Returns the last known array position for use with the 'Open' function    *
    '*  used by the FileBrowser.                                                  *
    '******************************************************************************

    Friend Function GetSubNodes() As Integer

        Dim IFinalStartPos As Integer
        Dim PreviousMarker As Integer
        Dim iCurrentMarker As Integer
        Dim Node As String

        Dim iOutput As Integer = 0
        Dim i As Integer = 0
        IFinalStartPos = 0

        Try
            ' The trailing backslash makes every node, including the last, end at a separator, so
            ' the backslash count equals the node count. This also rewrites
            ' udtFilePaths.LastCADOpenPath for every later reader.
            If Not udtFilePaths.LastCADOpenPath.ToLower().EndsWith("\") Then
                udtFilePaths.LastCADOpenPath = udtFilePaths.LastCADOpenPath & "\"
            End If
            iOutput = InstrCount(udtFilePaths.LastCADOpenPath, "\")
            Node = udtFilePaths.LastCADOpenPath
            Node = String.Empty
            ' Without Preserve, the previous contents are discarded; one slot more than the node
            ' count is allocated and the last stays Nothing. Example: "C:\Cad\Lyt" becomes
            ' "C:\Cad\Lyt\", 3 separators, FileNodes = {"C:", "Cad", "Lyt", Nothing}, and 3 is
            ' returned.
            ReDim FileNodes(iOutput)

            For i = 0 To iOutput - 1
                ' InStr and Mid are 1-based, so the scan starts at 1 and each later node starts
                ' just past the previous separator.
                If PreviousMarker = 0 Then
                    PreviousMarker = 1
                Else
                    PreviousMarker = iCurrentMarker + 1
                End If
                iCurrentMarker = InStr(PreviousMarker, udtFilePaths.LastCADOpenPath, "\")
                If iCurrentMarker > 0 Then
                    ' The length stops before the separator; two adjacent backslashes, as at the
                    ' start of a UNC path, yield an empty node.
                    Node = Mid(udtFilePaths.LastCADOpenPath, PreviousMarker, iCurrentMarker - PreviousMarker)
                End If
                FileNodes(i) = Node
            Next     'i

            IFinalStartPos = iOutput
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
        ' The appended backslash gives at least one node, so 0 comes back only when an exception
        ' was caught.
        Return IFinalStartPos

    End Function

    Friend Function GetLineStyle() As Integer
        'This function is add here because I need 
        'the line style in xml to match the Cameo object style property

        ' Obj.Style holds the engine line type; the combo index is its place in LineStyleArray
        ' (frmEditor's load fills it in the combo's order). Styles not listed return 0, solid.
        Return Math.Max(0, Array.IndexOf(LineStyleArray, Obj.Style))

    End Function

    '******************************************************************************
    '*  ReplaceApostrophe                                                         *
    '*                                                                            *
    '*  Replace aphostrophes carried over from LFL7 to underscore.  Appostrophes  *
    '*  that occur in file and folder names are illegal in LFL8.                  *
    '******************************************************************************

    Friend Function ReplaceApostrophe(sOldText As String, sNewChar As String) As String

        Dim i As Integer
        Dim iString As Integer
        Dim Item As String
        Dim iNumCount As Integer = 0
        Dim iNumPos As Integer = 0
        Dim Search As String = "'"
        Dim sOutput As String = String.Empty

        Try
            iNumCount = InstrCount(sOldText, Search)
            If iNumCount > 0 Then
                iString = Len(sOldText)
                For i = 1 To iString 'Cycle through the entire string
                    Item = Mid(sOldText, i, 1) 'Save character at position into variable
                    If Item = Search Then 'Does the character at this position match search criteria?
                        ' The character at i already matches, so this InStr returns i itself.
                        iNumPos = InStr(i, sOldText, Search, CompareMethod.Text) 'RETURN THE NUMERICAL POSITION OF THE CHARACTER
                        ' The Mid statement overwrites in place, writing at most one character of
                        ' sNewChar and never changing the length; only the local copy of sOldText
                        ' changes, not the caller's.
                        Mid(sOldText, iNumPos, 1) = sNewChar 'Save the localized posiition for corrected number format
                    End If
                Next 'i
            End If

            sOutput = sOldText
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

        ' On an exception the result is String.Empty, not the input.
        Return (sOutput)

    End Function

    '******************************************************************************
    '*  ReplaceSpace                                                              *
    '*                                                                            *
    '*  In case users try to input spaces in file and/ folder names, remove.      *
    '******************************************************************************

    Public Function ReplaceSpace(sOldText As String, sNewChar As String) As String

        Dim i As Integer
        Dim iString As Integer
        Dim Item As String
        Dim iNumCount As Integer = 0
        Dim iNumPos As Integer = 0
        Dim sOutput As String = String.Empty

        Try
            ' A string with no spaces is returned unchanged.
            iNumCount = InstrCount(sOldText, " ")
            If iNumCount > 0 Then
                iString = Len(sOldText)
                For i = 1 To iString 'Cycle through the entire string
                    Item = Mid(sOldText, i, 1) 'Save character at position into variable
                    If Item = " " Then 'Does the character at this position match search criteria?
                        iNumPos = InStr(i, sOldText, " ", CompareMethod.Text) 'RETURN THE NUMERICAL POSITION OF THE CHARACTER
                        ' The Mid statement writes at most one character of sNewChar and never
                        ' changes the length of the string.
                        Mid(sOldText, iNumPos, 1) = sNewChar 'Save the localized posiition for corrected number format
                    End If
                Next 'i
            End If

            sOutput = sOldText
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

        Return (sOutput)

    End Function

    '******************************************************************************
    '*  CheckIllegalChars                                                         *
    '*                                                                            *
    '*  Check character groups :  apostrophe, ?, #                                *
    '******************************************************************************

    Friend Function CheckIllegalChars(sPathText As String) As Boolean

        Dim iNumCount As Integer
        Dim Search As String
        Dim bOutput As Boolean = False

        ' Checks stop at the first illegal character, in the order apostrophe, ?, #, so only one
        ' message is shown even when several are present.
        Try
            Search = "'"
            iNumCount = InstrCount(sPathText, Search)
            If iNumCount > 0 Then
                Dim sMsg As String = "The folder name contains an apostrophe which is an illegal character.  " &
                                      "Please remove all apostrophes in the folder name before proceeding."
                CustomBox(sMsg, 1)
                Return (True)
            End If

            Search = "?"
            iNumCount = InstrCount(sPathText, Search)
            If iNumCount > 0 Then
                Dim sMsg As String = "The folder name contains ? character which is an illegal character.  " &
                                      "Please remove the ? in the folder name before proceeding."
                CustomBox(sMsg, 1)
                Return (True)
            End If

            Search = "#"
            iNumCount = InstrCount(sPathText, Search)
            If iNumCount > 0 Then
                Dim sMsg As String = "The folder name contains # character which is an illegal character.  " &
                                      "Please remove the # in the folder name before proceeding."
                CustomBox(sMsg, 1)
                Return (True)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

        ' bOutput is never set, so False means either nothing illegal was found or an exception
        ' was caught.
        Return (bOutput)

    End Function

    '******************************************************************************
    '*  TimedDialog                                                               *
    '*                                                                            *
    '*  A kludge of a routine to enable custom MessageBox UI.                     *
    '******************************************************************************
    Friend Sub TimedDialog(sInfo As String, Interval As Integer)

        frmTimedDialog.lblInfo.Text = sInfo
        ' Interval is in milliseconds and must be at least 1; the Timer throws for smaller values.
        frmTimedDialog.Timer1.Interval = Interval

        ' ShowDialog throws on a form that is already visible, so it is hidden first.
        If frmTimedDialog.Visible = True Then
            frmTimedDialog.Visible = False
        End If

        frmTimedDialog.ShowDialog()

    End Sub

    '******************************************************************************
    '*  CustomBox                                                                 *
    '*                                                                            *
    '*  Kludge to to offer customized msgboxes.  Values passed to routine.        *
    '******************************************************************************
    Friend Function CustomBox(sInfo As String, bStyle As Integer) As Integer

        ' Styles other than 1 to 3 leave the buttons as the previous call set them, because the
        ' same form instance is reused.
        Select Case bStyle
            Case 1
                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False
                frmDialog.btn3.Visible = False
            Case 2
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = False
            Case 3
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True
        End Select

        frmDialog.lblInfo.Text = sInfo
        ' ShowDialog throws on a form that is already visible, so it is hidden first.
        If frmDialog.Visible = True Then frmDialog.Visible = False
        frmDialog.ShowDialog()

        ' intMsgReturn is read only after the modal dialog closes; this function never sets it.
        Return (intMsgReturn)

    End Function

    '******************************************************************************
    '*  IsFileExtensionValid                                                      *
    '*                                                                            *
    '*  Checks whether the file extension is one of the supported file types.     *
    '******************************************************************************

    Friend Function IsFileExtensionValid(FileName As String) As Boolean

        ' Matching is on the name's last letters with no dot check, so "x.BMP" passes.
        ' gbShowAllFiles adds mst, gst, cst, rul, tag, las and lyt to the base list.
        If gbShowAllFiles = True Then
            If FileName.ToLower().EndsWith("mst") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("gst") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("cst") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("rul") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("tag") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("las") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("lyt") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("bmp") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("jpg") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("png") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("sym") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("pat") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("grd") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("dff") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("dxf") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("mtf") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("tdr") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("bak") = True Then
                Return (True)
            Else
                Return (False)
            End If
        Else
            If FileName.ToLower().EndsWith("bmp") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("jpg") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("png") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("sym") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("pat") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("grd") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("dxf") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("mtf") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("tdr") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("dff") = True Then
                Return (True)
            ElseIf FileName.ToLower().EndsWith("bak") = True Then
                Return (True)
            Else
                Return (False)
            End If
        End If

    End Function

    '*******************************************************************************
    '*  KillTempFiles                                                              *
    '*                                                                             *
    '* This will remove any lingering LFL files created during previous session.  *
    '******************************************************************************

    Friend Sub KillTempFiles()
        '**Within CAD 2013, when it is closed, the system closes the CAD palette drawn if
        '  not stored.  A process in CAD2013 deletes all palette drawing files when CAD
        '  is shut down.  Therefore, only files in the Contents folder will remain
        '  when LFL is shut down.
        '
        '  This file will delete transitory files in the Undo folder which
        '  are overwritten until LFL8 is shut down.

        Try
            Dim sTempKillFile As String
            Dim sTempPath As String = gsSystemPath & "\Contents\Undo\"
            Dim i As Integer = 0

            ' Covers TempUndo0.pat through TempUndo25.pat; missing numbers are skipped, but a file
            ' that cannot be deleted ends the loop and leaves the higher numbers in place.
            Do
                sTempKillFile = sTempPath & "TempUndo" & CStr(i) & ".pat"
                If File.Exists(sTempKillFile) Then
                    Kill(sTempKillFile)
                End If
                i = i + 1
            Loop While i < 26

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*******************************************************************************
    '*  ConvertToEven                                                              *
    '*                                                                             *
    '* Converts an odd number to the next even number.                             *
    '******************************************************************************

    Friend Sub ConvertToEven(ByRef iInput As Integer, ByRef iConvert As Integer)

        ' What you are doing here is simple Right(1) the
        ' value passed in iInput and equating a character
        ' or charset.

        Select Case CInt(Right(iInput, 1))
            ' The last digit of the decimal text also handles negatives: -3 ends in 3 and becomes
            ' -2. The result goes to iConvert; iInput is left as it was.
            Case 1, 3, 5, 7, 9
                ' Change odd numbers.
                iConvert = iInput + 1

            Case Else
                ' Keep even numbers as they are.
                iConvert = iInput

        End Select
    End Sub

    '*******************************************************************************
    '* InstrCount                                                                  *
    '*                                                                             *
    '* Counts number of occurrences of a character in a string.                    *
    '******************************************************************************

    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer

        ' Each hit is replaced by Search minus its first character, so every match shortens the
        ' string by exactly one and the length difference is the count of non-overlapping matches.
        ' Example: "C:\a\b\" with "\" goes from 7 to 4 characters, giving 3.
        Return (Len(source) - Len(Replace(source, Search, Mid(Search, 2))))

    End Function

    Friend Function RoundQtr(ByRef Number As Double) As Double

        Dim A As Double
        Dim Quarter As Double = 1
        Dim Lesser As Double
        Dim Greater As Double

        ' Math.Round leaves A within 0.5 of Number, so only A, A±0.25 and A±0.5 can be the nearest
        ' quarter; ties always go to the higher value. Example: 2.6 gives A = 3; 2.5 is 0.1 away
        ' and 2.75 is 0.15 away, so 2.5 is returned.
        A = Math.Round(Number)
        If A > Number Then
            ' Here Number lies from A - 0.5 up to just below A, so the candidates are A - 0.5, A -
            ' 0.25 and A.
            Lesser = A - 0.5 : Greater = A - 0.25
            ' Break a number between two lower members (lesser and greater)
            If Number < Greater Then
                If Math.Abs(Greater - Number) <= Math.Abs(Lesser - Number) Then
                    Quarter = Greater
                Else
                    Quarter = Lesser
                End If
            End If

            If Number > Greater Then
                If Math.Abs(A - Number) <= Math.Abs(Number - Greater) Then
                    Quarter = A
                Else
                    Quarter = Greater
                End If
            End If

            If Number = Greater Then Quarter = Greater
        ElseIf A < Number Then
            ' Here Number lies just above A up to A + 0.5, so the candidates are A, A + 0.25 and A
            ' + 0.5. Example: 1.2 gives A = 1; 1.25 is 0.05 away, so 1.25 is returned.
            Lesser = A + 0.5 : Greater = A + 0.25
            ' Break a number between two higher members (lesser and greater)
            If Number > Greater Then
                If Math.Abs(Lesser - Number) <= Math.Abs(Number - Greater) Then
                    Quarter = Lesser
                Else
                    Quarter = Greater
                End If
            End If
            If Number < Greater Then
                If Math.Abs(Greater - Number) <= Math.Abs(Number - A) Then
                    Quarter = Greater
                Else
                    Quarter = A
                End If
            End If

            If Number = Greater Then Quarter = Greater
        ElseIf A = Number Then
            Quarter = Math.Round(Number)
        End If

        Return (Quarter)

    End Function

    'used when building materials list for 3 decimals (as 009's modUtilities)
    Friend Function SetUnitTextPositions(sTextIN As String, sTextCM As String) As String
        Dim iUnit As Double = CDbl(sTextCM)
        Dim sUnit As String = "cm"
        If (iUnit < 1) Then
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

End Module
