' Checks whether this computer holds a valid license by reading the license row for the current
' program from a password-protected SQL Server Compact database under gsSystemPath.
' LoadLicenseRecord gets the database file name from GetINIFile and the password and trigger code
' from GetCodes. It copies license and module fields into udtGlobal and udtModules, then decrypts
' three stored values with a key built from those codes. It compares the results with this machine
' and program.
Option Explicit On

Imports com.softwarekey.Client.Compatibility
Imports System.Data.SqlServerCe

Module modLicenseNET

    Friend Function LoadLicenseRecord() As Boolean
        Dim rsMain As DataTable
        Dim rwMain As DataRow
        Dim lTriggerCode As Integer
        Dim sINIFile As String
        Dim sPassword As String = String.Empty
        Dim sConnection As String
        Dim vModules(3) As String
        Dim sKey As String = String.Empty
        Dim sctrlID As String
        Dim bStatus As Boolean = False
        Dim lPCNo As Integer
        Dim sSQL As String
        Dim sProgram As String
        Dim sGetComputerID As Integer

        rsMain = New DataTable

        sINIFile = GetINIFile()
        GetCodes(sPassword, lTriggerCode)

        ' The file from GetINIFile is opened as the database, using the password from GetCodes.
        sConnection = "Data Source=" & gsSystemPath & "\" & sINIFile & ";Password=" & sPassword & ";"

        sProgram = udtGlobal.LicensePW & udtGlobal.Program

        ' Stays False on every path except the full match further down, including after an
        ' exception.
        LoadLicenseRecord = False
        Dim connectionOpen As SqlCeConnection = New SqlCeConnection(sConnection)

        Try

            sSQL = "SELECT * FROM Settings WHERE Program = @Program"
            Dim dataAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, connectionOpen)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@Program", udtGlobal.Program)
            dataAdapter.Fill(rsMain)

            ' With no matching row, bStatus stays False, so the final check fails.
            If rsMain.Rows.Count <> 0 Then
                rwMain = rsMain.Rows(0)

                ' Fields are copied only when not DBNull, so a null column leaves whatever value
                ' udtGlobal or udtModules already held.
                If rwMain.Item("LicenseID").Equals(System.DBNull.Value) = False Then _
                    udtGlobal.LicenseID = rwMain.Item("LicenseID")

                If rwMain.Item("Password").Equals(System.DBNull.Value) = False Then _
                    udtGlobal.LicensePW = rwMain.Item("Password")

                ' Uses And, so it exits early only when the ID is 0 and the password is empty
                ' together.
                If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = String.Empty Then
                    LoadLicenseRecord = False
                    GoTo Pro_Exit
                End If

                If rwMain.Item("CompNo").Equals(System.DBNull.Value) = False Then _
                    vModules(0) = rwMain.Item("CompNo")

                If rwMain.Item("Status").Equals(System.DBNull.Value) = False Then _
                    vModules(1) = rwMain.Item("Status")

                If rwMain.Item("Code").Equals(System.DBNull.Value) = False Then _
                    vModules(2) = rwMain.Item("Code")

                If rwMain.Item("PDS").Equals(System.DBNull.Value) = False Then _
                    udtModules.PDS = rwMain.Item("PDS")
                If rwMain.Item("MTF").Equals(System.DBNull.Value) = False Then _
                    udtModules.MTF = rwMain.Item("MTF")
                If rwMain.Item("GRD").Equals(System.DBNull.Value) = False Then _
                    udtModules.GRD = rwMain.Item("GRD")
                If rwMain.Item("VELROVEX").Equals(System.DBNull.Value) = False Then _
                    udtModules.VELROVEX = rwMain.Item("VELROVEX")
                If rwMain.Item("CYVERA").Equals(System.DBNull.Value) = False Then _
                    udtModules.CYVERA = rwMain.Item("CYVERA")
                If rwMain.Item("VELSANIA").Equals(System.DBNull.Value) = False Then _
                    udtModules.VELSANIA = rwMain.Item("VELSANIA")
                If rwMain.Item("BLB").Equals(System.DBNull.Value) = False Then _
                        udtModules.BLB = rwMain.Item("BLB")
                If rwMain.Item("FENTEVEX").Equals(System.DBNull.Value) = False Then _
                        udtModules.FENTEVEX = rwMain.Item("FENTEVEX")

            End If

            ' The decryption key is the password text followed by the trigger code digits, ending
            ' in "65879".
            sctrlID = sPassword & lTriggerCode

            ' An empty or "0" column counts as absent and keeps its default (0, False or empty).
            ' Decrypted text is implicitly converted to Integer or Boolean, and a failed
            ' conversion goes to the Catch.
            If vModules(0) IsNot Nothing And vModules(0) <> String.Empty And vModules(0) <> "0" Then lPCNo = DecryptString128Bit(vModules(0), sctrlID)
            If vModules(1) IsNot Nothing And vModules(1) <> String.Empty And vModules(1) <> "0" Then bStatus = DecryptString128Bit(vModules(1), sctrlID)
            If vModules(2) IsNot Nothing And vModules(2) <> String.Empty And vModules(2) <> "0" Then sKey = DecryptString128Bit(vModules(2), sctrlID)

            ' The library derives an integer code from the machine name, which must equal the
            ' decrypted computer number.
            sGetComputerID = ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)

            ' All three must match: this machine's code, a True status, and a key equal to the
            ' program name.
            If lPCNo = sGetComputerID And bStatus = True And sKey = udtGlobal.Program Then
                udtGlobal.ComputerID = lPCNo
                LoadLicenseRecord = True
                GoTo Pro_Exit
            End If

        Catch ex As Exception
            ' Errors are reported and the function returns False.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' Runs even when GoTo Pro_Exit leaves the Try block early.
            rsMain.Dispose()
        End Try

Pro_Exit:
    End Function

    ''' <summary>
    ''' Fills both ByRef outputs with fixed values. They serve as the database password and also
    ''' form the decryption key in LoadLicenseRecord.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)
        Dim iMinute As Integer
        iMinute = 795
        sPassword = "<DB_PASSWORD_PART_1>" & iMinute & "<DB_PASSWORD_PART_2>"
        lTriggerCode = 65879
    End Sub

    Friend Function GetINIFile() As String
        GetINIFile = "Cameo8.ini"
    End Function

    ''' <summary>
    ''' Builds the path under the Help folder of gsSystemPath without checking that the file exists.
    ''' </summary>
    Friend Function GetEULALink() As String
        GetEULALink = gsSystemPath & "\Help\CameoEula.pdf"
    End Function

End Module
