' Checks whether this machine holds a valid license by reading the Settings row for the current
' program from a password-protected SQL Server Compact database. GetINIFile names the database
' file and GetCodes supplies its password and a numeric code; LoadLicenseRecord joins them to open
' the database and to build the key that decrypts the row's three client fields. As it reads, it
' copies license and module flags into udtGlobal and udtModules. It returns True only when the
' decrypted computer code matches one computed from the machine name, the decrypted status is True
' and the decrypted code equals the program name.
Imports System.Data
Imports System.Data.SqlServerCe
Module modLicenseNET

    Friend Function LoadLicenseRecord() As Boolean

        'Get the required settings record from the Settings table
        'Set udtGlobal and udtModules values accordingly

        Dim Connp As SqlCeConnection
        Dim DAp As SqlCeDataAdapter
        Dim CharIndex As Integer
        Dim BC As Boolean
        Dim SQLString As String
        Dim ConnString As String
        Dim lngComputerCode As Integer
        Dim bPDS As Boolean = False
        Dim sClient(3) As String
        Dim DataReader As DataRow
        Dim sEncryptParm As String
        Dim sPass As String = String.Empty
        Dim sRegProgram As String
        Dim lRegKey As Integer
        Dim sProp As String = String.Empty
        Dim dt As DataTable = New DataTable()
        Dim iniFile As String

        'Retrieve the Settings record using the ADO method

        iniFile = GetINIFile()

        ' GetCodes must run before the connection string and the key are built, since sPass and
        ' CharIndex come only from it.
        Call GetCodes(sPass, CharIndex)

        ' The file named by GetINIFile is opened as the database itself.
        ConnString = "Data Source=" & gsSystemPath & "\" & iniFile & ";Password=" & sPass & ";"
        sRegProgram = udtGlobal.LicensePW & udtGlobal.Program

        ' Preset to False so that an early exit or a caught exception leaves the function
        ' reporting no license.
        LoadLicenseRecord = False

        ' The connection is not opened explicitly; the adapter's Fill opens it and closes it
        ' again.
        Connp = New SqlCeConnection(ConnString)

        Try

            SQLString = "SELECT * FROM Settings WHERE Program = @Program"
            DAp = New SqlCeDataAdapter(SQLString, Connp)
            ' If() substitutes an empty string so the parameter still has a value when Program is
            ' Nothing.
            DAp.SelectCommand.Parameters.AddWithValue("@Program", If(udtGlobal.Program, String.Empty))
            DAp.Fill(dt)
            If dt.Rows.Count <> 0 Then
                ' Only the first matching row is read. A null column leaves the existing global
                ' value in place.
                DataReader = dt.Rows(0)
                If Not IsDBNull(DataReader("LicenseID")) Then udtGlobal.LicenseID = DataReader("LicenseID")
                If Not IsDBNull(DataReader("Password")) Then udtGlobal.LicensePW = DataReader("Password")
                ' A row with LicenseID 0 and an empty password stops here, returning BC, which
                ' holds its default False.
                If udtGlobal.LicenseID = 0 And udtGlobal.LicensePW = String.Empty Then
                    Return BC
                End If
                If Not IsDBNull(DataReader("CompNo")) Then sClient(0) = DataReader("CompNo")
                If Not IsDBNull(DataReader("Status")) Then sClient(1) = DataReader("Status")
                If Not IsDBNull(DataReader("Code")) Then sClient(2) = DataReader("Code")
                If Not IsDBNull(DataReader("PDS")) Then udtModules.PDS = DataReader("PDS")
                If Not IsDBNull(DataReader("MTF")) Then udtModules.MTF = DataReader("MTF")
                If Not IsDBNull(DataReader("GRD")) Then udtModules.GRD = DataReader("GRD")
                If Not IsDBNull(DataReader("VELROVEX")) Then udtModules.VELROVEX = DataReader("VELROVEX")
                If Not IsDBNull(DataReader("CYVERA")) Then udtModules.CYVERA = DataReader("CYVERA")
                If Not IsDBNull(DataReader("VELSANIA")) Then udtModules.VELSANIA = DataReader("VELSANIA")
                If Not IsDBNull(DataReader("BLB")) Then udtModules.BLB = DataReader("BLB")
                If Not IsDBNull(DataReader("FENTEVEX")) Then udtModules.FENTEVEX = DataReader("FENTEVEX")
            End If

            'Verify the key using the code on the client computer

            sEncryptParm = sPass & CharIndex
            ' Each client field is decrypted only when present and not "0"; a skipped field keeps
            ' its default (0, False or empty), which fails the final test. With no matching row,
            ' all three are skipped and the result is False. A decrypted value that cannot convert
            ' to Integer or Boolean throws, is reported through GeneralError and also yields
            ' False.
            If sClient(0) IsNot Nothing And sClient(0) <> String.Empty And sClient(0) <> "0" Then lngComputerCode = DecryptString128Bit(sClient(0), sEncryptParm)
            If sClient(1) IsNot Nothing And sClient(1) <> String.Empty And sClient(1) <> "0" Then bPDS = DecryptString128Bit(sClient(1), sEncryptParm)
            If sClient(2) IsNot Nothing And sClient(2) <> String.Empty And sClient(2) <> "0" Then sProp = DecryptString128Bit(sClient(2), sEncryptParm)
            ' The expected code is recomputed from the current machine name on every call, so a
            ' stored code only matches on a computer with the same name.
            lRegKey = com.softwarekey.Client.Compatibility.ProtectionPLUS4.PLUS4Methods.GenerateUserCode2Value(Environment.MachineName)

            '*************************************************************************************************************************************************
            '*** Return True (and set udtGlobal.ComputerID) ONLY if everything is just right.  Otherwise return False                                       ***
            '*************************************************************************************************************************************************

            If lngComputerCode = lRegKey And bPDS = True And sProp = udtGlobal.Program Then
                ' ComputerID is set only when all three checks pass.
                udtGlobal.ComputerID = lngComputerCode
                LoadLicenseRecord = True
            End If

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            ' dt is disposed whether or not the read succeeded.
            dt.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Fills both ByRef outputs with fixed values; LoadLicenseRecord uses sPassword as the database
    ''' password and sPassword followed by the digits of lTriggerCode as the decryption key.
    ''' </summary>
    Friend Sub GetCodes(ByRef sPassword As String, ByRef lTriggerCode As Integer)

        Dim iTwenty As Integer
        Dim strTwenty As String
        iTwenty = 795

        strTwenty = CStr(iTwenty)
        sPassword = "PASSWORD_" & strTwenty & "_PLACEHOLDER"
        lTriggerCode = 65879

    End Sub
    Friend Function GetINIFile() As String
        Return "Cameo8.ini"
    End Function
    ''' <summary>
    ''' Builds the license agreement PDF path from gsSystemPath; whether the file exists is not
    ''' checked here.
    ''' </summary>
    Friend Function GetEULALink() As String
        Return gsSystemPath & "\Help\CameoEula.pdf"
    End Function

End Module
