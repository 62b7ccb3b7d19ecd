''' <summary>
''' Formats exception reports and log entries and writes them to text files under gsSystemPath.
''' GeneralError builds a detailed report from global settings and the exception, shows it with
''' CustomBox and appends it to error.txt through ErrorLog. The exception is a known routine or
''' message, which SpecificErrorMessages answers with a plain-language dialog instead.
''' GeneralErrorNoDialog and GeneralMessageNoDialog build shorter entries and pass them to
''' MessageLog, which writes messages.txt. Both file writers use VB file number 1 and close it
''' before returning.
''' </summary>
Module modErrorCodes
    ''' <summary>
    ''' Holds the garment type text for the current GeneralError call; it is refreshed from
    ''' giGarmentType on each call before the report is built.
    ''' </summary>
    Private sGarmentType As String
    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)

        'This is the general error handler used in most cases.

        Dim stackTrace As New Diagnostics.StackTrace(theError, True)

        ' Keeps only the last five characters of the stack-trace text, built with file
        ' information, and reports them as the line number; anything longer is cut to those five
        ' characters.
        Dim strLine As String = Right(stackTrace.ToString, 5)
        Dim ErrMsg As String
        Dim ExtraMsg As String

        sGarmentType = GetGarmentType(giGarmentType)

        ' Known errors end early here: any error from get_HardMarginX, or any message containing
        ' "parsing the query" in any letter case, gets a plain-language dialog and returns before
        ' the full report is shown or written to error.txt.
        Select Case routineName
            Case "get_HardMarginX"
                ' The raw message is passed on; SpecificErrorMessages trims trailing periods and
                ' lowercases it before matching, e.g. "Attempted to divide by zero." becomes
                ' "attempted to divide by zero".
                SpecificErrorMessages(theError.Message)
                Exit Sub
            Case Else
                If InStr(theError.Message, "parsing the query", CompareMethod.Text) > 0 Then
                    SpecificErrorMessages("parsing the query")
                    Exit Sub
                End If
        End Select

        ErrMsg = udtGlobal.ProgramTitle & vbCrLf
        ErrMsg = ErrMsg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        ErrMsg = ErrMsg & gsWinVer & vbCrLf
        ErrMsg = ErrMsg & "Current Culture: " & gsCurrCulture & vbCrLf
        ErrMsg = ErrMsg & "Units: " & udtGlobal.sUnits & vbCrLf
        If gbCommaSep Then
            ErrMsg = ErrMsg & " Decimal Separator: Comma" & vbCrLf
        End If
        ErrMsg = ErrMsg & "Location: " & gsSystemPath & vbCrLf
        ErrMsg = ErrMsg & "Garment Type: " & sGarmentType & vbCrLf
        ErrMsg = ErrMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        ' The number comes from the VB Err object, not from theError, so it shows whatever the
        ' runtime last recorded there.
        ErrMsg = ErrMsg & "Error " & Err().Number & ": " & routineName & vbCrLf
        ErrMsg = ErrMsg & "Error Line Number: " & strLine & vbCrLf
        ErrMsg = ErrMsg & "Error: " & theError.Message & vbCrLf
        If theError.InnerException IsNot Nothing Then
            ErrMsg = ErrMsg & "Error - Inner: " & theError.InnerException.Message & vbCrLf
        End If
        ErrMsg = ErrMsg & "Source: " & theError.Source & vbCrLf

        ExtraMsg = vbCrLf & "This program has generated an error message.  To contact us, click on " &
            "Support Ticket on the Program Help screen and follow the instructions.  " &
            "Please DO NOT uninstall your program unless instructed by our support staff."

        ' The dialog gets the support text appended, while the logged copy below gets a row of
        ' asterisks instead to separate entries in error.txt.
        CustomBox(ErrMsg & ExtraMsg, 1)

        ErrMsg = ErrMsg & vbCrLf & "*****************************************"

        ErrorLog(ErrMsg, False)

    End Sub

    ''' <summary>
    ''' Builds the same kind of report as GeneralError but without garment type or inner exception,
    ''' marks the error line with "ND", and writes it to messages.txt with no dialog and no
    ''' special-case matching.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)

        'This error method writes the error to the messages file without showing a dialog.

        Dim stackTrace As New Diagnostics.StackTrace(theError, True)

        Dim strLine As String = Right(stackTrace.ToString, 5)
        Dim ErrMsg As String

        ErrMsg = udtGlobal.ProgramTitle & vbCrLf
        ErrMsg = ErrMsg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        ErrMsg = ErrMsg & gsWinVer & vbCrLf
        ErrMsg = ErrMsg & "Location: " & gsSystemPath & vbCrLf
        ErrMsg = ErrMsg & "Current Culture: " & gsCurrCulture & vbCrLf
        ErrMsg = ErrMsg & "Units: " & udtGlobal.sUnits & vbCrLf
        If gbCommaSep Then
            ErrMsg = ErrMsg & " Decimal Separator: Comma" & vbCrLf
        End If
        ErrMsg = ErrMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        ErrMsg = ErrMsg & "ND Error " & Err().Number & ": " & routineName & vbCrLf
        ErrMsg = ErrMsg & "Error: " & theError.Message & vbCrLf
        ErrMsg = ErrMsg & "Error Line Number: " & strLine & vbCrLf
        ErrMsg = ErrMsg & "Source: " & theError.Source & vbCrLf

        ErrMsg = ErrMsg & vbCrLf & "*****************************************"

        MessageLog(ErrMsg, False)

    End Sub
    ''' <summary>
    ''' Appends one entry to error.txt in gsSystemPath, then opens that file with its associated
    ''' program when bShowFile is True.
    ''' </summary>
    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)

        Dim OK As Boolean = False
        Dim strName As String

        strName = gsSystemPath & "\error.txt"

        ' OK is False here, so the existing file is never deleted and each new entry is added
        ' after the earlier ones.
        If IO.File.Exists(strName) And OK Then
            Kill(strName)
        End If
        ' File number 1 is fixed, so it must be free when this runs; FileClose releases it for
        ' MessageLog, which uses the same number.
        FileOpen(1, strName, OpenMode.Append)
        ' VB WriteLine writes a string wrapped in double quotes, followed by a line break.
        WriteLine(1, ErrorMsg)
        FileClose(1)

        If bShowFile Then
            If IO.File.Exists(strName) Then
                System.Diagnostics.Process.Start(strName)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Wraps free text with the program title and a time stamp and sends it to messages.txt without
    ''' any dialog.
    ''' </summary>
    Friend Sub GeneralMessageNoDialog(ByVal sMsg As String)

        'Create general log message and add it to the messages.txt file

        Dim GenMsg As String

        GenMsg = udtGlobal.ProgramTitle & vbCrLf
        GenMsg = GenMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        GenMsg = GenMsg & "Message: " & sMsg & vbCrLf
        GenMsg = GenMsg & vbCrLf & "*****************************************"

        MessageLog(GenMsg, False)

    End Sub
    Friend Sub MessageLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)

        Dim OK As Boolean = True
        Dim strName As String

        strName = gsSystemPath & "\messages.txt"

        ' OK is True here, so an existing messages.txt is deleted before the append, and the file
        ' ends up holding only the newest entry.
        If IO.File.Exists(strName) And OK Then
            Kill(strName)
        End If
        FileOpen(1, strName, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)

        If bShowFile Then
            If IO.File.Exists(strName) Then
                System.Diagnostics.Process.Start(strName)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Maps a known error message to user guidance and shows it; a message that matches no case
    ''' leaves MsgText empty, and CustomBox is still called with that empty text.
    ''' </summary>
    Private Sub SpecificErrorMessages(ByVal sError As String)

        Dim MsgText As String = ""
        Dim ExtraMsg As String = ""

        Select Case sError.TrimEnd("."c).ToLowerInvariant()
            Case "parsing the query"
                MsgText = "An error was generated when trying to save this record.  " &
                    "Please remove all apostrophes and then press Save again."
                MsgText = MsgText & "If you are still unable to save, please contact technical support."
            Case "attempted to divide by zero"
                MsgText = "The paper margins for your printer are set to 0.  " &
                    "Printer margins must be 0.25 inches (6 mm) on all sides.  " &
                    "If you are unable to change your printer margins, try printing to PDF as described in our documentation."
            Case "input string was not in a correct format"
                ' When the comma is the decimal separator, a typed period is the likely cause, so
                ' the guidance says so.
                If gbCommaSep Then
                    MsgText = "The data you entered is not in a correct format.  " &
                        "Likely you entered a period for the decimal separator instead of the comma.  " &
                        "Please correct and re-enter the data."
                Else
                    MsgText = "The data you entered is not in a correct format.  " &
                        "Correct and re-enter the data."
                End If
        End Select

        CustomBox(MsgText, 1)

    End Sub

End Module
