''' <summary>
''' Reports runtime errors and messages to the user and to text files in gsSystemPath. GeneralError
''' either turns a few known exception messages into plain advice through SpecificErrorMessages, or
''' builds a diagnostic header with program, culture, unit and exception details, shows it through
''' CustomBox and then appends it to error.txt through ErrorLog. GeneralErrorNoDialog and
''' GeneralMessageNoDialog build similar headers without any dialog and pass them to MessageLog,
''' which replaces messages.txt on every call. Both log writers use file number 1, so that number
''' must not already be open when either runs.
''' </summary>
Module modErrorCodes
    
    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)
        ' ******************************************************************************
        ' generic error catch routine
        ' ******************************************************************************

        Dim st As New System.Diagnostics.StackTrace(theError, True)
        Dim bugLine As String
        Dim bugMessage As String
        Dim Msg As String

        ' Takes the last five characters of the stack trace text, which was built with file
        ' information, as the reported line; no number parsing is done.
        bugLine = CStr(Strings.Right(st.ToString, 5))

        Select Case routineName
            ' Only this routine name sends the raw exception message on. For example, "Attempted
            ' to divide by zero." matches a case in SpecificErrorMessages once it is trimmed and
            ' lowercased.
            Case "get_HardMarginX"
                'error occurs when no default printer in windows registry
                SpecificErrorMessages(theError.Message)
                Exit Sub
            Case Else
                bugMessage = theError.Message

                ' CompareMethod.Text makes the substring test case-insensitive, so any message
                ' containing this phrase gets the fixed advice instead of the full report.
                If InStr(bugMessage, "parsing the query", CompareMethod.Text) > 0 Then
                    SpecificErrorMessages("parsing the query")
                    Exit Sub
                End If

                Msg = udtGlobal.ProgramTitle & vbCrLf
                Msg = Msg & "Update: " & udtGlobal.LastUpdate & vbCrLf
                Msg = Msg & gsWinVer & vbCrLf
                Msg = Msg & "Current Culture: " & gsCurrCulture & vbCrLf
                Msg = Msg & "Units: " & udtGlobal.sUnits & vbCrLf
                If gbCommaSep = True Then Msg = Msg & " Decimal Separator: Comma" & vbCrLf
                Msg = Msg & "Location: " & gsSystemPath & vbCrLf
                Msg = Msg & "Date: " & DateString & " Time: " & TimeString & vbCrLf _
                    & vbCrLf
                ' Err.Number comes from the Visual Basic Err object, not from theError.
                Msg = Msg & "Error " & Err.Number & ": " & routineName & vbCrLf
                Msg = Msg & "Error Line Number: " & bugLine & vbCrLf
                Msg = Msg & "Error: " & theError.Message & vbCrLf
                If theError.InnerException IsNot Nothing Then Msg = Msg & "Error - Inner: " & theError.InnerException.Message & vbCrLf
                Msg = Msg & "Source: " & theError.Source & vbCrLf
                ' The support text is appended only to the dialog copy, so the logged text ends
                ' with the separator line instead.
                bugMessage = vbCrLf & "This program has generated an error message.  To contact us, click on Support Ticket on the Program Help screen and follow the instructions.  Please DO NOT uninstall your program unless instructed by our support staff."

                CustomBox(Msg & bugMessage, 1)
                Msg = Msg & vbCrLf & "*****************************************"
                ErrorLog(Msg, False)
        End Select

    End Sub
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)
        ' ******************************************************************************
        ' generic error catch routine without user dialog box
        ' ******************************************************************************

        Dim st As New System.Diagnostics.StackTrace(theError, True)
        Dim bugLine As String
        Dim Msg As String

        bugLine = CStr(Strings.Right(st.ToString, 5))

        Msg = udtGlobal.ProgramTitle & vbCrLf
        Msg = Msg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        Msg = Msg & gsWinVer & vbCrLf
        Msg = Msg & "Location: " & gsSystemPath & vbCrLf
        Msg = Msg & "Current Culture: " & gsCurrCulture & vbCrLf
        Msg = Msg & "Units: " & udtGlobal.sUnits & vbCrLf
        If gbCommaSep = True Then Msg = Msg & " Decimal Separator: Comma" & vbCrLf
        Msg = Msg & "Date: " & DateString & " Time: " & TimeString & vbCrLf _
            & vbCrLf
        ' The "ND" prefix marks entries that were logged without a dialog; unlike GeneralError, no
        ' inner exception is included.
        Msg = Msg & "ND Error " & Err.Number & ": " & routineName & vbCrLf
        Msg = Msg & "Error: " & theError.Message & vbCrLf
        Msg = Msg & "Error Line Number: " & bugLine & vbCrLf
        Msg = Msg & "Source: " & theError.Source & vbCrLf
        Msg = Msg & vbCrLf & "*****************************************"

        ' MessageLog deletes messages.txt first, so this entry replaces any earlier one.
        MessageLog(Msg, False)

    End Sub
    Friend Sub ErrorLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)
        ' ******************************************************************************
        'writes ErrorMsg$ to text file
        ' ******************************************************************************
        Dim bNewErrorFile As Boolean, sFileName As String

        sFileName = gsSystemPath & "\error.txt"
        ' bNewErrorFile is never assigned and stays False, so the existing file is kept and every
        ' entry accumulates in error.txt.
        If System.IO.File.Exists(sFileName) = True And bNewErrorFile = True Then Kill(sFileName)

        ' ** Open for append.
        FileOpen(1, sFileName, OpenMode.Append)
        ' WriteLine writes the string enclosed in quotation marks, followed by a line break.
        WriteLine(1, ErrorMsg)
        FileClose(1)

        If bShowFile = True Then
            ' Process.Start opens the file with whatever program the shell associates with .txt
            ' files.
            If System.IO.File.Exists(sFileName) Then System.Diagnostics.Process.Start(sFileName)
        End If

    End Sub
    Friend Sub GeneralMessageNoDialog(ByVal sMsg As String)

        Dim Msg As String

        Msg = udtGlobal.ProgramTitle & vbCrLf
        Msg = Msg & "Date: " & DateString & " Time: " & TimeString & vbCrLf _
            & vbCrLf
        Msg = Msg & "Message: " & sMsg & vbCrLf
        Msg = Msg & vbCrLf & "*****************************************"

        MessageLog(Msg, False)

    End Sub
    Friend Sub MessageLog(ByVal ErrorMsg As String, ByVal bShowFile As Boolean)
        ' ******************************************************************************
        'writes ErrorMsg$ to text file
        ' ******************************************************************************
        Dim bNewMsgFile As Boolean, sFileName As String
        bNewMsgFile = True ' ** Currently only uses one text file at a time.

        sFileName = gsSystemPath & "\messages.txt"
        ' Because bNewMsgFile is True, an existing messages.txt is deleted on every call, so the
        ' file holds only the latest message.
        If System.IO.File.Exists(sFileName) = True And bNewMsgFile = True Then Kill(sFileName)

        ' ** Open for append.
        FileOpen(1, sFileName, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)

        If bShowFile = True Then
            If System.IO.File.Exists(sFileName) Then System.Diagnostics.Process.Start(sFileName)
        End If


    End Sub
    ''' <summary>
    ''' Maps a known error phrase to advice for the user and always shows the result through
    ''' CustomBox, even when it is empty.
    ''' </summary>
    Private Sub SpecificErrorMessages(ByVal sError As String)

        Dim sMsg As String

        sMsg = ""

        ' The match is on the whole string, without a trailing period and in any case. Text that
        ' matches no case leaves sMsg empty, and it is still passed to CustomBox.
        Select Case sError.TrimEnd("."c).ToLowerInvariant()
            Case "parsing the query"
                'This error occurs when an apostrophe is used in any text field.  Notify that user cannot use apostrophes and re-enters data.
                sMsg = "An error was generated when trying to save this record.  Please remove all apostrophes and then press Save again."
                sMsg = sMsg & "If you are still unable to save, please contact technical support."
            Case "attempted to divide by zero"
                'default printer does not have 0 margins, issue must be addressed by user.  cannot change via vba
                sMsg = "The paper margins for your printer are set to 0.  Printer margins must be 0.25 inches (6 mm) on all sides.  If you are unable to change your printer margins, try printing to PDF as described in our documentation."
            Case "input string was not in a correct format"
                'occurs if user enters "," instead of "." or vice versa
                'Default Regional settings towards numbers
                If gbCommaSep = True Then
                    sMsg = "The data you entered is not in a correct format.  Likely you entered a period for the decimal separator instead of the comma.  Please correct and re-enter the data."
                Else
                    sMsg = "The data you entered is not in a correct format.  Correct and re-enter the data."
                End If

            Case Else
                'do nothing
        End Select

        CustomBox(sMsg, 1)

    End Sub
End Module
