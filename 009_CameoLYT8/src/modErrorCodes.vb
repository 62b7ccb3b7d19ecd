' Reports runtime errors and messages by building a text block of program and environment details
' and writing it to a log file under gsSystemPath. GeneralError first sends known messages to
' SpecificErrorMessages, which shows plain advice and logs nothing. Otherwise it shows the full
' details in CustomBox and appends them to error.txt through ErrorLog. GeneralErrorNoDialog and
' GeneralMessageNoDialog build a similar block without any dialog and pass it to MessageLog, which
' writes messages.txt. Both log writers use VB file number 1 and close it before returning.
Option Strict Off
Option Explicit On

Imports System.IO

Module modErrorCodes

    Friend Sub GeneralError(ByVal routineName As String, ByVal theError As Exception)

        Dim sLog As String
        Dim sMsg As String
        Dim sProgMsg As String

        ' The "line number" is the last five characters of the stack trace text built with file
        ' info, so it shows whatever those five characters hold rather than a parsed value.
        Dim st As New StackTrace(theError, True)
        Dim sLine As String = Strings.Right(st.ToString, 5)


        ' A failure inside the get_HardMarginX getter is a known case: its message is matched in
        ' SpecificErrorMessages, and nothing is logged or shown in the general box.
        Select Case routineName
            Case "get_HardMarginX"
                SpecificErrorMessages(theError.Message)
                Exit Sub
        End Select

        ' InStr with CompareMethod.Text ignores case, so any message containing this phrase gets
        ' the apostrophe advice instead of the general report.
        If InStr(theError.Message, "parsing the query", CompareMethod.Text) > 0 Then
            SpecificErrorMessages("parsing the query")
            Exit Sub
        End If

        sProgMsg = udtGlobal.ProgramTitle & vbCrLf
        sProgMsg = sProgMsg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        sProgMsg = sProgMsg & gsWinVer & vbCrLf
        sProgMsg = sProgMsg & "Current Culture: " & gsCurrCulture & vbCrLf
        sProgMsg = sProgMsg & "Units: " & udtGlobal.sUnits & vbCrLf
        If gbCommaSep Then sProgMsg = sProgMsg & " Decimal Separator: Comma" & vbCrLf
        sProgMsg = sProgMsg & "Location: " & gsSystemPath & vbCrLf
        sProgMsg = sProgMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        ' Err.Number comes from the VB Err object, not from theError, so it shows whatever number
        ' that object currently holds.
        sProgMsg = sProgMsg & "Error " & Err.Number & ": " & routineName & vbCrLf
        sProgMsg = sProgMsg & "Error Line Number: " & sLine & vbCrLf
        sProgMsg = sProgMsg & "Error: " & theError.Message & vbCrLf
        If theError.InnerException IsNot Nothing Then
            sProgMsg = sProgMsg & "Error - Inner: " & theError.InnerException.Message & vbCrLf
        End If
        sProgMsg = sProgMsg & "Source: " & theError.Source & vbCrLf
        ' The support text is added only to the dialog copy; the logged copy ends with a row of
        ' asterisks that separates entries in the file.
        sMsg = sProgMsg
        sMsg = sMsg & vbCrLf
        sMsg = sMsg & "This program has generated an error message.  To contact us, click on Support Ticket on the Program Help screen and follow the instructions.  Please DO NOT uninstall your program unless instructed by our support staff."
        Call CustomBox(sMsg, ButtonTypeNum.OK_Only)

        sLog = sProgMsg & vbCrLf & "*****************************************"
        Call ErrorLog(sLog)

    End Sub

    ''' <summary>
    ''' Logs the same details as GeneralError in a slightly different order, prefixed ND. There is
    ''' no dialog, no inner exception and no routing of known messages, and the block goes to
    ''' messages.txt rather than error.txt.
    ''' </summary>
    Friend Sub GeneralErrorNoDialog(ByVal routineName As String, ByVal theError As Exception)

        Dim sProgMsg As String
        Dim sErrMsg As String

        Dim st As New StackTrace(theError, True)
        Dim sLine As String = Strings.Right(st.ToString, 5)

        sProgMsg = udtGlobal.ProgramTitle & vbCrLf
        sProgMsg = sProgMsg & "Update: " & udtGlobal.LastUpdate & vbCrLf
        sProgMsg = sProgMsg & gsWinVer & vbCrLf
        sProgMsg = sProgMsg & "Location: " & gsSystemPath & vbCrLf
        sProgMsg = sProgMsg & "Current Culture: " & gsCurrCulture & vbCrLf
        sProgMsg = sProgMsg & "Units: " & udtGlobal.sUnits & vbCrLf
        If gbCommaSep Then sProgMsg = sProgMsg & " Decimal Separator: Comma" & vbCrLf
        sProgMsg = sProgMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        sProgMsg = sProgMsg & "ND Error " & Err.Number & ": " & routineName & vbCrLf
        sProgMsg = sProgMsg & "Error: " & theError.Message & vbCrLf
        sProgMsg = sProgMsg & "Error Line Number: " & sLine & vbCrLf
        sProgMsg = sProgMsg & "Source: " & theError.Source & vbCrLf
        sErrMsg = sProgMsg
        sErrMsg = sErrMsg & vbCrLf & "*****************************************"
        Call MessageLog(sErrMsg)

    End Sub

    ''' <summary>
    ''' Appends ErrorMsg to error.txt. WriteLine puts the string in quotation marks, so each entry
    ''' appears quoted in the file. File number 1 must not already be open when this runs.
    ''' </summary>
    Friend Sub ErrorLog(ByVal ErrorMsg As String, Optional ByVal bShowFile As Boolean = False)

        Dim errfile As String
        Dim bItExists As Boolean
        errfile = gsSystemPath & "\error.txt"

        ' bItExists is never set here and stays False, so the existing file is kept and entries
        ' accumulate across calls.
        If File.Exists(errfile) And bItExists Then Kill(errfile)

        '   Open error.txt and write error to file (APPEND MODE)
        FileOpen(1, errfile, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)

        '   Open the text file for editing
        If bShowFile = True Then
            If File.Exists(errfile) Then
                ' With bShowFile set, the file opens in whatever program the system associates
                ' with .txt.
                Process.Start(errfile)
            End If
        End If

    End Sub

    Friend Sub GeneralMessageNoDialog(ByVal sMsg As String)


        Dim sProgMsg As String
        Dim sErrMsg As String

        sProgMsg = udtGlobal.ProgramTitle & vbCrLf
        sProgMsg = sProgMsg & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        sProgMsg = sProgMsg & "Message: " & sMsg & vbCrLf
        sErrMsg = sProgMsg
        sErrMsg = sErrMsg & vbCrLf & "*****************************************"
        Call MessageLog(sErrMsg)

    End Sub

    Friend Sub MessageLog(ByVal ErrorMsg As String, Optional ByVal bShowFile As Boolean = False)

        Dim errfile As String
        ' Because this starts as True, any existing messages.txt is deleted before the write, and
        ' after each call the file holds only the latest message.
        Dim bItExists As Boolean = True
        errfile = gsSystemPath & "\messages.txt"

        If File.Exists(errfile) And bItExists Then Kill(errfile)

        '   Open messages.txt and write message to file (APPEND MODE)
        FileOpen(1, errfile, OpenMode.Append)
        WriteLine(1, ErrorMsg)
        FileClose(1)

        '   Open the text file for editing
        If bShowFile = True Then
            If File.Exists(errfile) Then
                Process.Start(errfile)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Maps a known exception message to user advice. The key has trailing periods trimmed and is
    ''' lowercased, so "Attempted to divide by zero." becomes "attempted to divide by zero" and
    ''' matches. Any message not listed leaves sMsg empty, and the box is still shown.
    ''' </summary>
    Private Sub SpecificErrorMessages(ByVal sError As String)

        Dim sMsg As String = ""

        Select Case sError.TrimEnd("."c).ToLowerInvariant()

            Case "parsing the query"
                sMsg = "An error was generated when trying to save this record.  Please remove all apostrophes and then press Save again."
                sMsg = sMsg & "If you are still unable to save, please contact technical support."


            Case "attempted to divide by zero"
                sMsg = "The paper margins for your printer are set to 0.  Printer margins must be 0.25 inches (6 mm) on all sides.  If you are unable to change your printer margins, try printing to PDF as described in our documentation."

            Case "input string was not in a correct format"
                ' gbCommaSep marks a comma decimal separator, so a number typed with a period is
                ' the likely cause of the format error.
                If gbCommaSep Then
                    sMsg = "The data you entered is not in a correct format.  Likely you entered a period for the decimal separator instead of the comma.  Please correct and re-enter the data."
                Else
                    sMsg = "The data you entered is not in a correct format.  Correct and re-enter the data."
                End If

        End Select

        Call CustomBox(sMsg, ButtonTypeNum.OK_Only)

    End Sub

End Module
