' Reads the Settings row for the current program from a SQL Server Compact database and decides
' whether this machine holds a valid license. GetINIFile supplies the database file name. GetCodes
' supplies the database password and a trigger number, and the two together form the decryption
' key for the stored computer, status and program fields. The same row fills the license ID and
' password in udtGlobal and the module flags in udtModules. GetEULALink builds a path under the
' same gsSystemPath folder.
Imports BelneVo.modEncryption
Imports com.softwarekey.Client.Compatibility.ProtectionPLUS4
Imports System.Data.SqlServerCe
Imports System.Reflection

Module modLicenseNET
    '$Description  This is one of the main license functions....loads the license record from the Settings table and validates it against this machine

    ' $Calls       GetCodes

    ' $Accesses    Settings Table


    Friend Function LoadLicenseRecord() As Boolean

        Dim lLicenseID As Integer
        Dim lTriggerCode As Integer
        Dim sDBPass As String = String.Empty
        Dim sDBName As String
        Dim sConnectString As String
        Dim bCompFnd As Boolean = False
        Dim sLicenseCols(3) As String
        Dim sPass As String
        Dim sLicense As String = String.Empty
        Dim sGenPass As String
        Dim lComputerID As Integer
        Dim sSQL As String
        Dim dt As New DataTable


        sDBName = GetINIFile()

        GetCodes(sDBPass, lTriggerCode)
        sConnectString = "Data Source=" & gsSystemPath & "\" & sDBName & ";Password=" & sDBPass & ";"

        sGenPass = udtGlobal.LicensePW & udtGlobal.Program
        LoadLicenseRecord = False
        Dim row As DataRow
        Dim Conn As New SqlServerCe.SqlCeConnection(sConnectString)

        Try

            sSQL = "SELECT * FROM Settings WHERE Program = @Program"
            Dim da As New SqlCeDataAdapter(sSQL, Conn)
            ' A Nothing program name is sent as an empty string, so the parameter always has a
            ' value.
            da.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, String.Empty))
            da.Fill(dt)

            ' With no matching row the three license columns stay Nothing and nothing is
            ' decrypted, so bCompFnd stays False and the function returns False.
            If dt.Rows.Count <> 0 Then

                row = dt.Rows(0)

                If Not IsDBNull(row("LicenseID")) Then udtGlobal.LicenseID = row("LicenseID")
                If Not IsDBNull(row("Password")) Then udtGlobal.LicensePW = row("Password")

                'we may have a blank db here w/o licenses.  Do not generate a machineid -it will error.
                'if we return false then it wants the license code and if we return true, they make it to the EULA before it validates they have a license
                If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = String.Empty Then
                    LoadLicenseRecord = False
                    Exit Function
                End If

                If Not IsDBNull(row("CompNo")) Then sLicenseCols(0) = row("CompNo")
                If Not IsDBNull(row("Status")) Then sLicenseCols(1) = row("Status")
                If Not IsDBNull(row("Code")) Then sLicenseCols(2) = row("Code")
                If Not IsDBNull(row("PDS")) Then udtModules.PDS = row("PDS")
                If Not IsDBNull(row("MTF")) Then udtModules.MTF = row("MTF")
                If Not IsDBNull(row("GRD")) Then udtModules.GRD = row("GRD")

                If Not IsDBNull(row("VELROVEX")) Then udtModules.VELROVEX = row("VELROVEX")
                If Not IsDBNull(row("CYVERA")) Then udtModules.CYVERA = row("CYVERA")
                If Not IsDBNull(row("VELSANIA")) Then udtModules.VELSANIA = row("VELSANIA")
                If Not IsDBNull(row("BLB")) Then udtModules.BLB = row("BLB")
                If Not IsDBNull(row("FENTEVEX")) Then udtModules.FENTEVEX = row("FENTEVEX")

            End If

            ' The key is the database password with the trigger code appended as decimal text, so
            ' changing either value in GetCodes makes the stored columns undecryptable.
            sPass = sDBPass & CStr(lTriggerCode)

            ' Columns that are missing, empty or "0" are skipped and keep their defaults of 0,
            ' False and an empty string. Each of these fails the final check.
            If sLicenseCols(0) IsNot Nothing And sLicenseCols(0) <> String.Empty And sLicenseCols(0) <> "0" Then
                ' The decrypted text is converted implicitly to Integer here and to Boolean below.
                ' Text that does not convert throws and lands in the Catch, which leaves the
                ' result False.
                lComputerID = DecryptString128Bit(sLicenseCols(0), sPass)
            End If
            If sLicenseCols(1) IsNot Nothing And sLicenseCols(1) <> String.Empty And sLicenseCols(1) <> "0" Then
                bCompFnd = DecryptString128Bit(sLicenseCols(1), sPass)
            End If
            If sLicenseCols(2) IsNot Nothing And sLicenseCols(2) <> String.Empty And sLicenseCols(2) <> "0" Then
                sLicense = DecryptString128Bit(sLicenseCols(2), sPass)
            End If

            ' The license holds only if all three checks pass. The decrypted computer number must
            ' equal the value the PLUS4 library derives from the machine name. The status must
            ' decrypt to True, and the program field must match udtGlobal.Program. Only then is
            ' ComputerID stored.
            Dim lValMachNo As Integer = PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)
            If lComputerID = lValMachNo And bCompFnd = True And sLicense = udtGlobal.Program Then
                udtGlobal.ComputerID = lComputerID
                LoadLicenseRecord = True
            End If

        Catch ex As Exception
            ' Errors are passed to GeneralError with this method's name. The return value is still
            ' False, because it is set to True only as the last step.
            Dim sProcName As String = MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Returns the database password and trigger code through ByRef parameters. Both are fixed in
    ''' code and are used for the connection string and the decryption key.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)


        Dim iMaint1 As Integer = 795

        sPassword = "DB_PASSWORD_PART1" & CStr(iMaint1) & "DB_PASSWORD_PART2"

        lTriggerCode = 65879
    End Sub
    ''' <summary>
    ''' The returned name is used as the data source file inside gsSystemPath in the connection
    ''' string.
    ''' </summary>
    Friend Function GetINIFile() As String
        Return "Cameo8.ini"
    End Function
    ''' <summary>
    ''' Builds the EULA PDF path in the Help subfolder of gsSystemPath.
    ''' </summary>
    Friend Function GetEULALink() As String
        Return gsSystemPath & "\Help" & "\CameoEula.pdf"
    End Function
End Module
