' Shared helpers used across the program: file and folder tests and copying, culture switching,
' path splitting, character counting and replacement, line-type and layer code mapping, and modal
' message dialogs. The culture helpers share gsCurrCulture, so GetCurrentCulture has to run before
' SetCurrentCulture(False) can restore the local culture. GetSubNodes writes its results into the
' module-level FileNodes array, which callers read after it returns. The layer helpers read and
' write the shared Obj and objCameo objects, so callers must load Obj before calling them.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports CameoPDS8.modGlobals

Module modUtilities

    ''' <summary>
    ''' Culture name recorded by GetCurrentCulture and used by SetCurrentCulture(False) to restore
    ''' the thread culture.
    ''' </summary>
    Friend gsCurrCulture As String
    ''' <summary>
    ''' Set True by GetCurrentCulture when the decimal separator is a comma; nothing here sets it
    ''' back to False.
    ''' </summary>
    Friend gbCommaSep As Boolean

    ' === Global variables =================================================

    Friend gbExitToSysMgr As Boolean = True
    ''' <summary>
    ''' Starts with 21 slots, but GetSubNodes resizes it to one slot per backslash in the path plus
    ''' one.
    ''' </summary>
    Friend FileNodes(20) As String

    ' =====================================================================

    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean
        ' Only the last decimal digit is checked, so a minus sign does not matter: -3 gives "3",
        ' which is odd. The ByRef argument is not changed.
        Select Case CInt(Right(CStr(iInput), 1))
            Case 1, 3, 5, 7, 9
                'ODD
                Return False
            Case Else
                Return True
        End Select
    End Function 'IsEvenNum

    ''' <summary>
    ''' Turns a flag into display text, for example True becomes "Yes".
    ''' </summary>
    Friend Function GetYesNo(ByVal bStatus As Boolean) As String
        Select Case bStatus
            Case True
                Return "Yes"
            Case Else
                Return "No"
        End Select
    End Function 'GetYesNo

    ''' <summary>
    ''' Thin wrappers over System.IO.Path, so they behave exactly like Path on rooted, relative or
    ''' extension-less input.
    ''' </summary>
    Friend Function GetDirectoryName(ByVal sFileName As String) As String
        Dim tmp As String
        tmp = Path.GetDirectoryName(sFileName)
        Return tmp
    End Function

    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String
        Dim tmp As String
        tmp = Path.GetFileNameWithoutExtension(FileSpec)
        Return tmp
    End Function

    Friend Function GetFileExtension(ByVal FileSpec As String) As String
        Dim tmp As String
        tmp = Path.GetExtension(FileSpec)
        Return tmp
    End Function

    ''' <summary>
    ''' FileInfo.Exists is False for a folder path, so this only confirms a file.
    ''' </summary>
    Friend Function FileExists(ByVal FileFullPath As String) As Boolean
        Dim fi As FileInfo
        ' Returns true if file exists, false otherwise
        fi = New FileInfo(FileFullPath)
        Return fi.Exists
    End Function

    ''' <summary>
    ''' DirectoryInfo.Exists is False for a file path, so this only confirms a folder.
    ''' </summary>
    Friend Function FolderExists(ByVal FolderPath As String) As Boolean
        Dim fi As DirectoryInfo
        ' Returns true if folder exists, false otherwise
        fi = New DirectoryInfo(FolderPath)
        Return fi.Exists
    End Function

    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean
        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function

    ''' <summary>
    ''' Copies recursively and overwrites existing files. The target folder passed at the top level
    ''' must already exist, because only subfolders are created here. An exception is logged without
    ''' a dialog, and the rest of that folder level is then skipped.
    ''' </summary>
    Friend Sub CopyFilesAndFolders(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        Dim astrFiles() As String = Directory.GetFiles(FolderFrom.FullName)
        Dim astrFolders() As String = Directory.GetDirectories(FolderFrom.FullName)
        Dim i As Integer
        Try
            ' Files go first, so each folder's own files are copied before the recursion reaches
            ' deeper levels.
            For i = astrFiles.GetLowerBound(0) To astrFiles.GetUpperBound(0)
                File.Copy(astrFiles(i), FolderTo.FullName & "\" & New FileInfo(astrFiles(i)).Name, True)
            Next i

            For i = astrFolders.GetLowerBound(0) To astrFolders.GetUpperBound(0)
                Dim sFolderName As String = New DirectoryInfo(astrFolders(i)).Name
                Dim oNewFolder As New DirectoryInfo(FolderTo.FullName & "\" & sFolderName)

                ' Creating a folder that already exists does nothing, so copying again into the
                ' same tree still works.
                oNewFolder.Create()
                CopyFilesAndFolders(New DirectoryInfo(FolderFrom.FullName & "\" & sFolderName), oNewFolder)
            Next

        Catch ex As Exception
            Dim activeMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(activeMethodName, ex)
        End Try
    End Sub

    Public Function CheckIfRunning(ByVal sProcess As String) As Boolean
        ' The directory and extension are removed first, because process names have neither.
        ' "C:\Apps\tool.exe" is looked up as "tool".
        Dim ps() As Process = System.Diagnostics.Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(sProcess))
        If ps.Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Friend Function IsConnectionAvailable() As Boolean
        ' If reading the network state raises an error, the function returns its default of False.
        On Error Resume Next
        Return My.Computer.Network.IsAvailable
    End Function

    Friend Sub GetCurrentCulture()
        ' Call this before switching to en-US, otherwise it records en-US instead of the user's
        ' culture.
        If NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            gbCommaSep = True
        End If

        gsCurrCulture = Thread.CurrentThread.CurrentCulture.Name
    End Sub

    Friend Sub SetCurrentCulture(ByVal bSetUS As Boolean)
        ' Both the formatting culture and the UI culture are switched together, so parsing and
        ' resource lookup stay in step.
        If bSetUS = True Then
            Dim USCultureInfo As New CultureInfo("en-US")

            Thread.CurrentThread.CurrentCulture = USCultureInfo
            Thread.CurrentThread.CurrentUICulture = USCultureInfo
        Else
            ' If GetCurrentCulture has never run, gsCurrCulture is Nothing and CultureInfo raises
            ' an exception here.
            Dim LocalCultureInfo As New CultureInfo(gsCurrCulture)

            Thread.CurrentThread.CurrentCulture = LocalCultureInfo
            Thread.CurrentThread.CurrentUICulture = LocalCultureInfo
        End If
    End Sub

    ' 005's frmOpen passes the folder
    Friend Function GetSubNodes(ByVal sPath As String) As Integer
        ' Overwrites the shared last-open path, so later calls to the parameterless overload use
        ' this folder.
        udtFilePaths.LastCADOpenPath = sPath
        Return GetSubNodes()
    End Function

    ''' <summary>
    ''' Splits the shared path into its folder names, stores them in FileNodes from index 0, and
    ''' returns how many there are. "C:\Pat\Work" becomes "C:\Pat\Work\", which has 3 backslashes,
    ''' so FileNodes(0..2) hold "C:", "Pat" and "Work" and the result is 3. On an exception the
    ''' error is logged and the result is 0.
    ''' </summary>
    Friend Function GetSubNodes() As Integer
        Dim iLoopCount As Integer = 0
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Try
            If Not udtFilePaths.LastCADOpenPath.ToLower.EndsWith("\") Then
                ' The trailing backslash makes every folder name, including the last one, end at a
                ' backslash, so the count of backslashes equals the number of names.
                udtFilePaths.LastCADOpenPath = udtFilePaths.LastCADOpenPath & "\"
            End If
            ' find the number of nodes, according to the route, the count is number of backslashes
            Dim iCount As Integer = InstrCount(udtFilePaths.LastCADOpenPath, "\")
            Dim sRoute As String = udtFilePaths.LastCADOpenPath
            Dim sFolder As String = String.Empty
            ' ReDim without Preserve clears all earlier entries on each call.
            ReDim FileNodes(iCount)

            For X = 0 To iCount - 1
                ' The first search starts at position 1. Each later search starts one past the
                ' backslash found before it.
                If iLoopCount = 0 Then
                    iLoopCount = 1
                Else
                    iLoopCount = Y + 1
                End If

                ' In the "C:\Pat\Work\" example the searches find backslashes at positions 3, 7
                ' and 12, giving the pieces 1-2, 4-6 and 8-11.
                Y = InStr(iLoopCount, sRoute, "\")
                If Y > 0 Then
                    sFolder = Mid$(sRoute, iLoopCount, Y - iLoopCount)
                End If

                FileNodes(X) = sFolder
            Next X

            GetSubNodes = iCount
        Catch ex As Exception
            Dim activeMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(activeMethodName, ex)
        End Try
    End Function

    Friend Function GetLineStyle() As Integer
        ' Translates Obj.Style into an index from 0 to 7. Any style not listed leaves the result
        ' at 0.
        Select Case Obj.Style
            Case 0
                GetLineStyle = 0
            Case 18
                GetLineStyle = 1
            Case 38
                GetLineStyle = 2
            Case 41
                GetLineStyle = 3
            Case 44
                GetLineStyle = 4
            Case 47
                GetLineStyle = 5
            Case 37
                GetLineStyle = 6
            Case 26
                GetLineStyle = 7
        End Select
    End Function

    Friend Function GetLayerFromType() As Integer
        ' Several type codes map to one layer, for example type 2 and type 8 both go to layer 8.
        ' Types 4 to 7 and any unlisted type return 0.
        Select Case Obj.Type
            Case 0, 14 'Sew
                GetLayerFromType = 14
            Case 1 'cut
                GetLayerFromType = 1
            Case 2, 8 'Internal
                GetLayerFromType = 8
            Case 3, 11 'Cut-out
                GetLayerFromType = 11
            Case 4 'dart leg
            Case 5 'refline
            Case 6 'Mirror
            Case 7 ' grainline

        End Select
    End Function

    Friend Function GetLayerFromTypeCombo(ByVal sType As String) As Integer
        ' Besides returning the layer number, this also applies the matching colour, width and
        ' style from objCameo to Obj. Unknown text falls back to the sew-line settings and layer
        ' 14.
        Select Case sType
            Case "Sew Lines"
                Obj.Color = objCameo.SEColor
                Obj.Width = objCameo.SEWidth
                Obj.Style = objCameo.SEStyle
                Return 14
            Case "Cut Lines"
                Obj.Color = objCameo.CEColor
                Obj.Width = objCameo.CEWidth
                Obj.Style = objCameo.CEStyle
                Return 1
            Case "Internal Lines"
                Obj.Color = objCameo.IEColor
                Obj.Width = objCameo.IEWidth
                Obj.Style = objCameo.IEStyle
                Return 8
            Case "Cut Outs"
                Obj.Color = objCameo.COColor
                Obj.Width = objCameo.COWidth
                Obj.Style = objCameo.COStyle
                Return 11
            Case Else
                Obj.Color = objCameo.SEColor
                Obj.Width = objCameo.SEWidth
                Obj.Style = objCameo.SEStyle
                Return 14
        End Select
    End Function

    Friend Function GetLineType(ByVal iType As Integer) As String
        ' Works the other way from GetLayerFromTypeCombo: codes 14, 1, 8 and 11 give back the
        ' exact texts that map to those layers. Codes 2, 3, 12, 15 and any other code not listed
        ' fall through to "Sew Lines".
        Select Case iType
            Case 0, 14
                Return "Sew Lines"
            Case 1
                Return "Cut Lines"
            Case 8
                Return "Internal Lines"
            Case 11
                Return "Cut Outs"
            Case 40
                Return "Dart Legs"
            Case 7
                Return "Grainlines"
            Case 6
                Return "Mirror Lines"
            Case 49
                Return "Foldlines"
            Case 4
                Return "Notches"
            Case 16
                Return "Symbols"
            Case 13
                Return "Drill Holes"
            Case 5
                Return "Grade Ref Line"
            Case 9
                Return "Stripe Lines"
            Case 10
                Return "Plaid Lines"
            Case 2
            Case 3
            Case 12
            Case 15
        End Select
        Return "Sew Lines"
    End Function

    ''' <summary>
    ''' The result has the same length as the input, because the Mid$ statement overwrites one
    ''' character in place with the first character of sNewChar. For example "O'Neil" with "_" gives
    ''' "O_Neil". If an exception occurs it is reported and the result is an empty string.
    ''' </summary>
    Friend Function ReplaceApostrophe(ByVal sOldText As String, ByVal sNewChar As String) As String
        Dim i As Integer
        Dim iCount As Integer = 0
        Dim X As Integer = 0
        Dim sLetter As String
        Dim sSearch As String = "'"

        ReplaceApostrophe = String.Empty

        Try
            ' The count is only used to skip the scan when no apostrophe is present.
            iCount = InstrCount(sOldText, sSearch)
            If iCount > 0 Then
                For i = 1 To Len(sOldText)
                    sLetter = Mid$(sOldText, i, 1)
                    If sLetter = sSearch Then
                        ' Searching from i finds the apostrophe just found at i, so X always
                        ' equals i here.
                        X = InStr(i, sOldText, sSearch, CompareMethod.Text)
                        ' sOldText is a ByVal copy, so the caller's string is not changed.
                        Mid$(sOldText, X, 1) = sNewChar
                    End If
                Next
            End If
            ReplaceApostrophe = sOldText

        Catch ex As Exception
            Dim activeMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(activeMethodName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Works the same way as ReplaceApostrophe, but for the space character.
    ''' </summary>
    Public Function ReplaceSpace(ByVal sOldText As String, ByVal sNewChar As String) As String
        Dim i As Integer
        Dim iCount As Integer = 0
        Dim X As Integer = 0
        Dim sLetter As String

        ReplaceSpace = String.Empty

        Try
            iCount = InstrCount(sOldText, Chr(32))
            If iCount > 0 Then
                For i = 1 To Len(sOldText)
                    sLetter = Mid$(sOldText, i, 1)
                    If sLetter = Chr(32) Then
                        X = InStr(i, sOldText, Chr(32), CompareMethod.Text)
                        Mid$(sOldText, X, 1) = sNewChar
                    End If
                Next
            End If
            ReplaceSpace = sOldText

        Catch ex As Exception
            Dim activeMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(activeMethodName, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns True and shows a one-button dialog for the first illegal character found. Apostrophe
    ''' is checked first, then ?, then #, so only one problem is reported per call.
    ''' </summary>
    Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean
        CheckIllegalChars = False

        Try
            Dim iCount As Integer
            Dim sSearch As String = "'"

            iCount = InstrCount(sPathText, sSearch)
            If iCount > 0 Then
                Dim sMsg As String = "The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding."
                CustomBox(sMsg, 1)
                CheckIllegalChars = True
                Exit Function
            End If

            sSearch = "?"
            iCount = InstrCount(sPathText, sSearch)
            If iCount > 0 Then
                Dim sMsg As String = "The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding."
                CustomBox(sMsg, 1)
                CheckIllegalChars = True
                Exit Function
            End If

            sSearch = "#"
            iCount = InstrCount(sPathText, sSearch)
            If iCount > 0 Then
                Dim sMsg As String = "The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding."
                CustomBox(sMsg, 1)
                CheckIllegalChars = True
                Exit Function
            End If

        Catch ex As Exception
            Dim activeMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(activeMethodName, ex)
        End Try
    End Function

    ''' <summary>
    ''' A form that is already showing cannot be shown modally, so it is hidden first. The call
    ''' blocks until the form closes.
    ''' </summary>
    Friend Sub TimedDialog(ByVal sInfo As String, ByVal Interval As Integer)
        frmTimedDialog.lblInfo.Text = sInfo
        frmTimedDialog.Timer1.Interval = Interval
        If frmTimedDialog.Visible = True Then frmTimedDialog.Visible = False
        frmTimedDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Type 1 shows only btn0, type 2 shows btn1 and btn2, and type 3 shows btn1 to btn3. Any other
    ''' type keeps the button visibility from the previous call. The result is the value of
    ''' intMsgReturn read after the modal dialog closes.
    ''' </summary>
    Friend Function CustomBox(ByVal sInfo As String, ByVal aType As Integer) As Integer
        Select Case aType
            Case 1 ' OK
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
        If frmDialog.Visible = True Then frmDialog.Visible = False
        frmDialog.ShowDialog()
        Return intMsgReturn
    End Function

    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean
        ' The check tests the end of the name with no dot, so "filebmp" matches as well as
        ' "file.bmp". The show-all mode also accepts mst, gst, cst, rul, tag, las and lyt.
        If gbShowAllFiles Then
            If FileName.ToLower.EndsWith("mst") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("gst") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("cst") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("rul") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("tag") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("las") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("lyt") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("bmp") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("jpg") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("png") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("sym") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("pat") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("grd") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("dff") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("dxf") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("mtf") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("tdr") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("bak") Then
                Return True
            Else
                Return False
            End If
        Else
            If FileName.ToLower.EndsWith("bmp") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("jpg") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("png") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("sym") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("pat") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("grd") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("dxf") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("mtf") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("tdr") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("dff") Then
                Return True
            ElseIf FileName.ToLower.EndsWith("bak") Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Friend Sub KillTempFiles()
        Try
            ' Deletes the 26 undo files TempUndo0.pat to TempUndo25.pat under the system path, and
            ' skips any that are missing.
            For k = 0 To 25
                Dim sName As String = gsSystemPath & "\Contents\Undo\"
                Dim sSearch As String = sName & "TempUndo" & k & ".pat"
                If File.Exists(sSearch) Then Kill(sSearch)
            Next k
        Catch ex As Exception
            Dim activeMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(activeMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rounds odd values up by one, so 7 gives 8 while 8 and 0 stay as they are. Negative odd
    ''' values also move up, so -3 gives -2.
    ''' </summary>
    Friend Sub ConvertToEven(ByRef iInput As Integer, ByRef iConvert As Integer)
        Select Case CInt(Right(CStr(iInput), 1))
            Case 1, 3, 5, 7, 9
                'ODD
                iConvert = iInput + 1
            Case Else
                iConvert = iInput
        End Select
    End Sub

    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
        ' Each match is replaced by the search text without its first character, so every match
        ' makes the string one character shorter. "aa" in "aaaa" becomes "aa", a difference of 2.
        ' The comparison is case-sensitive.
        Return Len(source) - Len(Replace(source, Search, Mid(Search, 2), , , CompareMethod.Binary))
    End Function

    ''' <summary>
    ''' Splits at the first space. The text before it goes into NewLastName and the text after it
    ''' into NewFirstName, both trimmed. Returns True only when the split happens. With no space, a
    ''' leading space or empty input it returns False and leaves both ByRef arguments unchanged.
    ''' </summary>
    Friend Function GetFirstLastName(ByVal sName As String, ByRef NewFirstName As String, ByRef NewLastName As String) As Boolean
        Dim X As Integer
        If sName <> String.Empty Then
            X = sName.IndexOf(" ")

            If X > 0 Then
                Dim LastPart(X - 1) As Char
                ' The array bound is Length - (X + 2), so it holds Length - (X + 1) characters.
                ' For "Abc Def", X is 3, LastPart holds "Abc" and FirstPart holds "Def". A
                ' trailing space gives an empty first name.
                Dim FirstPart((sName.Length - (X + 2))) As Char

                sName.CopyTo(0, LastPart, 0, X)
                sName.CopyTo((X + 1), FirstPart, 0, (sName.Length - (X + 1)))
                NewFirstName = New String(FirstPart).Trim
                NewLastName = New String(LastPart).Trim
                GetFirstLastName = True
            Else
            End If
        Else
        End If
    End Function

End Module
