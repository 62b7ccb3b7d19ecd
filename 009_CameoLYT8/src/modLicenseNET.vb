' Checks the stored license against this machine. LoadLicenseRecord reads the password-protected
' SQL Server Compact file named by GetINIFile, and copies the license ID, password and module
' flags into udtGlobal and udtModules. It returns True only when the decrypted computer number
' matches the code PLUS4Methods derives from the machine name, the status decrypts to True and the
' registration code equals udtGlobal.Program.
Imports com.softwarekey.Client.Compatibility.ProtectionPLUS4

Module modLicenseNET

    Friend Function LoadLicenseRecord() As Boolean
        Dim sFileName As String = GetINIFile()
        Dim lTriggerCode As Integer
        Dim sPD As String = ""
        Dim sDS As String
        Dim lComputerID As Integer = 0
        Dim bHasModule As Boolean = False
        Dim sCoded(3) As String   'CompNo, Status, Code
        Dim sSalt As String
        Dim oDataTable As New DataTable
        Dim sRegCode As String = Nothing
        Dim sUserCode As String
        Dim lUser As Integer
        Dim sSQL As String
        Dim bResult As Boolean

        Call GetCodes(sPD, lTriggerCode)

        sDS = "Data Source=" & gsSystemPath & "\" & sFileName & ";Password=" & sPD & ";"
        sUserCode = udtGlobal.LicensePW & udtGlobal.Program
        bResult = False

        Dim oConn As New SqlServerCe.SqlCeConnection(sDS)

        Try
            sSQL = "SELECT * FROM Settings WHERE Program = @Program"
            Dim oCommand As New SqlServerCe.SqlCeCommand(sSQL, oConn)
            oCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, ""))
            Dim oDataAdapter As New SqlServerCe.SqlCeDataAdapter(oCommand)

            ' Fill opens and closes the connection itself, so oConn is never opened explicitly.
            oDataAdapter.Fill(oDataTable)

            ' Only the first row is read; with no row the module flags keep their previous values,
            ' the coded fields stay Nothing and the result is False.
            If oDataTable.Rows.Count <> 0 Then
                With oDataTable.Rows.Item(0)
                    If Not DBNull.Value.Equals(.Item("LicenseID")) Then udtGlobal.LicenseID = CInt(.Item("LicenseID"))
                    If Not DBNull.Value.Equals(.Item("Password")) Then udtGlobal.LicensePW = CStr(.Item("Password"))

                    ' This early exit needs both the ID and the password to be missing; the
                    ' Finally block still disposes the table.
                    If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = "" Then
                        bResult = False
                        Return bResult
                    End If

                    If Not DBNull.Value.Equals(.Item("CompNo")) Then sCoded(0) = CStr(.Item("CompNo"))
                    If Not DBNull.Value.Equals(.Item("Status")) Then sCoded(1) = CStr(.Item("Status"))
                    If Not DBNull.Value.Equals(.Item("Code")) Then sCoded(2) = CStr(.Item("Code"))
                    If Not DBNull.Value.Equals(.Item("PDS")) Then udtModules.PDS = CBool(.Item("PDS"))
                    If Not DBNull.Value.Equals(.Item("MTF")) Then udtModules.MTF = CBool(.Item("MTF"))
                    If Not DBNull.Value.Equals(.Item("GRD")) Then udtModules.GRD = CBool(.Item("GRD"))
                    If Not DBNull.Value.Equals(.Item("VELROVEX")) Then udtModules.VELROVEX = CBool(.Item("VELROVEX"))
                    If Not DBNull.Value.Equals(.Item("CYVERA")) Then udtModules.CYVERA = CBool(.Item("CYVERA"))
                    If Not DBNull.Value.Equals(.Item("VELSANIA")) Then udtModules.VELSANIA = CBool(.Item("VELSANIA"))
                    If Not DBNull.Value.Equals(.Item("BLB")) Then udtModules.BLB = CBool(.Item("BLB"))
                    If Not DBNull.Value.Equals(.Item("FENTEVEX")) Then udtModules.FENTEVEX = CBool(.Item("FENTEVEX"))
                End With
            End If

            ' The salt is the database password with the trigger code's digits appended.
            sSalt = sPD & lTriggerCode

            ' Fields that are Nothing, empty or "0" are not decrypted and keep their defaults of
            ' 0, False and Nothing.
            If sCoded(0) IsNot Nothing And sCoded(0) <> "" And sCoded(0) <> "0" Then lComputerID = CInt(DecryptString128Bit(sCoded(0), sSalt))
            If sCoded(1) IsNot Nothing And sCoded(1) <> "" And sCoded(1) <> "0" Then bHasModule = CBool(DecryptString128Bit(sCoded(1), sSalt))
            If sCoded(2) IsNot Nothing And sCoded(2) <> "" And sCoded(2) <> "0" Then sRegCode = DecryptString128Bit(sCoded(2), sSalt)
            lUser = PLUS4Methods.GenerateUserCode2Value(System.Environment.MachineName)
            If lComputerID = lUser And bHasModule = True And sRegCode = udtGlobal.Program Then
                udtGlobal.ComputerID = lComputerID
                bResult = True
                Return bResult
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            oDataTable.Dispose()
        End Try
        Return bResult
    End Function

    ''' <summary>
    ''' Supplies the database password and the trigger code; LoadLicenseRecord uses both again as
    ''' the salt for decrypting the coded fields.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)
        Dim x As Integer

        x = 795
        sPassword = "DB_PASSWORD_PLACEHOLDER_" & x
        lTriggerCode = 65879
    End Sub

    ''' <summary>
    ''' LoadLicenseRecord uses this name as the SQL Server Compact data source; it is not read as an
    ''' INI file.
    ''' </summary>
    Friend Function GetINIFile() As String
        GetINIFile = "Cameo8.ini"
    End Function

    Friend Function GetEULALink() As String
        Return gsSystemPath & "\Help\CameoEula.pdf"
    End Function
End Module
