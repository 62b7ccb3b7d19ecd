Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe

''' <summary>
''' The bodywear columns of the Defaults table that 004's frmDefaults saves (SaveDesignDefaultGlobals:
''' the bra, strap and crotch widths) and that 005's modDesignDefaultsDBRecords, which 004 links, does
''' not name. They are read and written on the chart's row for the garment type and program flag, the
''' row that module keys.
''' </summary>
Partial Module modDesignDefaultsDBRecords

    ''' <summary>Writes the bodywear defaults into the chart's row for udtDefault.GarmentType, creating the row first if there is none.</summary>
    Friend Sub UpdateBodywearDefaultsRecord()

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBCmd As New SqlCeCommand

        Try
            If CheckforDesignDefaultsRecord() = False Then SaveDesignDefaultsRecord()

            DBCmd.Connection = DBCnn
            DBCnn.Open()
            DBCmd.CommandText = "UPDATE Defaults SET BraHeight = @BraHeight, BraCbHeight = @BraCbHeight, BraCfHeight = @BraCfHeight, BraCfWidth = @BraCfWidth, BraUnderarmHeight = @BraUnderarmHeight, BraBand = @BraBand, StrapWidth = @StrapWidth, FStrapOffset = @FStrapOffset, BStrapOffset = @BStrapOffset, CrotchWidth = @CrotchWidth WHERE ChartName = @ChartName AND GarmentType = @GarmentType AND ProgramFlag = @ProgramFlag"
            With DBCmd.Parameters
                .AddWithValue("@BraHeight", udtDefault.BraHeight)
                .AddWithValue("@BraCbHeight", udtDefault.BraCbHeight)
                .AddWithValue("@BraCfHeight", udtDefault.BraCfHeight)
                .AddWithValue("@BraCfWidth", udtDefault.BraCfWidth)
                .AddWithValue("@BraUnderarmHeight", udtDefault.BraUnderarmHeight)
                .AddWithValue("@BraBand", udtDefault.BraBand)
                .AddWithValue("@StrapWidth", udtDefault.StrapWidth)
                .AddWithValue("@FStrapOffset", udtDefault.FStrapOffset)
                .AddWithValue("@BStrapOffset", udtDefault.BStrapOffset)
                .AddWithValue("@CrotchWidth", udtDefault.CrotchWidth)
                .AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
                .AddWithValue("@GarmentType", udtDefault.GarmentType)
                .AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            End With
            DBCmd.ExecuteNonQuery()

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            DBCnn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' 004's factory settings that 005's LoadFactoryDefaultSettings does not give: the bra's (in the defaults
    ''' and, as Reset puts the factory settings in force, the current settings), and the waist fit Fitted (1),
    ''' which 004's screens take for a new style (005's is the children's Unfitted); and in place of its
    ''' children's strap and crotch widths (2 and 2) in the current settings, 004's: the strap 1 (its Maillot
    ''' reset's), the crotch 0 (004's SetNewGlobals takes the crotch from the defaults alone, which no 004 code
    ''' sets but a saved chart row).
    ''' </summary>
    Friend Sub GetBodywearFactorySettings()
        GetBraFactorySettings(udtDefault.BraHeight, udtDefault.BraCbHeight, udtDefault.BraCfHeight, udtDefault.BraCfWidth, udtDefault.BraUnderarmHeight, udtDefault.BraBand)
        GetBraFactorySettings(udtSetting.BraHeight, udtSetting.BraCbHeight, udtSetting.BraCfHeight, udtSetting.BraCfWidth, udtSetting.BraUnderarmHeight, udtSetting.BraBand)
        udtDefault.WaistFit = 1
        udtDefault.StrapWidth = 1 : udtSetting.StrapWidth = udtDefault.StrapWidth
        udtDefault.CrotchWidth = 0 : udtSetting.CrotchWidth = udtDefault.CrotchWidth
    End Sub

    ''' <summary>004's factory waist fit (Fitted), or the one the chart's row for the garment type saved.</summary>
    Friend Sub LoadBodywearWaistFit(iGarmentType As Integer)
        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Try
            udtDefault.WaistFit = 1
            Dim DBCmd As New SqlCeCommand("SELECT WaistFit FROM Defaults WHERE ChartName = @ChartName AND GarmentType = @GarmentType AND ProgramFlag = @ProgramFlag", DBCnn)
            DBCmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            DBCmd.Parameters.AddWithValue("@GarmentType", iGarmentType)
            DBCmd.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            DBCnn.Open()
            Dim oWaistFit As Object = DBCmd.ExecuteScalar()
            If oWaistFit IsNot Nothing AndAlso Not DBNull.Value.Equals(oWaistFit) Then udtDefault.WaistFit = CInt(oWaistFit)
        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            DBCnn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the bodywear defaults of the chart's row for the garment type into udtDefault (a null
    ''' column keeps the value there, for a new style the bra's factory settings) and, unless a style
    ''' is being loaded, into the settings as LoadDesignDefaultsRecord does.
    ''' </summary>
    Friend Sub LoadBodywearDefaultsRecord(iGarmentType As Integer)

        Dim DBCnn As New SqlCeConnection(gsLibStylesData)
        Dim DBds As New DataTable

        Try
            If gbLoadStyle = False Then GetBraFactorySettings(udtDefault.BraHeight, udtDefault.BraCbHeight, udtDefault.BraCfHeight, udtDefault.BraCfWidth, udtDefault.BraUnderarmHeight, udtDefault.BraBand)
            Dim DBda As New SqlCeDataAdapter("SELECT BraHeight, BraCbHeight, BraCfHeight, BraCfWidth, BraUnderarmHeight, BraBand, StrapWidth, FStrapOffset, BStrapOffset, CrotchWidth FROM Defaults WHERE ChartName = @ChartName AND GarmentType = @GarmentType AND ProgramFlag = @ProgramFlag", DBCnn)
            DBda.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
            DBda.SelectCommand.Parameters.AddWithValue("@GarmentType", iGarmentType)
            DBda.SelectCommand.Parameters.AddWithValue("@ProgramFlag", udtGlobal.ProgramFlag)
            DBda.Fill(DBds)

            If DBds.Rows.Count <> 0 Then
                Dim DBRow As DataRow = DBds.Rows(0)
                If (DBNull.Value.Equals(DBRow.Item("BraHeight")) = False) Then udtDefault.BraHeight = DBRow.Item("BraHeight")
                If (DBNull.Value.Equals(DBRow.Item("BraCbHeight")) = False) Then udtDefault.BraCbHeight = DBRow.Item("BraCbHeight")
                If (DBNull.Value.Equals(DBRow.Item("BraCfHeight")) = False) Then udtDefault.BraCfHeight = DBRow.Item("BraCfHeight")
                If (DBNull.Value.Equals(DBRow.Item("BraCfWidth")) = False) Then udtDefault.BraCfWidth = DBRow.Item("BraCfWidth")
                If (DBNull.Value.Equals(DBRow.Item("BraUnderarmHeight")) = False) Then udtDefault.BraUnderarmHeight = DBRow.Item("BraUnderarmHeight")
                If (DBNull.Value.Equals(DBRow.Item("BraBand")) = False) Then udtDefault.BraBand = DBRow.Item("BraBand")
                If (DBNull.Value.Equals(DBRow.Item("StrapWidth")) = False) Then udtDefault.StrapWidth = DBRow.Item("StrapWidth")
                If (DBNull.Value.Equals(DBRow.Item("FStrapOffset")) = False) Then udtDefault.FStrapOffset = DBRow.Item("FStrapOffset")
                If (DBNull.Value.Equals(DBRow.Item("BStrapOffset")) = False) Then udtDefault.BStrapOffset = DBRow.Item("BStrapOffset")
                If (DBNull.Value.Equals(DBRow.Item("CrotchWidth")) = False) Then udtDefault.CrotchWidth = DBRow.Item("CrotchWidth")
            End If
            If gbLoadStyle = False Then SetNewGlobals()

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            DBds.Dispose()
        End Try

    End Sub

End Module
