''' <summary>
''' Shared helpers for the pattern program: path and file checks, recursive folder copying, text
''' clean-up and SQL quoting, unit and culture handling, rounding measurements to fractions, and
''' modal dialogs driven through frmDialog and frmTimedDialog. Module-level state links several
''' calls: GetCurrentCulture records the user's culture name and comma-decimal flag,
''' SetCurrentCulture switches the thread culture using that saved name, and SetUnitTextPositions
''' reads the flag. GetSubNodes refills FileNodes on each call. Many routines read udtGlobal or
''' udtSetting, and several report failures through GeneralError or GeneralErrorNoDialog instead of
''' throwing.
''' </summary>
Module modUtilties

#Region "Variables"

    ''' <summary>
    ''' Character code 32, the space character.
    ''' </summary>
    Friend Const aSPC As Integer = 32
    ''' <summary>
    ''' Culture name saved by GetCurrentCulture; SetCurrentCulture(False) rebuilds a CultureInfo
    ''' from it, so GetCurrentCulture must run first.
    ''' </summary>
    Friend gsCurrCulture As String
    ''' <summary>
    ''' Path segments written by GetSubNodes; its ReDim replaces this array, so the initial size of
    ''' 21 slots lasts only until the first call.
    ''' </summary>
    Friend FileNodes(20) As String
    Friend gbExitToSysMgr As Boolean = True

#End Region

#Region "Methods"

    ''' <summary>
    ''' FileLen returns bytes, and floating division keeps the fraction, so a 1536-byte file gives
    ''' 1.5.
    ''' </summary>
    Friend Function GetSizeKB(ByVal filename As String) As Double

        Return FileLen(filename) / 1024
    End Function

    Friend Function GetBodyTypeName() As String

        ' Only Men and Children are matched explicitly; every other BodyType value, including
        ' unset ones, yields "Women".
        Select Case udtGlobal.BodyType

            Case enumPatternBodyType.Men

                Return "Men"

            Case enumPatternBodyType.Children

                Return "Children"

            Case Else

                Return "Women"

        End Select

    End Function

    ''' <summary>
    ''' Returns the text before the first space, or the whole string if it has no space; for "A B"
    ''' the result is "A". Empty input returns "".
    ''' </summary>
    Friend Function GetDate(ByVal sOldDate As String) As String

        Dim sNewDate As String = ""

        Dim iPos As Integer
        Dim sTemp As String

        If sOldDate <> "" Then
            iPos = InStr(sOldDate, " ", CompareMethod.Text)
            ' With no space, pretending the space sits one past the end makes the Mid below take
            ' the full string.
            If iPos = 0 Then iPos = Len(sOldDate) + 1
            sTemp = Mid$(sOldDate, 1, iPos - 1)
            sNewDate = sTemp
        Else
        End If
        Return sNewDate

    End Function


    ''' <summary>
    ''' Sets the label and timer interval before showing the form, then blocks until the form
    ''' closes.
    ''' </summary>
    Friend Sub TimedDialog(ByVal sInfo As String, ByVal Interval As Integer)

        frmTimedDialog.lblInfo.Text = sInfo
        frmTimedDialog.Timer1.Interval = Interval

        ' ShowDialog cannot be called on a form that is already visible, so the form is hidden
        ' first.
        If frmTimedDialog.Visible = True Then
            frmTimedDialog.Visible = False
        End If

        frmTimedDialog.ShowDialog()

    End Sub

    ''' <summary>
    ''' Checks for apostrophe, "?" and "#" in that order, shows a one-button message for the first
    ''' one found and returns True; later characters are not checked once one is found. If an
    ''' exception occurs, it is reported and the result stays False.
    ''' </summary>
    Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean

        Dim bbadchars As Boolean = False

        Try

            Dim nLen As Integer

            ' Chr(39) is the apostrophe; Chr(63) and Chr(35) below are "?" and "#".
            Dim sAppo As String = Chr(39)

            nLen = InstrCount(sPathText, sAppo)

            If nLen > 0 Then

                Dim sTextBox As String = "The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding."

                Dim iMsgReturn As Integer = CustomBox(sTextBox, enumMsgBoxStyle.OneButton)
                bbadchars = True
                Exit Try

            End If

            Dim sQuestion As String = Chr(63)

            nLen = InstrCount(sPathText, sQuestion)

            If nLen > 0 Then

                Dim sTextBox As String = "The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding."

                Dim iMsgReturn As Integer = CustomBox(sTextBox, enumMsgBoxStyle.OneButton)
                bbadchars = True
                Exit Try

            End If


            Dim sPound As String = Chr(35)

            nLen = InstrCount(sPathText, sPound)

            If nLen > 0 Then

                Dim sTextBox As String = "The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding."

                Dim iMsgReturn As Integer = CustomBox(sTextBox, enumMsgBoxStyle.OneButton)
                bbadchars = True
                Exit Try

            End If

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcedureName, ex)
        End Try

        Return bbadchars

    End Function

    ''' <summary>
    ''' Replaces each apostrophe in place with the first character of sNewChar, so the length never
    ''' changes; an empty sNewChar leaves the text unchanged. The result is preset to "", so the
    ''' caller gets "" if an exception is reported.
    ''' </summary>
    Friend Function ReplaceApostrophe(ByVal sOldText As String, ByVal sNewChar As String) As String
        Dim ch As Integer = 0
        Dim sText As String = ""
        Dim nLen As Integer = 0
        Dim iPos As Integer = 0
        Dim sAppo As String = Chr(39)

        ReplaceApostrophe = ""

        Try

            nLen = InstrCount(sOldText, sAppo)

            If nLen > 0 Then

                For ch = 1 To Len(sOldText)

                    sText = Mid(sOldText, ch, 1)

                    If sText = sAppo Then
                        ' Searching from ch finds the apostrophe at ch itself, so iPos equals ch
                        ' here.
                        iPos = InStr(ch, sOldText, sAppo, CompareMethod.Text)

                        ' The Mid statement overwrites exactly one character of the ByVal copy;
                        ' the caller's string is not touched.
                        Mid(sOldText, iPos, 1) = sNewChar

                    End If
                Next

            End If

            ReplaceApostrophe = sOldText

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcedureName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Works like ReplaceApostrophe but for spaces and without a Try, so exceptions reach the
    ''' caller; "a b" with "_" gives "a_b".
    ''' </summary>
    Friend Function ReplaceSpace(ByVal sOldText As String, ByVal sNewChar As String) As String
        Dim ch As Integer
        Dim nLen As Integer
        Dim iPos As Integer
        Dim sText As String

        Dim nCount As Integer = InstrCount(sOldText, " ")

        If nCount > 0 Then

            nLen = Len(sOldText)

            For ch = 1 To nLen
                sText = Mid(sOldText, ch, 1)

                If sText = " " Then
                    iPos = InStr(ch, sOldText, " ", CompareMethod.Text)
                    Mid(sOldText, iPos, 1) = sNewChar
                End If
            Next

        End If

        ReplaceSpace = sOldText

    End Function

    Friend Function IsValidEmailFormat(ByVal s As String) As Boolean
        ' The local part must start and end with a letter or digit and may contain "-", "." and
        ' word characters in between. Each domain label needs at least two characters, begins and
        ' ends alphanumeric and is followed by a dot. The final label is 2 to 9 letters.
        Return Text.RegularExpressions.Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function

    Friend Function RemoveSpaces(ByVal sString As String) As String

        Dim sNew As String

        ' Nothing compares equal to "" in VB string comparison, so a Nothing argument also returns
        ' "".
        If IsNothing(sString) Or sString = "" Then
            sNew = ""
        Else
            sNew = sString.Replace(" ", "")
        End If

        RemoveSpaces = sNew

    End Function

    ''' <summary>
    ''' Builds a label showing both units, the user's unit first. For example, in "0.25" and "0.6"
    ''' under Metric it gives "6 mm (0.25 in)"; under any other setting it gives "0.25 in (6 mm)".
    ''' It returns String.Empty if the cm text cannot be parsed.
    ''' </summary>
    Friend Function SetUnitTextPositions(ByVal sTextIN As String, ByVal sTextCM As String) As String

        Dim sNewTextIN As String
        Dim sNewTextCM As String

        Dim sUnitsSetting As String

        SetUnitTextPositions = String.Empty

        If gbCommaSep = True Then
            ' CDbl parses with the current culture, so a "." in the cm text is turned into ","
            ' when the saved flag says the decimal separator is a comma.
            sTextCM = Replace(sTextCM, ".", ",")
        End If

        Try

            Dim dTextCM As Double

            dTextCM = CDbl(sTextCM)

            Dim sUnitLengthCM As String = "cm"

            ' Values under 1 cm are shown as whole millimetres; CInt rounds halves to even, so
            ' 0.25 cm becomes 2 mm.
            If dTextCM < 1 Then

                dTextCM = CInt(dTextCM * 10)
                sUnitLengthCM = "mm"

            End If

            sTextCM = dTextCM.ToString()

            sUnitsSetting = udtGlobal.sUnits

            ' Any units text other than exactly "Metric" takes the inch-first layout.
            Select Case sUnitsSetting

                Case "Metric"

                    sNewTextCM = sTextCM & " " & sUnitLengthCM
                    sNewTextIN = sTextIN
                    SetUnitTextPositions = sNewTextCM & " (" & sNewTextIN & " in)"

                Case Else

                    sNewTextCM = sTextIN & " in"
                    sNewTextIN = sTextCM & " " & sUnitLengthCM
                    SetUnitTextPositions = sNewTextCM & " (" & sNewTextIN & ")"

            End Select

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcedureName, ex)
        End Try

    End Function

    Friend Function CheckIfRunning(ByVal sProcess As String) As Boolean

        Dim pProcess() As Process

        ' Returns True if at least one instance is running.
        pProcess = Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(sProcess))

        If pProcess.Length > 0 Then
            CheckIfRunning = True
        Else
            CheckIfRunning = False
        End If

    End Function

    ''' <summary>
    ''' Recursively copies all files and subfolders, overwriting existing files. FolderTo must
    ''' already exist for the first level; subfolders are created as needed. Because each recursive
    ''' call has its own Try, a failure inside one subfolder is reported there and the parent goes
    ''' on with its next folder.
    ''' </summary>
    Friend Sub CopyFiles(ByVal FolderFrom As IO.DirectoryInfo, ByVal FolderTo As IO.DirectoryInfo)

        Try

            Dim FilesToCopy() As String = IO.Directory.GetFiles(FolderFrom.FullName)
            Dim FoldersToCopy() As String = IO.Directory.GetDirectories(FolderFrom.FullName)

            Dim i As Integer

            'Copy files
            For i = FilesToCopy.GetLowerBound(0) To FilesToCopy.GetUpperBound(0)
                ' The destination path is the target folder plus the source file's name, and True
                ' allows overwriting.
                IO.File.Copy(FilesToCopy(i), FolderTo.FullName & "\" & New IO.FileInfo(FilesToCopy(i)).Name, True)
            Next

            'For each folder in the CurrentFolder, copy the contents recursively
            For i = FoldersToCopy.GetLowerBound(0) To FoldersToCopy.GetUpperBound(0)
                Dim FolderName As String
                FolderName = New IO.DirectoryInfo(FoldersToCopy(i)).Name
                Dim CopySubFolderTo As New IO.DirectoryInfo(FolderTo.FullName & "\" & FolderName)
                ' Create does nothing if the folder already exists, so copying into an existing
                ' tree merges into it.
                CopySubFolderTo.Create()
                CopyFiles(New IO.DirectoryInfo(FolderFrom.FullName & "\" & FolderName), CopySubFolderTo)
            Next

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcedureName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a string from today's short date. The date is taken as month, day and year separated
    ''' by "/"; one-digit month and day are padded to two digits. The result is rearranged as day,
    ''' month and year, followed by the digits 20. Errors are reported, and an empty string is
    ''' returned.
    ''' </summary>
    Function EncryptDate() As String

        Dim sToday As String = DateTime.Today.ToShortDateString()

        Dim imonth As Integer
        Dim iday As Integer
        Dim iyear As Integer
        Dim sMonth As String
        Dim sDay As String
        Dim sYearEx As String
        Dim sEncrypt As String = String.Empty

        Try

            If sToday.Length = 10 Then

            Else

                ' Both separator positions are measured on the unpadded text, before any zero is
                ' inserted.
                imonth = sToday.IndexOf("/")
                iday = sToday.LastIndexOf("/")

                If imonth = 1 Then

                    sToday = sToday.Insert(0, "0")

                End If

                If (iday - imonth) = 2 Then

                    ' After the month is padded, position 3 is where a one-digit day starts, so
                    ' the zero goes there.
                    sToday = sToday.Insert(3, "0")

                End If

                If sToday.Length <> 10 Then

                    iyear = (sToday.Length - (iday + 1))

                    sToday = sToday.Insert(iyear, "20")

                End If

            End If

            Dim cMonth(1) As Char
            Dim cDay(1) As Char
            Dim cYear(3) As Char

            ' The fixed offsets 0, 3 and 6 only line up once the text has the two-digit month and
            ' day layout produced above.
            sToday.CopyTo(0, cMonth, 0, 2)  '-------month is taken from the first 2 characters in the date
            sToday.CopyTo(3, cDay, 0, 2)    '-------day is taken from the next 2 characters in the date
            sToday.CopyTo(6, cYear, 0, 4)   '-------year is take from the next 4 characters in the date


            sMonth = New String(cMonth)
            sDay = New String(cDay)
            sYearEx = New String(cYear)
            ' The integer 20 is converted to text and appended, so the result ends with "20".
            sEncrypt = sDay & sMonth & sYearEx & 20

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcedureName, ex)
        End Try

        Return sEncrypt

    End Function

    ''' <summary>
    ''' Must run before SetCurrentCulture changes the thread culture, or it records en-US instead of
    ''' the user's setting. It sets gbCommaSep to True but never back to False.
    ''' </summary>
    Friend Sub GetCurrentCulture()

        If System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then
            gbCommaSep = True
        End If

        gsCurrCulture = System.Globalization.CultureInfo.CurrentCulture.Name

    End Sub

    ''' <summary>
    ''' In both branches, the decimal separator is then forced to "." and the group separator to
    ''' ",". Numbers therefore format and parse with a dot even after the user's culture is
    ''' restored.
    ''' </summary>
    Friend Sub SetCurrentCulture(ByVal bSetUS As Boolean)

        If bSetUS = True Then
            ' Set to US culture - regardless of machine regional settings
            Dim curCond As New Globalization.CultureInfo("en-US")

            System.Threading.Thread.CurrentThread.CurrentCulture = curCond
            System.Threading.Thread.CurrentThread.CurrentUICulture = curCond
        Else
            ' Set back to the culture saved by GetCurrentCulture
            Dim curCond As New Globalization.CultureInfo(gsCurrCulture)

            System.Threading.Thread.CurrentThread.CurrentCulture = curCond
            System.Threading.Thread.CurrentThread.CurrentUICulture = curCond
        End If

        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."
        System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator = ","

    End Sub

    ''' <summary>
    ''' Tries a ping to a public host first, then falls back to whether any network interface is up.
    ''' If an exception occurs, it is logged, and the function ends without a Return, so it yields
    ''' the Boolean default False.
    ''' </summary>
    Friend Function IsConnectionAvailable() As Boolean
        ' Returns True if connection is available 
        Try
            If My.Computer.Network.Ping("www.google.com") Then
                Return True
            End If
            ' Pinging didn't work so check if the machine is
            ' on a network
            If My.Computer.Network.IsAvailable Then
                Return True
            End If
            ' Network connection is not available
            Return False
        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcedureName, ex)
        End Try
    End Function

    Friend Function GetYesNo(ByVal bStatus As Boolean) As String

        Dim sYes As String = "Yes"
        Dim sNo As String = "No"

        Select Case bStatus

            Case True

                Return sYes

            Case Else

                Return sNo


        End Select

    End Function

    ''' <summary>
    ''' Maps the zipper setting to its display name; unknown values give String.Empty.
    ''' </summary>
    Friend Function GetZipperType() As String

        Dim sZipperType As String

        Select Case udtSetting.ZipperType

            Case enumZipperType.Centered

                sZipperType = "Centered"

            Case enumZipperType.Exposed

                sZipperType = "Exposed"

            Case enumZipperType.Invisible

                sZipperType = "Invisible"

            Case enumZipperType.Lapped

                sZipperType = "Lapped"

            Case enumZipperType.Separating

                sZipperType = "Separating"

            Case Else

                sZipperType = String.Empty

        End Select

        Return sZipperType

    End Function


    ''' <summary>
    ''' Shows frmDialog with one, two or three buttons depending on bStyle. A style value outside
    ''' the three cases leaves the buttons as the previous call set them. The return value is read
    ''' from intMsgReturn after the dialog is shown.
    ''' </summary>
    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer

        Select Case bStyle

            ' OneButton uses btn0 alone, while the multi-button styles use btn1 to btn3, so btn0
            ' is hidden whenever more than one button is shown.
            Case enumMsgBoxStyle.OneButton

                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False
                frmDialog.btn3.Visible = False

            Case enumMsgBoxStyle.TwoButton

                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = False

            Case enumMsgBoxStyle.ThreeButton

                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True

        End Select

        frmDialog.lblInfo.Text = sInfo

        'If the dialog is open close it
        If frmDialog.Visible Then
            ' Hiding first is needed because ShowDialog throws on a form that is already visible.
            frmDialog.Visible = False
        End If

        ' Before the main form is visible, the dialog is shown modelessly and this call returns at
        ' once. In that case, intMsgReturn holds whatever value it had at that moment rather than
        ' the user's choice.
        If Not frmMain.Visible Then
            frmDialog.Show()
        Else
            frmDialog.ShowDialog()
        End If

        Return intMsgReturn

    End Function

    ''' <summary>
    ''' Decides parity from the last digit of the decimal text, so the sign does not matter: -3 ends
    ''' in "3" and is odd. The argument is ByRef but is not modified.
    ''' </summary>
    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean

        Dim bIsEven As Boolean

        Select Case CInt(Microsoft.VisualBasic.Right(CStr(iInput), 1))

            Case 1, 3, 5, 7, 9

                bIsEven = False

            Case Else

                bIsEven = True

        End Select

        IsEvenNum = bIsEven

    End Function

    ''' <summary>
    ''' Opens the file for exclusive read/write. An IOException means another process holds it, and
    ''' the function returns True. A missing file returns False.
    ''' </summary>
    Friend Function FileInUse(ByVal sFile As String) As Boolean

        Dim ff As Short

        Dim bLocked As Boolean = False

        If System.IO.File.Exists(sFile) Then

            ff = CShort(FreeFile())

            Try

                ' The LockReadWrite share mode makes the open fail if any other handle is open on
                ' the file.
                FileOpen(CInt(ff), sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(ff)

            Catch e As IO.IOException

                bLocked = True

            Finally

                ' Close the file.
                FileClose(ff)

            End Try

        End If

        Return bLocked

    End Function

    ''' <summary>
    ''' Only files are counted, so a folder holding just subfolders is reported as empty; a missing
    ''' folder returns False.
    ''' </summary>
    Friend Function IsFolderEmpty(ByVal strPath As String) As Boolean

        Dim bEmpty As Boolean = False

        If System.IO.Directory.Exists(strPath) Then

            ' Get all files in the directory passed in. The string array
            ' will hold the files.
            Dim sFiles2() As String = System.IO.Directory.GetFiles(strPath)

            ' If files.Length is 0 there are no files
            ' in the directory that is passed in.
            If sFiles2.Length = 0 Then
                bEmpty = True
            Else
            End If

        Else

            bEmpty = False

        End If

        Return bEmpty

    End Function

    ''' <summary>
    ''' Splits a path on "\" into FileNodes and returns the segment count. "C:\a\b" becomes
    ''' "C:\a\b\", which has 3 backslashes, so FileNodes(0..2) are "C:", "a" and "b", and the
    ''' function returns 3. A leading backslash produces an empty first segment.
    ''' </summary>
    Friend Function GetSubNodes(ByVal sPath As String) As Integer

        Dim nCount As Integer
        Dim nField As Integer = 0
        Dim nPos As Integer = 0
        Dim iPos As Integer

        ' The trailing backslash ensures that every segment, including the last, ends at a
        ' separator that InStr can find.
        If Not sPath.ToLower.EndsWith("\") Then
            sPath &= "\"
        End If

        nCount = InstrCount(sPath, "\")
        Dim sSource As String = sPath
        Dim sData As String = ""
        ' ReDim without Preserve discards the previous contents; the extra last slot stays
        ' Nothing.
        ReDim FileNodes(nCount)
        For iPos = 0 To nCount - 1
            If nField = 0 Then
                nField = 1
            Else
                nField = nPos + 1
            End If
            ' Each search starts just past the previous separator, so nPos - nField is the segment
            ' length.
            nPos = InStr(nField, sSource, "\")
            If nPos > 0 Then sData = Mid$(sSource, nField, nPos - nField)
            FileNodes(iPos) = sData
        Next
        Return nCount

    End Function

    ''' <summary>
    ''' Counts non-overlapping occurrences of Search. Each match is replaced by Search minus its
    ''' first character, so the text shrinks by one per match; for "a\b\c" with "\", the count is 5
    ''' - 3 = 2. An empty source returns 0.
    ''' </summary>
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer

        InstrCount = 0
        If source <> String.Empty Then InstrCount = Len(source) - Len(Replace(source, Search, Mid(Search, 2)))

    End Function

    Friend Function GetFileNameWithoutExtension(ByVal FileSpec As String) As String

        Return IO.Path.GetFileNameWithoutExtension(FileSpec)

    End Function

    Friend Function GetFileExtension(ByVal FileSpec As String) As String

        '*************** Description ***********************
        'Purpose: re-usable function that returns the FileExtension from a file
        'Returns: 
        '   Examples: c:\childrenpatterns.world_xl.pat would return .pat
        'Inputs:
        'FileSpec - the file path to process
        'Outputs:
        'Passes out only the File Extension
        '****************************************************

        Return IO.Path.GetExtension(FileSpec)

    End Function
    ''' <summary>
    ''' FileInfo.Exists is False for a directory path or a path that cannot be accessed, as well as
    ''' for a missing file.
    ''' </summary>
    Friend Function FileExists(ByVal FileFullPath As String) As Boolean

        Dim InputFile As New IO.FileInfo(FileFullPath)

        ' Check whether file exists.
        Return InputFile.Exists

    End Function

    Friend Function FolderExists(ByVal FolderPath As String) As Boolean

        Dim InputPath As New IO.DirectoryInfo(FolderPath)

        ' Check whether folder exists.
        Return InputPath.Exists

    End Function

    ''' <summary>
    ''' Only the trailing letters are compared, and no dot is required. A Nothing name raises an
    ''' exception, which is reported, and the function then returns the default False.
    ''' </summary>
    Friend Function IsFileExtensionValidMDB(ByVal FileName As String) As Boolean

        Try

            If FileName.ToLower.EndsWith("mdb") Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcedureName, ex)
        End Try

    End Function

    ''' <summary>
    ''' The check is case-insensitive because the name is lowered first; like the MDB check, no dot
    ''' is required before the suffix.
    ''' </summary>
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean

        If FileName.ToLower.EndsWith("bmp") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("jpg") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("jpeg") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("png") Then
            Return True
        ElseIf FileName.ToLower.EndsWith("pat") Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Splits at the first space and treats the text before it as the last name and the rest as the
    ''' first name. For "A B", the first name is "B" and the last name is "A". It returns False,
    ''' leaving both ByRef outputs untouched, for empty input, input with no space, or input that
    ''' starts with a space.
    ''' </summary>
    Friend Function GetFirstLastName(ByVal sName As String, ByRef NewFirstName As String, ByRef NewLastName As String) As Boolean

        Dim bSuccess As Boolean = False

        If sName <> String.Empty Then

            Dim iSpace As Integer = sName.IndexOf(" ")
            Dim sFirst() As Char
            Dim sLast() As Char

            If iSpace > 0 Then 'The name format is LastName FirstName
                ReDim sFirst(iSpace - 1)
                ' This sizes the array to hold every character after the space; a name ending in
                ' its only space gets an empty array and an empty first name.
                ReDim sLast(sName.Length - (iSpace + 2))
                sName.CopyTo(0, sFirst, 0, iSpace)
                sName.CopyTo(iSpace + 1, sLast, 0, sName.Length - (iSpace + 1))
                NewFirstName = New String(sLast).Trim
                NewLastName = New String(sFirst).Trim
                bSuccess = True
            Else
            End If

        Else 'The name is blank or NULL

        End If

        Return bSuccess

    End Function

    Friend Function DBText(ByVal origText As String) As String

        ' Returns enclosed string with delimiters for insertion into SQL area
        '   Or return string "NULL" if original string is empty

        If Trim(origText) = String.Empty Then Return "NULL"
        ' Doubling each apostrophe escapes it inside the SQL literal, so "it's" becomes 'it''s'.
        ' Whitespace-only or Nothing input returns the bare keyword NULL.
        Return "'" & Replace(origText, "'", "''") & "'"

    End Function

    ''' <summary>
    ''' Routine to round a number to the nearest quarter
    ''' </summary>
    ''' <param name="Number"></param>
    ''' <returns>Double</returns>
    ''' <remarks></remarks>
    Friend Function RoundQtr(ByVal Number As Double) As Double

        Dim A As Double 'Candidate 1 (Down)
        Dim B As Double 'Candidate 2 (Int)
        Dim C As Double 'Candidate 3 (Up)

        ' The function starts with 1. Every branch below overwrites that value for ordinary
        ' numbers.
        RoundQtr = 1
        ' B is the nearest integer, and Math.Round rounds halves to even. The quarter candidates
        ' are then built on whichever side of B the number lies.
        B = Math.Round(Number)

        If B > Number Then

            ' For 2.6, B is 3, A is 2.5 and C is 2.75. Since 2.6 is nearer to A, the result is
            ' 2.5; on a tie, C wins.
            A = B - 0.5
            C = B - 0.25

            If Number < C Then

                'Must choose whether result is A or C

                If Math.Abs(C - Number) <= Math.Abs(A - Number) Then
                    RoundQtr = C
                Else
                    RoundQtr = A
                End If

            End If

            If Number > C Then

                'Must choose whether result is B or C

                If Math.Abs(B - Number) <= Math.Abs(Number - C) Then
                    RoundQtr = B
                Else
                    RoundQtr = C
                End If

            End If


            If Number = C Then

                'No choice to make

                RoundQtr = C

            End If

        ElseIf B < Number Then

            ' For 2.4, B is 2, A is 2.5 and C is 2.25. Since 2.4 is nearer to A, the result is
            ' 2.5. For 2.5, where B is 2 because of even rounding, A matches exactly.
            A = B + 0.5
            C = B + 0.25

            If Number > C Then

                'Must choose whether result is A or C

                If Math.Abs(A - Number) <= Math.Abs(Number - C) Then
                    RoundQtr = A
                Else
                    RoundQtr = C
                End If

            End If


            If Number < C Then

                'Must choose whether result is C or B

                If Math.Abs(C - Number) <= Math.Abs(Number - B) Then
                    RoundQtr = C
                Else
                    RoundQtr = B
                End If

            End If


            If Number = C Then

                'No choice to make

                RoundQtr = C

            End If

        ElseIf B = Number Then

            'Number was an integer

            RoundQtr = Math.Round(Number)

        End If

    End Function

    ' Copy a directory from one location to another 
    Friend Sub CopyFilesAndFolders(ByVal FolderFrom As IO.DirectoryInfo, ByVal FolderTo As IO.DirectoryInfo)

        ' Get all files in the FolderFrom directory 
        Dim FilesToCopy() As String = IO.Directory.GetFiles(FolderFrom.FullName)

        ' Get all folders in the FolderFrom directory 
        Dim FoldersToCopy() As String = IO.Directory.GetDirectories(FolderFrom.FullName)

        ' The two GetFiles and GetDirectories calls above sit outside this Try, so a listing
        ' failure propagates to the caller. In a recursive call, that means the parent's Catch
        ' handles it and the parent stops copying its remaining folders.
        Try

            'Copy all files into the FolderTo directory 
            Dim i As Integer

            For i = FilesToCopy.GetLowerBound(0) To FilesToCopy.GetUpperBound(0)
                IO.File.Copy(FilesToCopy(i), FolderTo.FullName & "\" & New IO.FileInfo(FilesToCopy(i)).Name, True)
            Next

            ' For each folder in the FolderFrom folder 
            ' copy the contents recursively 
            For i = FoldersToCopy.GetLowerBound(0) To FoldersToCopy.GetUpperBound(0)
                Dim FolderName As String
                ' First create the directory in the FolderTo directory 
                FolderName = New IO.DirectoryInfo(FoldersToCopy(i)).Name
                Dim CopySubFolderTo As New IO.DirectoryInfo(FolderTo.FullName & "\" & FolderName)
                CopySubFolderTo.Create()
                ' Then copy the contents (recursively) 
                CopyFilesAndFolders(New IO.DirectoryInfo(FolderFrom.FullName & "\" & FolderName), CopySubFolderTo)
            Next

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralErrorNoDialog(sProcedureName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Metric values are rounded to udtGlobal.RoundUnits decimals. Other units snap to eighths,
    ''' quarters or halves, chosen from the fraction that already appears in the number's text.
    ''' </summary>
    Friend Function RoundNum(ByVal number As Double) As Double

        Try

            Dim dbAnswer As Double
            Dim dbCount As Integer

            Select Case udtGlobal.iUnits

                Case enumPatternUnitsType.METRIC

                    RoundNum = Math.Round(number, udtGlobal.RoundUnits)

                Case Else

                    ' Matching uses the number's text, which relies on "." as the decimal
                    ' separator, as SetCurrentCulture sets it. Using 8 keeps eighths exact: 2.125
                    ' * 8 = 17, while 2.125 * 4 = 8.5 would round to 8.
                    If InStr(number.ToString, ".125", CompareMethod.Text) > 0 Then
                        dbCount = 8
                    ElseIf InStr(number.ToString, ".25", CompareMethod.Text) > 0 Then
                        dbCount = 4
                    ElseIf InStr(number.ToString, ".375", CompareMethod.Text) > 0 Then
                        dbCount = 8
                    ElseIf InStr(number.ToString, ".5", CompareMethod.Text) > 0 Then
                        dbCount = 2
                    ElseIf InStr(number.ToString, ".625", CompareMethod.Text) > 0 Then
                        dbCount = 8
                    ElseIf InStr(number.ToString, ".75", CompareMethod.Text) > 0 Then
                        dbCount = 4
                    ElseIf InStr(number.ToString, ".875", CompareMethod.Text) > 0 Then
                        dbCount = 8
                    Else
                        ' A number with none of the listed fractions goes to the nearest quarter:
                        ' 1.3 * 4 = 5.2, which rounds to 5 and gives 1.25.
                        dbCount = 4
                    End If

                    dbAnswer = Math.Round(number * dbCount, MidpointRounding.ToEven)
                    RoundNum = dbAnswer / dbCount

            End Select

        Catch ex As Exception
            Dim sProcedureName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sProcedureName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Maps a metric seam value in cm to inches by exact Double match. In English units, or for any
    ''' value not listed, the function returns the default 0.
    ''' </summary>
    Friend Function ConvertCMIN(ByVal dSetting As Double) As Double

        Select Case udtGlobal.iUnits

            Case enumPatternUnitsType.METRIC

                Select Case dSetting

                    Case 0

                        ConvertCMIN = 0

                    Case 0.25, 0.3

                        ConvertCMIN = 0.125

                    Case 0.5, 0.6

                        ConvertCMIN = 0.25

                    Case 1.0

                        ConvertCMIN = 0.375

                    Case 1.25, 1.3

                        ConvertCMIN = 0.5

                    Case 1.5, 1.6

                        ConvertCMIN = 0.625

                    Case 2.0

                        ConvertCMIN = 0.75

                    Case 2.25, 2.3

                        ConvertCMIN = 0.875

                    Case 3.0

                        ConvertCMIN = 1.0

                End Select

        End Select

    End Function

    ''' <summary>
    ''' Maps inch seam values to cm whatever the current units are; 0.64 is accepted alongside
    ''' 0.625. Unlisted values return 0.
    ''' </summary>
    Friend Function ConvertINCM(ByVal dSetting As Double) As Double

        Select Case dSetting

            Case 0

                ConvertINCM = 0

            Case 0.125

                ConvertINCM = 0.3

            Case 0.25

                ConvertINCM = 0.6

            Case 0.375

                ConvertINCM = 1.0

            Case 0.5

                ConvertINCM = 1.3

            Case 0.64, 0.625

                ConvertINCM = 1.6

            Case 0.75

                ConvertINCM = 2.0

            Case 0.875

                ConvertINCM = 2.3

            Case 1.0

                ConvertINCM = 3.0

        End Select

    End Function

    ''' <summary>
    ''' In English units it returns the seam value as text. Otherwise, it looks up the metric label
    ''' for the inch value, and any unlisted value falls back to "1.6".
    ''' </summary>
    Friend Function GetSeamsByUnits() As String

        Select Case udtGlobal.iUnits

            Case enumPatternUnitsType.ENGLISH

                GetSeamsByUnits = udtSetting.SeamAll.ToString

            Case Else 'METRIC

                Select Case udtSetting.SeamAll

                    Case 0.0

                        GetSeamsByUnits = "0"

                    Case 0.125

                        GetSeamsByUnits = "0.3"

                    Case 0.25

                        GetSeamsByUnits = "0.6"

                    Case 0.375

                        GetSeamsByUnits = "1"

                    Case 0.5

                        GetSeamsByUnits = "1.3"

                    Case 0.625

                        GetSeamsByUnits = "1.6"

                    Case 0.75

                        GetSeamsByUnits = "2"

                    Case 0.875

                        GetSeamsByUnits = "2.3"

                    Case 1.0

                        GetSeamsByUnits = "2.5"

                    Case Else

                        GetSeamsByUnits = "1.6"

                End Select

        End Select

    End Function

#End Region

End Module
