' Keeps the program's license state in step with a remote licensing service and a
' password-protected SQL Server Compact database that holds one Settings row per program.
' ActivateOnline gets activation codes from the service and checks them with
' PLUS4Methods.ValidateTriggerCode, and GetLicensedModules turns registration data into module
' flags. GetCurrentLicenseStatus ends the process when the service reports the license as
' returned, revoked or void. SaveLicenseRecord encrypts the computer number, status and program
' code with a key built from GetCodes, and LoadLicenseRecord decrypts them and accepts the license
' only when all three match. Results are shared through udtGlobal and udtModules, and every
' database method opens the same file with the same password, both taken from GetINIFile and
' GetCodes.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Reflection
Imports com.softwarekey.Client.Compatibility.ProtectionPLUS4

Module modLicenseNET

    ''' <summary>
    ''' Service error code that ActivateOnline matches to report that the license is already active
    ''' on another computer.
    ''' </summary>
    Private Const NO_MORE_SOFTWARE_KEYS = 7
    Private sMsg As String = Nothing
    ''' <summary>
    ''' Shared across calls: ActivateOnline sets it only when the web call succeeds but copies it to
    ''' udtModules.PDS and returns it on every path that reaches the end of the Try block.
    ''' </summary>
    Private Result As Boolean
    ''' <summary>
    ''' Service error code from the most recent failed ActivateOnline web call.
    ''' </summary>
    Private iErr As Integer

    ''' <summary>
    ''' Asks the status service about the license in udtGlobal.LicenseID and LicensePW. The statuses
    ''' RET, FRD and VOI each show a message, delete the local license database if present and
    ''' terminate the process with End. Any other status, a failed call or an exception leaves the
    ''' program running with its state unchanged, and exceptions go to GeneralError.
    ''' </summary>
    Friend Sub GetCurrentLicenseStatus()

        Dim sStat As String
        Dim sINI, sMsg As String
        Dim sURL As String = "https://licensing.example/SL/getlicensestatus.asp"

        Try

            Dim objStat As New GetLicenseStatus(sURL)
            objStat.LicenseID = udtGlobal.LicenseID
            objStat.Password = udtGlobal.LicensePW
            Dim fCalled As Boolean = objStat.CallWebForm()
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name

            ' The license database file, the same name GetINIFile returns, which the other methods
            ' open in gsSystemPath.
            sINI = gsSystemPath & "\Cameo8.ini"

            If (fCalled = True) Then

                sStat = objStat.Status

                Select Case sStat
                    Case "RET"

                        sMsg = "Our records indicate that this software license was returned for credit. Contact support@vendor.example for assistance."
                        ActivationError(sMsg)
                        ' The file is deleted before End stops the process, so the stored license
                        ' record is gone on the next launch.
                        If (File.Exists(sINI)) Then Kill(sINI)
                        End

                    Case "FRD"

                        sMsg = "This software license has been revoked. Contact support@vendor.example for assistance."
                        ActivationError(sMsg)
                        If (File.Exists(sINI)) Then Kill(sINI)
                        End

                    Case "VOI"

                        sMsg = "This software license could not be verified. Contact support@vendor.example for assistance."
                        ' Unlike RET and FRD, this case calls CustomBox directly, so nothing is
                        ' written to the error log.
                        CustomBox(sMsg, 1)
                        If (File.Exists(sINI)) Then Kill(sINI)
                        End

                End Select

            Else

                ' When the call fails, no status is examined and execution simply continues.
                Dim triggerCode As Integer = objStat.AutomationClientErrorCode

            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Updates the Settings row whose Program equals udtGlobal.Program. The computer number, a True
    ''' status and the program code are encrypted with the GetCodes password plus the trigger code,
    ''' so LoadLicenseRecord can decrypt them with the same key. The license ID, password and module
    ''' flags are stored as plain values. Only an existing row is updated, so if no row matches,
    ''' nothing is written and no error is raised.
    ''' </summary>
    Friend Sub SaveLicenseRecord(iCompNo As Integer)

        Dim [sByte] As String = ""
        Dim sConnect As String
        Dim sINI As String
        Dim sMsg As String
        Dim sPassword As String
        Dim sQuery As String
        Dim bStat As Boolean
        Dim lTriggerCode As Integer
        Dim sCompNo As String
        Dim sStat As String
        Dim sCode As String
        Dim sProgram As String

        bStat = True

        sINI = GetINIFile()
        GetCodes([sByte], lTriggerCode)

        ' Database path is gsSystemPath joined with the GetINIFile name, opened with the password
        ' from GetCodes.
        sConnect = "Data Source=" & gsSystemPath & "\" & sINI & ";Password=" & [sByte] & ";"

        sProgram = udtGlobal.LicensePW & udtGlobal.Program

        Dim connect As New SqlCeConnection(sConnect)
        Dim sqlComm As New SqlCeCommand

        Try

            ' The key is the database password with the trigger code's decimal digits appended, so
            ' 65879 becomes the text "65879". LoadLicenseRecord builds the same string, and the
            ' two must stay identical.
            sPassword = [sByte] & CStr(lTriggerCode)

            sCompNo = EncryptString128Bit(CStr(iCompNo), sPassword)
            ' CStr(True) gives "True", which LoadLicenseRecord decrypts and converts back to True
            ' under Option Strict Off.
            sStat = EncryptString128Bit(CStr(bStat), sPassword)
            sCode = EncryptString128Bit(udtGlobal.Program, sPassword)

            sqlComm.Connection = connect

            connect.Open()

            sQuery = "UPDATE Settings SET" & " CompNo = @CompNo, Status = @Status, Code = @Code, LicenseID = @LicenseID, Password = @Password, " _
            & "PDS = @PDS, MTF = @MTF, GRD = @GRD, VELROVEX = @VELROVEX, CYVERA = @CYVERA, VELSANIA = @VELSANIA, " _
            & "BLB = @BLB, FENTEVEX = @FENTEVEX" _
            & " WHERE Program = @Program"

            sqlComm.CommandText = sQuery
            ' If(value, "") passes an empty string in place of Nothing.
            sqlComm.Parameters.AddWithValue("@CompNo", If(sCompNo, ""))
            sqlComm.Parameters.AddWithValue("@Status", If(sStat, ""))
            sqlComm.Parameters.AddWithValue("@Code", If(sCode, ""))
            sqlComm.Parameters.AddWithValue("@LicenseID", udtGlobal.LicenseID)
            sqlComm.Parameters.AddWithValue("@Password", If(udtGlobal.LicensePW, ""))
            ' CStr stores each module flag as text, and LoadLicenseRecord assigns that text
            ' straight back through implicit conversion.
            sqlComm.Parameters.AddWithValue("@PDS", CStr(udtModules.PDS))
            sqlComm.Parameters.AddWithValue("@MTF", CStr(udtModules.MTF))
            sqlComm.Parameters.AddWithValue("@GRD", CStr(udtModules.GRD))
            sqlComm.Parameters.AddWithValue("@VELROVEX", CStr(udtModules.VELROVEX))
            sqlComm.Parameters.AddWithValue("@CYVERA", CStr(udtModules.CYVERA))
            sqlComm.Parameters.AddWithValue("@VELSANIA", CStr(udtModules.VELSANIA))
            sqlComm.Parameters.AddWithValue("@BLB", CStr(udtModules.BLB))
            sqlComm.Parameters.AddWithValue("@FENTEVEX", CStr(udtModules.FENTEVEX))
            sqlComm.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            sqlComm.ExecuteNonQuery()

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            ' The Finally block closes the connection whether the update succeeded or threw.
            connect.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the Settings row for udtGlobal.Program and copies the license ID, password and module
    ''' flags into udtGlobal and udtModules. It returns True only if the decrypted computer number
    ''' equals the code generated from this machine's name, the status decrypts to True and the
    ''' decrypted program code equals udtGlobal.Program, and only then is udtGlobal.ComputerID set.
    ''' A missing row, an empty license, a mismatch or an exception gives False.
    ''' </summary>
    Friend Function LoadLicenseRecord() As Boolean

        Dim [sByte] As String = ""
        Dim sConnect As String
        Dim sINI As String
        Dim sItem(3) As String
        Dim sMsg As String
        Dim sPassword As String
        Dim sProgram As String = Nothing
        Dim sQuery As String
        Dim iCompNo As Integer
        Dim lTriggerCode As Integer
        Dim bStat As Boolean
        Dim iComp As Integer

        Dim udrRecord As DataRow
        Dim dt As New DataTable

        sINI = GetINIFile()
        GetCodes([sByte], lTriggerCode)

        sConnect = "Data Source=" & gsSystemPath & "\" & sINI & ";Password=" & [sByte] & ";"

        LoadLicenseRecord = False

        Dim connect As New SqlCeConnection(sConnect)

        Try

            sQuery = "SELECT * FROM Settings WHERE Program = @Program"

            Dim adpt As New SqlCeDataAdapter(sQuery, connect)
            adpt.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))

            adpt.Fill(dt)

            If dt.Rows.Count = 0 Then
                udrRecord = Nothing
            Else
                udrRecord = dt.Rows(0)

                If Not DBNull.Value.Equals(udrRecord("LicenseID")) Then udtGlobal.LicenseID = udrRecord("LicenseID")
                If Not DBNull.Value.Equals(udrRecord("Password")) Then udtGlobal.LicensePW = udrRecord("Password")

                ' A zero ID together with an empty password means no license was ever stored, so
                ' the function exits before reading the encrypted fields.
                If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = "" Then
                    LoadLicenseRecord = False
                    Exit Function
                End If

                ' sItem slots 0 to 2 hold the still-encrypted computer number, status and program
                ' code.
                If Not DBNull.Value.Equals(udrRecord("CompNo")) Then sItem(0) = udrRecord("CompNo") 'Computer No
                If Not DBNull.Value.Equals(udrRecord("Status")) Then sItem(1) = udrRecord("Status") 'Boolean
                If Not DBNull.Value.Equals(udrRecord("Code")) Then sItem(2) = udrRecord("Code") 'UserCode2

                If Not DBNull.Value.Equals(udrRecord("PDS")) Then udtModules.PDS = udrRecord("PDS")
                If Not DBNull.Value.Equals(udrRecord("MTF")) Then udtModules.MTF = udrRecord("MTF")
                If Not DBNull.Value.Equals(udrRecord("GRD")) Then udtModules.GRD = udrRecord("GRD")
                If Not DBNull.Value.Equals(udrRecord("VELROVEX")) Then udtModules.VELROVEX = udrRecord("VELROVEX")
                If Not DBNull.Value.Equals(udrRecord("CYVERA")) Then udtModules.CYVERA = udrRecord("CYVERA")
                If Not DBNull.Value.Equals(udrRecord("VELSANIA")) Then udtModules.VELSANIA = udrRecord("VELSANIA")
                If Not DBNull.Value.Equals(udrRecord("BLB")) Then udtModules.BLB = udrRecord("BLB")
                If Not DBNull.Value.Equals(udrRecord("FENTEVEX")) Then udtModules.FENTEVEX = udrRecord("FENTEVEX")

            End If

            sPassword = [sByte] & CStr(lTriggerCode)

            ' Values that are Nothing, empty or "0" are skipped. Then iCompNo stays 0, bStat stays
            ' False and sProgram stays Nothing, so the match below fails.
            If Not sItem(0) Is Nothing And sItem(0) <> "" And sItem(0) <> "0" Then iCompNo = DecryptString128Bit(sItem(0), sPassword)
            If Not sItem(1) Is Nothing And sItem(1) <> "" And sItem(1) <> "0" Then bStat = DecryptString128Bit(sItem(1), sPassword)
            If Not sItem(2) Is Nothing And sItem(2) <> "" And sItem(2) <> "0" Then sProgram = DecryptString128Bit(sItem(2), sPassword)

            ' The expected number comes from Environment.MachineName. Renaming the computer or
            ' copying the database to another machine therefore makes the comparison fail.
            iComp = PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)

            ' All three values must agree. For example, stored number 1234 against machine code
            ' 1234, status True and an equal program code returns True, while any single
            ' difference falls through to the default False.
            If (iCompNo = iComp) And (bStat = True) And (sProgram = udtGlobal.Program) Then
                udtGlobal.ComputerID = iCompNo
                LoadLicenseRecord = True
                Exit Function
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            ' Fill opens and closes the connection itself, so only the DataTable needs disposing
            ' here.
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Sends the license ID, password, session code and computer number to the activation service.
    ''' On success, the two returned activation codes are validated against the session code,
    ''' computer number and GetCodes trigger code. On failure, known error codes are shown through
    ''' ActivationError, while 9001, 9010 and unlisted codes show nothing. The outcome goes to
    ''' Result and udtModules.PDS and is returned, and an exception yields False.
    ''' </summary>
    Friend Function ActivateOnline(ilicenseID As Integer, spassword As String, sessioncode As Integer, compno As Integer) As Boolean

        Dim iActivationCode1, iActivationCode2, lt1, lt2 As Integer
        Dim sUpdate, byteCode As String
        Dim triggerCode As Integer
        Dim iTriggerNo As Integer
        Dim sRet As Boolean
        Dim toCheck As Boolean

        Try

            byteCode = Nothing
            GetINIFile()
            ' The trigger code must be loaded before validation because ValidateTriggerCode checks
            ' the returned codes against it.
            GetCodes(byteCode, triggerCode)

            Dim sURL As String = "https://licensing.example/SL/getcode.asp"

            Dim objCode As New GetTcData(sURL)
            objCode.LicenseID = ilicenseID
            objCode.Password = spassword
            objCode.UserCode1 = sessioncode
            objCode.UserCode2 = compno

            toCheck = objCode.CallWebForm()

            If (toCheck = True) Then

                iActivationCode1 = objCode.ActivationCode1
                iActivationCode2 = objCode.ActivationCode2
                sUpdate = objCode.LicenseUpdate

                sRet = PLUS4Methods.ValidateTriggerCode(iActivationCode1, iActivationCode2, sessioncode, compno, triggerCode, iTriggerNo, lt1, lt2)

                Result = sRet

            Else

                iActivationCode1 = 0
                iActivationCode2 = 0
                sUpdate = ""

                iErr = objCode.AutomationClientErrorCode
                Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name

                Select Case iErr

                    ' Error codes 8 and 100 are both reported as a wrong product key.
                    Case 8, 100

                        sMsg = "The product key is not correct not correct.  Please check and re-enter."
                        ActivationError(sMsg)

                    Case 9001

                    Case 9105

                        sMsg = "Invalid server response.  The program is unable to connect to the server for activation.  Please try again later or contact technical support for assistance."
                        ActivationError(sMsg)

                    Case 9010

                    Case 9106

                        sMsg = "A firewall or other security device is blocking access to the activation server.  If you are unable to disable the device, please choose to activate manually via email or telephone."
                        ActivationError(sMsg)

                    Case NO_MORE_SOFTWARE_KEYS

                        sMsg = "This program has already been activated on one computer.  Please deactivate the program on the computer to move it to a new computer or contact technical support for assistance."
                        ActivationError(sMsg)

                End Select

            End If

            udtModules.PDS = Result
            ActivateOnline = Result

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Fetches registration data and reads UserDefinedString5 as a comma-separated list of module
    ''' names. Each recognised name, with or without the -A suffix, sets its udtModules flag to
    ''' True. Flags are only set here, never cleared, so modules already enabled stay enabled.
    ''' </summary>
    Friend Sub GetLicensedModules()

        Dim parsCount As Integer
        Dim commaStart As Integer
        Dim sprogramName As String = ""
        Dim commaPosition As Integer
        Dim register As String
        Dim i As Integer

        Try

            Dim url As String = "https://licensing.example/SL/getregdata.asp"
            Dim regData As New GetRegData(url)
            regData.LicenseID = udtGlobal.LicenseID
            regData.Password = udtGlobal.LicensePW
            Dim isCalled As Boolean = regData.CallWebForm()

            If (isCalled = True) Then

                register = regData.UserDefinedString5

                register = RTrim(register)
                register = RTrim(register)

                parsCount = InstrCount(register, ",")

                If (parsCount > 0) Then

                    ' The loop runs once per count from InstrCount, and each pass reads the text
                    ' up to the next comma. A name is therefore read only when a comma follows it.
                    For i = 0 To parsCount - 1

                        ' commaStart 0 marks the first pass, and later passes start one character
                        ' past the previous comma. For "X,Y,", pass one reads from 1 to the comma
                        ' at 2 and gets "X", and pass two reads from 3 to the comma at 4 and gets
                        ' "Y".
                        If (commaStart = 0) Then
                            commaStart = 1
                        Else
                            commaStart = commaPosition + 1
                        End If

                        commaPosition = InStr(commaStart, register, ",")

                        ' When no further comma is found, sprogramName keeps the previous pass's
                        ' name and that module is matched again.
                        If (commaPosition > 0) Then

                            sprogramName = Mid(register, commaStart, (commaPosition - commaStart))

                        End If

                        Select Case sprogramName

                            Case "Cameo8-GRD", "Cameo8-GRD-A"
                                udtModules.GRD = True

                            Case "Cameo8-MTF", "Cameo8-MTF-A"
                                udtModules.MTF = True

                            Case "Cameo8-VELROVEX", "Cameo8-VELROVEX-A"
                                udtModules.VELROVEX = True

                            Case "Cameo8-CYVERA", "Cameo8-CYVERA-A"
                                udtModules.CYVERA = True

                            Case "Cameo8-VELSANIA", "Cameo8-VELSANIA-A"
                                udtModules.VELSANIA = True

                            Case "Cameo8-BLB", "Cameo8-BLB-A"
                                udtModules.BLB = True

                            Case "Cameo8-FENTEVEX", "Cameo8-FENTEVEX-A"
                                udtModules.FENTEVEX = True

                        End Select

                    Next

                End If

            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the name, phone and email for the license to the registration service. The call's
    ''' result is not checked, and only exceptions are reported, through GeneralError.
    ''' </summary>
    Friend Sub PostUserData(iLicenseID As Integer, sPassword As String, sName As String, sTelephone As String, sEmail As String)

        Try

            Dim url As String = "https://licensing.example/SL/postregdata.asp"
            Dim postReg As New PostRegData(url)
            postReg.LicenseID = iLicenseID
            postReg.Password = sPassword
            postReg.LastName = sName
            postReg.Phone = sTelephone
            postReg.Email = sEmail
            Dim isCalled As Boolean = postReg.CallWebForm()

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a report from the program title, last update, Windows version, date, time and the
    ''' message. It shows the report with CustomBox, then appends it to the error log.
    ''' </summary>
    Friend Sub ActivationError(sError As String)

        Dim sTitle As String = udtGlobal.ProgramTitle & vbCrLf
        sTitle = sTitle & "Update: " & udtGlobal.LastUpdate & vbCrLf
        sTitle = sTitle & gsWinVer & vbCrLf
        sTitle = sTitle & "Date: " & DateString & " Time: " & TimeString & vbCrLf & vbCrLf
        sTitle = sTitle & "Error: " & sError & vbCrLf

        Dim sMsg As String = vbCrLf & "Please record this error and contact technical support."
        CustomBox(sTitle & sMsg, 1)

        ' The separator is added after display, so only the log entry carries it.
        sTitle = sTitle & vbCrLf & "*****************************************"
        ErrorLog(sTitle, False)

    End Sub

    ''' <summary>
    ''' Returns a fixed address for the update download page.
    ''' </summary>
    Friend Function GetDownloadLink() As String
        GetDownloadLink = "https://www.vendor.example/Updates/Cameo8.html"
    End Function

    Friend Function GetReleaseNotesLink() As String
        GetReleaseNotesLink = "https://www.vendor.example/Updates/Cameo8ReleaseNotes.html"
    End Function

    Friend Function GetVersionLink() As String
        GetVersionLink = "https://www.vendor.example/Updates/version/Cameo8Update.html"
    End Function

    ''' <summary>
    ''' Returns the database password and trigger code through ByRef parameters. Database access,
    ''' field encryption and trigger-code validation all depend on these values, so changing either
    ''' leaves existing databases and stored encrypted fields unreadable.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)

        Dim iBaseNo As Integer = 795

        sPassword = "DB_PASSWORD_PREFIX" & CStr(iBaseNo) & "DB_PASSWORD_SUFFIX"
        lTriggerCode = 65879

    End Sub

    ''' <summary>
    ''' The EULA is expected in the Help folder under gsSystemPath.
    ''' </summary>
    Friend Function GetEULALink() As String
        GetEULALink = gsSystemPath & "\Help\CameoEula.pdf"
    End Function

    ''' <summary>
    ''' Returns only the file name, and callers prefix it with gsSystemPath. ActivateOnline calls it
    ''' without using the result.
    ''' </summary>
    Friend Function GetINIFile() As String

        GetINIFile = "Cameo8.ini"

    End Function

    ''' <summary>
    ''' Loads only the license ID and password from the Settings row into udtGlobal. A missing row
    ''' or null column leaves the existing values untouched.
    ''' </summary>
    Friend Sub GetLicenseID()

        Dim [sByte] As String = ""
        Dim sConnect As String
        Dim sINI As String
        Dim sPassword As String
        Dim sProgram As String
        Dim sQuery As String
        Dim lTriggerCode As Integer
        Dim dt As New DataTable
        Dim udrRecord As DataRow

        sINI = GetINIFile()
        GetCodes([sByte], lTriggerCode)

        sConnect = "Data Source=" & gsSystemPath & "\" & sINI & ";Password=" & [sByte] & ";"
        sProgram = udtGlobal.LicensePW & udtGlobal.Program

        Dim connect As New SqlCeConnection(sConnect)

        Try

            sQuery = "SELECT * FROM Settings WHERE Program = @Program"
            Dim adpt As New SqlCeDataAdapter(sQuery, connect)
            adpt.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            adpt.Fill(dt)

            If dt.Rows.Count = 0 Then
                udrRecord = Nothing
                Exit Sub
            Else
                udrRecord = dt.Rows(0)
            End If

            If Not DBNull.Value.Equals(udrRecord("LicenseID")) Then udtGlobal.LicenseID = udrRecord("LicenseID")
            If Not DBNull.Value.Equals(udrRecord("Password")) Then udtGlobal.LicensePW = udrRecord("Password")

        Catch ex As Exception
            Dim sMethodName As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        Finally
            dt.Dispose()
        End Try

    End Sub

End Module
