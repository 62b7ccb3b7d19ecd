' Reads and checks the stored license. LoadLicenseRecord opens the SQL Server Compact file named
' by GetINIFile with the password from GetCodes, takes the first Settings row for
' udtGlobal.Program, and copies the license ID, password and module flags into udtGlobal and
' udtModules. It then decrypts the stored computer number, status and code with a key built from
' the same password and trigger code. It returns True only when the computer number matches one
' generated from this machine's name, the status is True and the code equals the program name. The
' udtGlobal and udtModules fields are filled even when the result is False.
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Data.OleDb
Imports com.softwarekey.Client.Compatibility

Module modLicenseNET
#Region "Licensing"
#Region "File Access"
    Friend Function LoadLicenseRecord() As Boolean
        Dim sFile As String
        Dim sPassword As String = String.Empty
        Dim sConnection As String
        Dim db As SqlCeConnection
        Dim dt As New DataTable
        Dim iTriggerCode As Integer
        Dim sLicenseKey As String
        Dim iComputerID As Integer = 0
        Dim bStatus As Boolean
        Dim sCode As String
        Dim da As SqlCeDataAdapter
        Dim sSQLSelect As String
        Dim sTempKey(3) As String
        Dim sEncryptedKey As String
        Dim iCompMachine As Integer

        sFile = GetINIFile() 'use Specific request
        Call GetCodes(sPassword, iTriggerCode)
        'construct Connection String
        sConnection = "Data Source=" & gsSystemPath & "\" & sFile & ";Password=" & sPassword & ";"
        sLicenseKey = udtGlobal.LicensePW & udtGlobal.Program
        LoadLicenseRecord = False
        ' The connection is never opened here; SqlCeDataAdapter.Fill opens and closes it itself.
        db = New SqlCeConnection(sConnection)
        Try
            sSQLSelect = "SELECT * FROM Settings WHERE Program = @Program"
            Dim cmdSelect As New SqlCeCommand(sSQLSelect, db)
            ' A Nothing program name is sent as an empty string.
            cmdSelect.Parameters.AddWithValue("@Program", If(udtGlobal.Program, String.Empty))
            da = New SqlCeDataAdapter(cmdSelect)
            da.Fill(dt)
            ' With no matching row the three encrypted fields stay Nothing, decryption is skipped,
            ' and the comparison below fails, so the result is False.
            If dt.Rows.Count <> 0 Then
                Dim dr As DataRow = dt.Rows(0)
                If Not System.DBNull.Value.Equals(dr("LicenseID")) Then
                    udtGlobal.LicenseID = CType(dr("LicenseID"), Integer)
                End If
                If Not System.DBNull.Value.Equals(dr("Password")) Then
                    udtGlobal.LicensePW = CType(dr("Password"), String)
                End If
                ' Exit Function still runs the Finally block. This early exit needs both ID and
                ' password missing, while StatusChanged rejects the license if either one is
                ' missing.
                If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = String.Empty Then
                    LoadLicenseRecord = False
                    Exit Function
                End If
                If Not System.DBNull.Value.Equals(dr("CompNo")) Then
                    sTempKey(0) = CType(dr("CompNo"), String)
                End If
                If Not System.DBNull.Value.Equals(dr("Status")) Then
                    sTempKey(1) = CType(dr("Status"), String)
                End If
                If Not System.DBNull.Value.Equals(dr("Code")) Then
                    sTempKey(2) = CType(dr("Code"), String)
                End If
                If Not System.DBNull.Value.Equals(dr("PDS")) Then
                    udtModules.PDS = CType(dr("PDS"), Boolean)
                End If
                If Not System.DBNull.Value.Equals(dr("MTF")) Then
                    udtModules.MTF = CType(dr("MTF"), Boolean)
                End If
                If Not System.DBNull.Value.Equals(dr("GRD")) Then
                    udtModules.GRD = CType(dr("GRD"), Boolean)
                End If
                If Not System.DBNull.Value.Equals(dr("VELROVEX")) Then
                    udtModules.VELROVEX = CType(dr("VELROVEX"), Boolean)
                End If
                If Not System.DBNull.Value.Equals(dr("CYVERA")) Then
                    udtModules.CYVERA = CType(dr("CYVERA"), Boolean)
                End If
                If Not System.DBNull.Value.Equals(dr("VELSANIA")) Then
                    udtModules.VELSANIA = CType(dr("VELSANIA"), Boolean)
                End If
                If Not System.DBNull.Value.Equals(dr("BLB")) Then
                    udtModules.BLB = CType(dr("BLB"), Boolean)
                End If
                If Not System.DBNull.Value.Equals(dr("FENTEVEX")) Then
                    udtModules.FENTEVEX = CType(dr("FENTEVEX"), Boolean)
                End If
            End If
            sEncryptedKey = sPassword & CStr(iTriggerCode)
            'decrypt license information
            If Not sTempKey(0) Is Nothing And sTempKey(0) <> String.Empty And sTempKey(0) <> "0" Then
                ' If the decrypted text is not a number or Boolean, CInt or CBool throws, the
                ' Catch reports it and the function returns False.
                iCompMachine = CInt(DecryptString128Bit(sTempKey(0), sEncryptedKey))
            End If
            If Not sTempKey(1) Is Nothing And sTempKey(1) <> String.Empty And sTempKey(1) <> "0" Then
                bStatus = CBool(DecryptString128Bit(sTempKey(1), sEncryptedKey))
            End If
            If Not sTempKey(2) Is Nothing And sTempKey(2) <> String.Empty And sTempKey(2) <> "0" Then
                sCode = DecryptString128Bit(sTempKey(2), sEncryptedKey)
            End If
            ' Binds the license to the computer name: renaming the machine changes this value and
            ' the match below fails.
            iComputerID = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(System.Environment.MachineName)
            '---compare
            If iCompMachine = iComputerID And bStatus = True And sCode = udtGlobal.Program Then
                udtGlobal.ComputerID = iCompMachine
                LoadLicenseRecord = True
                Exit Function
            End If
        Catch ex As Exception
            Dim CurrentProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(CurrentProcedure, ex)
        Finally
            dt.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Fills the database password and trigger code that LoadLicenseRecord uses both to open the
    ''' file and to build the decryption key.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)
        sPassword = "DB_PASSWORD_PART1" & CStr(0) & "DB_PASSWORD_PART2"
        lTriggerCode = 0
    End Sub
    ''' <summary>
    ''' StartProgram uses this name to test that the file exists and LoadLicenseRecord uses it as
    ''' the data source; despite the extension, the file is opened as a SQL Server Compact database.
    ''' </summary>
    Friend Function GetINIFile() As String
        GetINIFile = "Cameo8.ini"
    End Function
    Friend Function GetEULALink() As String
        GetEULALink = gsSystemPath & "\Help\CameoEula.pdf"
    End Function
#End Region
#End Region
End Module
