' Moves garment design defaults between the shared udtDefault structure and rows of the Defaults
' table in the SQL Server Compact database named by gsLibStylesData. Each row is keyed by chart
' name, garment type and program flag. A chart's row uses udtMeas.ChartName and the current
' garment type, while one fixed row per program flag, named 'Temp Defaults' with garment type 0,
' holds the unsaved defaults. Saving takes two steps: an INSERT creates a row holding only the key
' columns, then the matching Update method writes every value column into it. When no style is
' being loaded, loading layers values: factory settings first, then the temp row, then the chart
' row, with each non-null column overwriting the value set before it. Every method opens its own
' connection and catches any exception, handing it to GeneralError with the method's name.
Imports System.Data.SqlServerCe
Imports System.Globalization

''' <summary>
''' The module has no fields of its own. Callers must set udtMeas.ChartName, udtDefault.GarmentType
''' and udtGlobal.ProgramFlag before calling, because every chart-row query builds its key from
''' those globals at call time.
''' </summary>
Module modDesignDefaultsDBRecords

  ' ********************************************************************************************
  '   Procedure:				CheckforDesignDefaultsRecord  (Formerly called CheckforStylesRecord)
  '   Description:			This procedure checks for a designdefaults record in the database
  '   Created:				11/29/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Function CheckforDesignDefaultsRecord() As Boolean

    ' The connection is never opened explicitly here. SqlCeDataAdapter.Fill opens a closed
    ' connection for the query and closes it again afterwards.
    Dim cn As SqlCeConnection
    Dim sSQL As String
    ' The DataTable only serves to count matching rows; none of its values are read.
    Dim dt As New DataTable

    ' Each call builds a new connection from the global connection string. Nothing is shared
    ' between methods, so a failure in one leaves no open connection behind for the next.
    cn = New SqlCeConnection(gsLibStylesData)
    ' Assigning to the function name sets the value returned when the Catch runs, because no
    ' Return is reached on that path. A failed query therefore reports False, exactly like "no row
    ' found".
    CheckforDesignDefaultsRecord = False

    Try

      ' Select all the designstyles records in the table and insert them into a datatable.
      sSQL = "SELECT * FROM Defaults WHERE ChartName = @ChartName" _
              & " AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

      ' GarmentType and ProgramFlag are numbers joined directly into the SQL text, so the chart
      ' name is the only value passed as a parameter.
      Dim da As New SqlCeDataAdapter(sSQL, cn)
      ' A chart name of Nothing is sent as an empty string. The query then matches rows whose
      ' ChartName is the empty string, rather than comparing against NULL, which would match no
      ' row at all.
      da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
      ' All columns are fetched because of SELECT *, although only the row count is used. The key
      ' is the same three-part key that SaveDesignDefaultsRecord inserts and DeleteDefaultsRecord
      ' removes.
      da.Fill(dt)

      ' Any count above zero means found. Two duplicate rows give True just as one row does.
      If dt.Rows.Count = 0 Then
        Return False
      Else
        Return True
      End If

    Catch ex As Exception
      ' GetCurrentMethod returns the enclosing method, so the name handed on here is
      ' "CheckforDesignDefaultsRecord".
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' Finally also runs after either Return above, so the table is disposed on the found,
      ' not-found and error paths alike.
      dt.Dispose()
    End Try

  End Function

  ' ********************************************************************************************
  '   Procedure:				CheckforTempDesignDefaultsRecord
  '   Description:			This procedure checks for a temp designdefaults record (unsaved record) in the database
  '   Created:				11/29/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Function CheckforTempDesignDefaultsRecord() As Boolean

    Dim cn As SqlCeConnection
    Dim sSQL As String
    Dim dt As New DataTable

    ' Same pattern as CheckforDesignDefaultsRecord, but the key ignores the current chart and
    ' garment type and depends only on udtGlobal.ProgramFlag.
    cn = New SqlCeConnection(gsLibStylesData)
    ' Preset result: an exception in the query makes the function return False, the same answer as
    ' "no temp row exists".
    CheckforTempDesignDefaultsRecord = False

    Try

      ' Select all the designstyles records in the table and insert them into a datatable.
      sSQL = "SELECT * FROM Defaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

      ' The key literals 'Temp Defaults' and 0 appear again in the temp Load, Save, Update and
      ' Delete methods. Changing them in only some of those places would leave rows that the
      ' others cannot find.
      Dim da As New SqlCeDataAdapter(sSQL, cn)
      ' No parameters are needed because every key value is a literal or a number joined into the
      ' text.
      da.Fill(dt)

      ' More than one temp row for the same program flag still gives True.
      If dt.Rows.Count = 0 Then
        Return False
      Else
        Return True
      End If

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      dt.Dispose()
    End Try

  End Function

  ' ********************************************************************************************
  '   Procedure:				LoadDesignDefaultsRecord
  '   Description:			This procedure loads an existing design defaults record from the database
  '   Created:				11/29/06
  ' 
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  ' Load all the style defaults into memory. First check to see if the values
  ' were stored with the style, if not load the style defaults.
  Friend Sub LoadDesignDefaultsRecord(ByVal iGarmentType As Integer)

    ' Reads the chart row for the given garment type into udtDefault, then derives the front and
    ' back neck and shoulder offsets from the single values held in udtDefault.
    Dim cn As SqlCeConnection
    Dim sSQL As String
    ' A named DataSet table is used so the row can be reached as "DefaultsTable" below.
    Dim ds As DataSet

    ' Make sure the defaults are set...if no style is being loaded
    ' then reset to the factory defaults and load the temp defaults
    If gbLoadStyle = False Then
      ' When no style is loading, factory values are written first so that every field has a value
      ' before any database column overrides it. Columns that are NULL in both rows keep these
      ' factory values.
      LoadFactoryDesignDefaultSettings()
      ' The temp row is applied on top of the factory values. That call also resets the dart
      ' counts, copies LowWaist and runs SetNewGlobals, all before the chart row is read below.
      LoadTempDefaultsRecord()
    End If

    ' The connection is opened and closed by Fill, as in the Check functions.
    cn = New SqlCeConnection(gsLibStylesData)
    ds = New DataSet

    Try
      ' Select the correct designstyles record
      sSQL = "SELECT * FROM Defaults WHERE ChartName = @ChartName" _
        & " AND GarmentType = " & iGarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

      ' The key uses the iGarmentType argument, not udtDefault.GarmentType, so a caller can load a
      ' garment type other than the current one.
      Dim da As New SqlCeDataAdapter(sSQL, cn)
      ' A chart name of Nothing is sent as an empty string, the same as in the Check and Save
      ' methods, so all of them agree on the key.
      da.SelectCommand.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
      da.Fill(ds, "DefaultsTable")

      ' With no matching row, udtDefault keeps whatever the earlier layers set. The derived values
      ' below are still computed.
      If ds.Tables("DefaultsTable").Rows.Count <> 0 Then
        ' Only Rows(0) is read. The query has no ORDER BY, so if more than one row matches, the
        ' row used is whichever the database returns first.
        With ds.Tables("DefaultsTable").Rows(0) ' Move the designstyles data into the structure
          ' The purpose of testing for dbnull is to prevent setting anything to null. This could occur
          ' if save asked for it and then didn't set all of the values on the save screen.
          If Not System.DBNull.Value.Equals(.Item("Seams")) Then udtDefault.SeamAll = CDbl(.Item("Seams"))
          ' Each column is copied only when it is not DBNull. A NULL column leaves the field at
          ' its factory, temp-row or style value instead of failing in CDbl.
          If Not System.DBNull.Value.Equals(.Item("Facing")) Then udtDefault.FacingWidth = CDbl(.Item("Facing"))
          If Not System.DBNull.Value.Equals(.Item("Hem")) Then udtDefault.HemWidth = CDbl(.Item("Hem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveHemWidth")) Then udtDefault.SleeveHemWidth = CDbl(.Item("SleeveHemWidth"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowDepth")) Then udtDefault.SleeveElbowDepth = CDbl(.Item("SleeveElbowDepth"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowCir")) Then udtDefault.SleeveElbowCir = CDbl(.Item("SleeveElbowCir"))
          ' Flare and length fields are converted with CInt. If the column holds a fraction, CInt
          ' rounds halves to the nearest even number, so 2.5 loads as 2 and 3.5 loads as 4.
          If Not System.DBNull.Value.Equals(.Item("SleeveFlare")) Then udtDefault.SleeveFlare = CInt(.Item("SleeveFlare"))
          If Not System.DBNull.Value.Equals(.Item("SleeveCuffWidth")) Then udtDefault.SleeveCuffWidth = CDbl(.Item("SleeveCuffWidth"))
          If Not System.DBNull.Value.Equals(.Item("SleeveCuffLength")) Then udtDefault.SleeveCuffLength = CDbl(.Item("SleeveCuffLength"))
          If Not System.DBNull.Value.Equals(.Item("SleeveCapHeight")) Then udtDefault.SleeveCapHeight = CDbl(.Item("SleeveCapHeight"))
          If Not System.DBNull.Value.Equals(.Item("SleeveGathers")) Then udtDefault.SleeveGathers = CDbl(.Item("SleeveGathers"))

          If Not System.DBNull.Value.Equals(.Item("CollarWidth")) Then udtDefault.CollarWidth = CDbl(.Item("CollarWidth"))

          If Not System.DBNull.Value.Equals(.Item("HemFlare")) Then udtDefault.HemFlare = CInt(.Item("HemFlare"))
          If Not System.DBNull.Value.Equals(.Item("CfExtension")) Then udtDefault.CfExtension = CDbl(.Item("CfExtension"))
          If Not System.DBNull.Value.Equals(.Item("CbExtension")) Then udtDefault.CbExtension = CDbl(.Item("CbExtension"))
          ' The sleeve length columns are converted with CInt here but with CDbl in
          ' LoadTempDefaultsRecord. A stored 10.5 therefore loads as 10 from a chart row but as
          ' 10.5 from the temp row.
          If Not System.DBNull.Value.Equals(.Item("SleeveShortLen")) Then udtDefault.SleeveShortLen = CInt(.Item("SleeveShortLen"))
          If Not System.DBNull.Value.Equals(.Item("SleeveShortHem")) Then udtDefault.SleeveShortHem = CDbl(.Item("SleeveShortHem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowLen")) Then udtDefault.SleeveElbowLen = CInt(.Item("SleeveElbowLen"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowHem")) Then udtDefault.SleeveElbowHem = CDbl(.Item("SleeveElbowHem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveThreeQtrLen")) Then udtDefault.SleeveThreeQtrLen = CInt(.Item("SleeveThreeQtrLen"))
          If Not System.DBNull.Value.Equals(.Item("SleeveThreeQtrHem")) Then udtDefault.SleeveThreeQtrHem = CDbl(.Item("SleeveThreeQtrHem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveWristLen")) Then udtDefault.SleeveWristLen = CInt(.Item("SleeveWristLen"))
          If Not System.DBNull.Value.Equals(.Item("SleeveWristHem")) Then udtDefault.SleeveWristHem = CDbl(.Item("SleeveWristHem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveLengthOption")) Then udtDefault.SleeveLengthOption = CInt(.Item("SleeveLengthOption"))

          If Not System.DBNull.Value.Equals(.Item("WaistbandWidth")) Then udtDefault.WaistbandWidth = CDbl(.Item("WaistbandWidth"))
          If Not System.DBNull.Value.Equals(.Item("KneeDepth")) Then udtDefault.KneeDepth = CDbl(.Item("KneeDepth"))
          If Not System.DBNull.Value.Equals(.Item("KneeWidth")) Then udtDefault.KneeWidth = CDbl(.Item("KneeWidth"))
          If Not System.DBNull.Value.Equals(.Item("PantFlare")) Then udtDefault.PantFlare = CInt(.Item("PantFlare"))
          If Not System.DBNull.Value.Equals(.Item("PantHemCir")) Then udtDefault.PantHemCir = CInt(.Item("PantHemCir"))
          If Not System.DBNull.Value.Equals(.Item("PantCrotchCut")) Then udtDefault.PantCrotchCut = CInt(.Item("PantCrotchCut"))
          If Not System.DBNull.Value.Equals(.Item("PktOpen")) Then udtDefault.PktOpen = CDbl(.Item("PktOpen"))
          If Not System.DBNull.Value.Equals(.Item("PktDepth")) Then udtDefault.PktDepth = CDbl(.Item("PktDepth"))
          ' The column PktBag fills the field BagDepth. UpdateDesignDefaultsRecord writes it back
          ' under the same pairing.
          If Not System.DBNull.Value.Equals(.Item("PktBag")) Then udtDefault.BagDepth = CDbl(.Item("PktBag"))

          ' The Sheath columns fill the Shirt fields, pairing by name as follows: Mini with Thigh,
          ' Midi with Calf and Maxi with Ankle. Both Update methods write them back with the same
          ' pairs, so a change here must be mirrored there.
          If Not System.DBNull.Value.Equals(.Item("SheathShortLen")) Then udtDefault.ShirtShortLen = CInt(.Item("SheathShortLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathMiniLen")) Then udtDefault.ShirtThighLen = CInt(.Item("SheathMiniLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathKneeLen")) Then udtDefault.ShirtKneeLen = CInt(.Item("SheathKneeLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathMidiLen")) Then udtDefault.ShirtCalfLen = CInt(.Item("SheathMidiLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathMaxiLen")) Then udtDefault.ShirtAnkleLen = CInt(.Item("SheathMaxiLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathFloorLen")) Then udtDefault.ShirtFloorLen = CInt(.Item("SheathFloorLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathLengthOption")) Then udtDefault.ShirtLengthOption = CInt(.Item("SheathLengthOption"))
          If Not System.DBNull.Value.Equals(.Item("PantsAnkle")) Then udtDefault.PantAnkleLen = CInt(.Item("PantsAnkle"))
          If Not System.DBNull.Value.Equals(.Item("PantsAnkleHem")) Then udtDefault.PantAnkleHem = CDbl(.Item("PantsAnkleHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsBermuda")) Then udtDefault.PantBermudaLen = CInt(.Item("PantsBermuda"))
          If Not System.DBNull.Value.Equals(.Item("PantsBermudaHem")) Then udtDefault.PantBermudaHem = CDbl(.Item("PantsBermudaHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsCapri")) Then udtDefault.PantCapriLen = CInt(.Item("PantsCapri"))
          If Not System.DBNull.Value.Equals(.Item("PantsCapriHem")) Then udtDefault.PantCapriHem = CDbl(.Item("PantsCapriHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsKnee")) Then udtDefault.PantKneeLen = CInt(.Item("PantsKnee"))
          If Not System.DBNull.Value.Equals(.Item("PantsKneeHem")) Then udtDefault.PantKneeHem = CDbl(.Item("PantsKneeHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsShorts")) Then udtDefault.PantShortsLen = CInt(.Item("PantsShorts"))
          If Not System.DBNull.Value.Equals(.Item("PantsShortsHem")) Then udtDefault.PantShortsHem = CDbl(.Item("PantsShortsHem"))
          ' This is the last column read. The Notes column is not copied into udtDefault by this
          ' method.
          If Not System.DBNull.Value.Equals(.Item("PantLengthOption")) Then udtDefault.PantLengthOption = CInt(.Item("PantLengthOption"))

        End With
      End If

      ' If this is a gap in Loadstyle then the global defaults are already set from the style file...
      ' if this is load factory, a new style, or new chart in Loadstyle then set the new globals
      If gbLoadStyle = False Then
        ' When called with gbLoadStyle False, SetNewGlobals has already run once inside
        ' LoadTempDefaultsRecord. This second call sees the chart row's values.
        SetNewGlobals()
      End If

      ' Now set the values that are not coming out of the DB
      If udtDefault.NeckPoint = 0 Then
        ' NeckPoint is not a column here. It is read from udtDefault as left by the earlier steps,
        ' or by the loaded style.
        udtDefault.FNeckPoint = 0
        udtDefault.BNeckPoint = 0
      ElseIf udtDefault.NeckPoint > 0 Then
        ' In every branch FNeckPoint ends up as the negation of NeckPoint and BNeckPoint ends up
        ' equal to it. For example, NeckPoint 0.25 gives FNeckPoint -0.25 and BNeckPoint 0.25.
        udtDefault.FNeckPoint = -udtDefault.NeckPoint
        udtDefault.BNeckPoint = udtDefault.NeckPoint
      ElseIf udtDefault.NeckPoint < 0 Then
        ' For a negative value, Math.Abs equals the negation. For example, NeckPoint -0.5 gives
        ' FNeckPoint 0.5 and BNeckPoint -0.5.
        udtDefault.FNeckPoint = Math.Abs(udtDefault.NeckPoint)
        udtDefault.BNeckPoint = udtDefault.NeckPoint
      End If

      ' The shoulder offsets follow the same rule as the neck offsets. For example, ShoulderPoint
      ' 0.125 gives FShoulderPoint -0.125 and BShoulderPoint 0.125, and zero gives zero for both.
      If udtDefault.ShoulderPoint = 0 Then
        udtDefault.FShoulderPoint = 0
        udtDefault.BShoulderPoint = 0
      ElseIf udtDefault.ShoulderPoint > 0 Then
        ' These derived values are set only if nothing above threw. An error in the query or in a
        ' conversion jumps to the Catch and leaves the front and back offsets unchanged.
        udtDefault.FShoulderPoint = -udtDefault.ShoulderPoint
        udtDefault.BShoulderPoint = udtDefault.ShoulderPoint
      ElseIf udtDefault.ShoulderPoint < 0 Then
        udtDefault.FShoulderPoint = Math.Abs(udtDefault.ShoulderPoint)
        udtDefault.BShoulderPoint = udtDefault.ShoulderPoint
      End If

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      ' A conversion error on any column, such as text that CDbl cannot parse, also ends here.
      ' Fields already copied before that column keep their new values.
      GeneralError(sProcName, ex)
    Finally
      ' Disposing the DataSet in Finally releases it on the success and error paths alike.
      ds.Dispose()
    End Try

  End Sub

  ' ********************************************************************************************
  '   Procedure:				SaveDesignDefaultsRecord
  '   Description:			This procedure saves an existing designstyles record to the database
  '   Created:				11/29/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Sub SaveDesignDefaultsRecord()

    Dim cn As SqlCeConnection
    Dim cmd As SqlCeCommand
    Dim sSQL As String

    ' The insert and the update use separate connections. This one is closed in Finally before
    ' UpdateDesignDefaultsRecord opens its own.
    cn = New SqlCeConnection(gsLibStylesData)
    cmd = New SqlCeCommand

    Try
      ' Insert the styles into a designstyles table record. Leave the Active and Notes fields
      ' empty...this allows the values to already be in the database and not have to fill in
      ' outcodes.
      cmd.Connection = cn
      ' Unlike Fill, ExecuteNonQuery needs an already open connection, so it is opened explicitly
      ' here.
      cn.Open()

      sSQL = "INSERT INTO Defaults(ChartName, GarmentType, ProgramFlag) VALUES (@ChartName, " _
        & udtDefault.GarmentType & ", " & udtGlobal.ProgramFlag & ")"

      ' Only the three key columns are inserted. Every value column keeps its table default until
      ' UpdateDesignDefaultsRecord fills it by the same key.
      cmd.CommandText = sSQL
      ' The chart name goes in as a parameter with Nothing mapped to an empty string. It must
      ' match the WHERE clause in UpdateDesignDefaultsRecord exactly, or the update will not find
      ' the new row.
      cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
      ' The INSERT adds a row on every call. Whether a row with this key already exists can be
      ' checked with CheckforDesignDefaultsRecord, which uses the same key.
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' The call to UpdateDesignDefaultsRecord sits after the Try block, so it runs even when the
      ' insert failed. In that case it updates any existing row with this key, or changes nothing.
      cn.Close()
    End Try

    ' Now put the value into the database.
    UpdateDesignDefaultsRecord()

  End Sub

  ' ********************************************************************************************
  '   Procedure:  UpdateDesignDefaultsRecord
  '   Description: This procedure updates the global design defaults table
  '   Created: 11/29/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Sub UpdateDesignDefaultsRecord()

    ' Writes every value column of udtDefault into the chart row keyed by chart name, garment type
    ' and program flag. It also writes udtDefault.Notes.
    Dim cn As New SqlCeConnection(gsLibStylesData)
    Dim cmd As New SqlCeCommand
    Dim sSQL As String

    Try

      cmd.Connection = cn
      ' An UPDATE that matches no row changes nothing and raises no error. That is why the Save
      ' method inserts the key row first.
      cn.Open()

      ' Update the values in the table.

      sSQL = "UPDATE Defaults" &
             " SET Seams = " & Math.Round(udtDefault.SeamAll, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Facing = " & Math.Round(udtDefault.FacingWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Hem = " & Math.Round(udtDefault.HemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveHemWidth = " & Math.Round(udtDefault.SleeveHemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowDepth = " & Math.Round(udtDefault.SleeveElbowDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowCir = " & Math.Round(udtDefault.SleeveElbowCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveFlare = " & Math.Round(CDec(udtDefault.SleeveFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffWidth = " & Math.Round(udtDefault.SleeveCuffWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffLength = " & Math.Round(udtDefault.SleeveCuffLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCapHeight = " & Math.Round(udtDefault.SleeveCapHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveGathers = " & Math.Round(udtDefault.SleeveGathers, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CollarWidth = " & Math.Round(udtDefault.CollarWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", WaistbandWidth = " & Math.Round(udtDefault.WaistbandWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeDepth = " & Math.Round(udtDefault.KneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeWidth = " & Math.Round(udtDefault.KneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantFlare = " & Math.Round(CDec(udtDefault.PantFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantHemCir = " & Math.Round(CDec(udtDefault.PantHemCir), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantCrotchCut = " & Math.Round(CDec(udtDefault.PantCrotchCut), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", HemFlare = " & Math.Round(CDec(udtDefault.HemFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CfExtension = " & Math.Round(udtDefault.CfExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CbExtension = " & Math.Round(udtDefault.CbExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PktOpen = " & Math.Round(udtDefault.PktOpen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PktDepth = " & Math.Round(udtDefault.PktDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PktBag = " & Math.Round(udtDefault.BagDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathShortLen = " & Math.Round(CDec(udtDefault.ShirtShortLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathMiniLen = " & Math.Round(CDec(udtDefault.ShirtThighLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathKneeLen = " & Math.Round(CDec(udtDefault.ShirtKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathMidiLen = " & Math.Round(CDec(udtDefault.ShirtCalfLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathMaxiLen = " & Math.Round(CDec(udtDefault.ShirtAnkleLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathFloorLen = " & Math.Round(CDec(udtDefault.ShirtFloorLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathLengthOption = " & Math.Round(CDec(udtDefault.ShirtLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsAnkle = " & Math.Round(CDec(udtDefault.PantAnkleLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsAnkleHem = " & Math.Round(udtDefault.PantAnkleHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsBermuda = " & Math.Round(CDec(udtDefault.PantBermudaLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsBermudaHem = " & Math.Round(udtDefault.PantBermudaHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsCapri = " & Math.Round(CDec(udtDefault.PantCapriLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsCapriHem = " & Math.Round(udtDefault.PantCapriHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsKnee = " & Math.Round(CDec(udtDefault.PantKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsKneeHem = " & Math.Round(udtDefault.PantKneeHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsShorts = " & Math.Round(CDec(udtDefault.PantShortsLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsShortsHem = " & Math.Round(udtDefault.PantShortsHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantLengthOption = " & Math.Round(CDec(udtDefault.PantLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveShortLen = " & Math.Round(udtDefault.SleeveShortLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveShortHem = " & Math.Round(udtDefault.SleeveShortHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowLen = " & Math.Round(udtDefault.SleeveElbowLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowHem = " & Math.Round(udtDefault.SleeveElbowHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveThreeQtrLen = " & Math.Round(udtDefault.SleeveThreeQtrLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveThreeQtrHem = " & Math.Round(udtDefault.SleeveThreeQtrHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveWristLen = " & Math.Round(udtDefault.SleeveWristLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveWristHem = " & Math.Round(udtDefault.SleeveWristHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveLengthOption = " & Math.Round(CDec(udtDefault.SleeveLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Notes = @Notes" _
                & " WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType & " AND ProgramFlag = " & udtGlobal.ProgramFlag

      ' Each value is written into the SQL text as a literal, rounded to udtGlobal.RoundUnits
      ' decimals. For example, 0.6251 with RoundUnits 2 is written as 0.63. InvariantCulture keeps
      ' the decimal separator a period; a comma, as in 0,63, would be read by SQL as two separate
      ' items.
      cmd.CommandText = sSQL
      ' Integer fields go through CDec so that Math.Round uses its Decimal overload; a whole
      ' number such as 3 comes out unchanged. A RoundUnits value outside 0–15 for Double, or 0–28
      ' for Decimal, makes Math.Round throw before anything is written.
      cmd.Parameters.AddWithValue("@Notes", If(udtDefault.Notes, String.Empty))
      ' Notes is the only text value column and is passed as a parameter, with Nothing stored as
      ' an empty string.
      cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
      ' The chart-name parameter ties this UPDATE to the row that SaveDesignDefaultsRecord
      ' inserted with the same value.
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' Close also runs when Open itself failed. Closing a connection that is not open has no
      ' effect.
      cn.Close()
    End Try

  End Sub

  ' ********************************************************************************************
  '   Procedure:				LoadTempDefaultsRecord
  '   Description:			This procedure loads the global temporary defaults table into memory
  '   Created:				11/29/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  ' Load the temp defaults record into memory. Values that are missing from the record
  ' keep their current settings.
  Friend Sub LoadTempDefaultsRecord()

    Dim cn As SqlCeConnection
    Dim sSQL As String
    Dim ds As DataSet

    ' Reads the single temp row for the current program flag into udtDefault, then sets the fields
    ' that never come from the database.
    cn = New SqlCeConnection(gsLibStylesData)
    ds = New DataSet

    Try
      ' The key does not depend on the current chart or garment type, so the same temp row serves
      ' every chart under one program flag.
      sSQL = "SELECT * FROM Defaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

      Dim da As New SqlCeDataAdapter(sSQL, cn)
      ' Fill opens and closes the connection. A missing table or a bad connection string throws
      ' here and goes to the Catch.
      da.Fill(ds, "DefaultsTable")

      ' If no temp row exists, udtDefault keeps its previous values. The dart counts, LowWaist and
      ' SetNewGlobals below still run.
      If ds.Tables("DefaultsTable").Rows.Count <> 0 Then
        With ds.Tables("DefaultsTable").Rows(0) ' Move the design styles data into the structure
          ' If only a few defaults were changed from the original defaults, fill in the rest here...
          If Not System.DBNull.Value.Equals(.Item("Seams")) Then udtDefault.SeamAll = CDbl(.Item("Seams"))
          ' As in the chart loader, NULL columns are skipped, so a temp row that stores only a few
          ' changed values leaves the other fields at their earlier values.
          If Not System.DBNull.Value.Equals(.Item("Facing")) Then udtDefault.FacingWidth = CDbl(.Item("Facing"))
          If Not System.DBNull.Value.Equals(.Item("Hem")) Then udtDefault.HemWidth = CDbl(.Item("Hem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveHemWidth")) Then udtDefault.SleeveHemWidth = CDbl(.Item("SleeveHemWidth"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowDepth")) Then udtDefault.SleeveElbowDepth = CDbl(.Item("SleeveElbowDepth"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowCir")) Then udtDefault.SleeveElbowCir = CDbl(.Item("SleeveElbowCir"))
          ' CInt rounds halves to even here as well, so a stored 1.5 becomes 2 and 2.5 becomes 2.
          If Not System.DBNull.Value.Equals(.Item("SleeveFlare")) Then udtDefault.SleeveFlare = CInt(.Item("SleeveFlare"))
          If Not System.DBNull.Value.Equals(.Item("SleeveCuffWidth")) Then udtDefault.SleeveCuffWidth = CDbl(.Item("SleeveCuffWidth"))
          If Not System.DBNull.Value.Equals(.Item("SleeveCuffLength")) Then udtDefault.SleeveCuffLength = CDbl(.Item("SleeveCuffLength"))
          If Not System.DBNull.Value.Equals(.Item("SleeveCapHeight")) Then udtDefault.SleeveCapHeight = CDbl(.Item("SleeveCapHeight"))
          If Not System.DBNull.Value.Equals(.Item("SleeveGathers")) Then udtDefault.SleeveGathers = CDbl(.Item("SleeveGathers"))
          If Not System.DBNull.Value.Equals(.Item("CollarWidth")) Then udtDefault.CollarWidth = CDbl(.Item("CollarWidth"))
          If Not System.DBNull.Value.Equals(.Item("HemFlare")) Then udtDefault.HemFlare = CInt(.Item("HemFlare"))
          If Not System.DBNull.Value.Equals(.Item("CfExtension")) Then udtDefault.CfExtension = CDbl(.Item("CfExtension"))
          If Not System.DBNull.Value.Equals(.Item("CbExtension")) Then udtDefault.CbExtension = CDbl(.Item("CbExtension"))
          If Not System.DBNull.Value.Equals(.Item("WaistbandWidth")) Then udtDefault.WaistbandWidth = CDbl(.Item("WaistbandWidth"))
          If Not System.DBNull.Value.Equals(.Item("KneeDepth")) Then udtDefault.KneeDepth = CDbl(.Item("KneeDepth"))
          If Not System.DBNull.Value.Equals(.Item("KneeWidth")) Then udtDefault.KneeWidth = CDbl(.Item("KneeWidth"))
          If Not System.DBNull.Value.Equals(.Item("PantFlare")) Then udtDefault.PantFlare = CInt(.Item("PantFlare"))
          If Not System.DBNull.Value.Equals(.Item("PantHemCir")) Then udtDefault.PantHemCir = CInt(.Item("PantHemCir"))
          If Not System.DBNull.Value.Equals(.Item("PantCrotchCut")) Then udtDefault.PantCrotchCut = CInt(.Item("PantCrotchCut"))
          If Not System.DBNull.Value.Equals(.Item("PktOpen")) Then udtDefault.PktOpen = CDbl(.Item("PktOpen"))
          If Not System.DBNull.Value.Equals(.Item("PktDepth")) Then udtDefault.PktDepth = CDbl(.Item("PktDepth"))
          If Not System.DBNull.Value.Equals(.Item("PktBag")) Then udtDefault.BagDepth = CDbl(.Item("PktBag"))
          ' The columns are read in a different order from LoadDesignDefaultsRecord, but each
          ' assignment stands alone. The order does not change the result.
          If Not System.DBNull.Value.Equals(.Item("PantLengthOption")) Then udtDefault.PantLengthOption = CInt(.Item("PantLengthOption"))

          If Not System.DBNull.Value.Equals(.Item("SleeveLengthOption")) Then udtDefault.SleeveLengthOption = CInt(.Item("SleeveLengthOption"))
          If Not System.DBNull.Value.Equals(.Item("SheathLengthOption")) Then udtDefault.ShirtLengthOption = CInt(.Item("SheathLengthOption"))

          If Not System.DBNull.Value.Equals(.Item("SleeveShortHem")) Then udtDefault.SleeveShortHem = CDbl(.Item("SleeveShortHem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowHem")) Then udtDefault.SleeveElbowHem = CDbl(.Item("SleeveElbowHem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveThreeQtrHem")) Then udtDefault.SleeveThreeQtrHem = CDbl(.Item("SleeveThreeQtrHem"))
          If Not System.DBNull.Value.Equals(.Item("SleeveWristHem")) Then udtDefault.SleeveWristHem = CDbl(.Item("SleeveWristHem"))

          ' These four sleeve lengths use CDbl, so fractions survive. The chart loader uses CInt
          ' for the same columns.
          If Not System.DBNull.Value.Equals(.Item("SleeveShortLen")) Then udtDefault.SleeveShortLen = CDbl(.Item("SleeveShortLen"))
          If Not System.DBNull.Value.Equals(.Item("SleeveElbowLen")) Then udtDefault.SleeveElbowLen = CDbl(.Item("SleeveElbowLen"))
          If Not System.DBNull.Value.Equals(.Item("SleeveThreeQtrLen")) Then udtDefault.SleeveThreeQtrLen = CDbl(.Item("SleeveThreeQtrLen"))
          If Not System.DBNull.Value.Equals(.Item("SleeveWristLen")) Then udtDefault.SleeveWristLen = CDbl(.Item("SleeveWristLen"))
          ' The Sheath columns fill the Shirt fields with the same name pairing as in
          ' LoadDesignDefaultsRecord.
          If Not System.DBNull.Value.Equals(.Item("SheathShortLen")) Then udtDefault.ShirtShortLen = CInt(.Item("SheathShortLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathMiniLen")) Then udtDefault.ShirtThighLen = CInt(.Item("SheathMiniLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathKneeLen")) Then udtDefault.ShirtKneeLen = CInt(.Item("SheathKneeLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathMidiLen")) Then udtDefault.ShirtCalfLen = CInt(.Item("SheathMidiLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathMaxiLen")) Then udtDefault.ShirtAnkleLen = CInt(.Item("SheathMaxiLen"))
          If Not System.DBNull.Value.Equals(.Item("SheathFloorLen")) Then udtDefault.ShirtFloorLen = CInt(.Item("SheathFloorLen"))
          If Not System.DBNull.Value.Equals(.Item("PantsAnkle")) Then udtDefault.PantAnkleLen = CInt(.Item("PantsAnkle"))
          If Not System.DBNull.Value.Equals(.Item("PantsAnkleHem")) Then udtDefault.PantAnkleHem = CDbl(.Item("PantsAnkleHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsBermuda")) Then udtDefault.PantBermudaLen = CInt(.Item("PantsBermuda"))
          If Not System.DBNull.Value.Equals(.Item("PantsBermudaHem")) Then udtDefault.PantBermudaHem = CDbl(.Item("PantsBermudaHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsCapri")) Then udtDefault.PantCapriLen = CInt(.Item("PantsCapri"))
          If Not System.DBNull.Value.Equals(.Item("PantsCapriHem")) Then udtDefault.PantCapriHem = CDbl(.Item("PantsCapriHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsKnee")) Then udtDefault.PantKneeLen = CInt(.Item("PantsKnee"))
          If Not System.DBNull.Value.Equals(.Item("PantsKneeHem")) Then udtDefault.PantKneeHem = CDbl(.Item("PantsKneeHem"))
          If Not System.DBNull.Value.Equals(.Item("PantsShorts")) Then udtDefault.PantShortsLen = CInt(.Item("PantsShorts"))
          If Not System.DBNull.Value.Equals(.Item("PantsShortsHem")) Then udtDefault.PantShortsHem = CDbl(.Item("PantsShortsHem"))

        End With
      End If

      ' Now set the values that are not coming out of the DB
      ' Always set the number of darts to 1, they get altered throughout the program
      udtDefault.NumFWaistDarts = 1
      ' The front dart count above and this back dart count are both reset to 1 on every call,
      ' whether or not a temp row was found.
      udtDefault.NumBWaistDarts = 1
      ' Set lowest waist to the waist circumference
      udtDefault.LowWaist = udtMeas.WaistCir

      ' LowWaist is copied from udtMeas.WaistCir, so the measurements must be loaded before this
      ' method runs. Both the dart counts and LowWaist are set before SetNewGlobals runs.
      If gbLoadStyle = False Then
        SetNewGlobals()
      End If

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' The DataSet is disposed on every path, including after a conversion error partway through
      ' the row.
      ds.Dispose()
    End Try

  End Sub

  ' ********************************************************************************************
  '   Procedure:  SaveTempDesignDefaults
  '   Description: This procedure saves new global temp design defaults to the database
  '   Created: 11/29/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Sub SaveTempDesignDefaults()  ' Save new temp defaults to the database

    Dim cn As SqlCeConnection
    Dim cmd As SqlCeCommand
    Dim sSQL As String

    ' Mirrors SaveDesignDefaultsRecord for the fixed temp key. Each step uses its own connection.
    cn = New SqlCeConnection(gsLibStylesData)
    cmd = New SqlCeCommand

    Try
      ' Insert the styles into a design Table record.
      cmd.Connection = cn
      ' The connection must be open before ExecuteNonQuery, unlike the Fill calls in the loaders.
      cn.Open()

      ' Only the key columns are inserted, using the literal 'Temp Defaults' and garment type 0.
      ' The only variable part is the program flag.
      sSQL = "INSERT INTO Defaults(ChartName, GarmentType, ProgramFlag) VALUES ('Temp Defaults', 0, " & udtGlobal.ProgramFlag & ")"

      cmd.CommandText = sSQL
      ' This INSERT runs on every call. CheckforTempDesignDefaultsRecord reports whether a temp
      ' row with this key already exists.
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' The call to UpdateTempDesignDefaults follows outside the Try block, so it runs even if the
      ' insert threw.
      cn.Close()
    End Try

    ' Now put the values into the database.
    UpdateTempDesignDefaults()

  End Sub

  ' ********************************************************************************************
  '   Procedure:				UpdateTempDesignDefaults
  '   Description:			This procedure updates the global temp design defaults table
  '   Created:				11/29/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Sub UpdateTempDesignDefaults()

    ' Same column list, rounding and InvariantCulture formatting as UpdateDesignDefaultsRecord,
    ' but aimed at the temp key.
    Dim cn As New SqlCeConnection(gsLibStylesData)
    Dim cmd As New SqlCeCommand
    Dim sSQL As String

    Try
      ' The command and connection are paired before Open, so an Open failure still reaches the
      ' Catch and the Finally.
      cmd.Connection = cn
      cn.Open()

      ' Update the values in the table.
      sSQL = "UPDATE Defaults" &
             " SET Seams = " & Math.Round(udtDefault.SeamAll, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Facing = " & Math.Round(udtDefault.FacingWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Hem = " & Math.Round(udtDefault.HemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveHemWidth = " & Math.Round(udtDefault.SleeveHemWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowDepth = " & Math.Round(udtDefault.SleeveElbowDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowCir = " & Math.Round(udtDefault.SleeveElbowCir, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveFlare = " & Math.Round(CDec(udtDefault.SleeveFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffWidth = " & Math.Round(udtDefault.SleeveCuffWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCuffLength = " & Math.Round(udtDefault.SleeveCuffLength, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveCapHeight = " & Math.Round(udtDefault.SleeveCapHeight, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveGathers = " & Math.Round(udtDefault.SleeveGathers, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CollarWidth = " & Math.Round(udtDefault.CollarWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", WaistbandWidth = " & Math.Round(udtDefault.WaistbandWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeDepth = " & Math.Round(udtDefault.KneeDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", KneeWidth = " & Math.Round(udtDefault.KneeWidth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantFlare = " & Math.Round(CDec(udtDefault.PantFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantHemCir = " & Math.Round(CDec(udtDefault.PantHemCir), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantCrotchCut = " & Math.Round(CDec(udtDefault.PantCrotchCut), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", HemFlare = " & Math.Round(CDec(udtDefault.HemFlare), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CfExtension = " & Math.Round(udtDefault.CfExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", CbExtension = " & Math.Round(udtDefault.CbExtension, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PktOpen = " & Math.Round(udtDefault.PktOpen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PktDepth = " & Math.Round(udtDefault.PktDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PktBag = " & Math.Round(udtDefault.BagDepth, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathShortLen = " & Math.Round(CDec(udtDefault.ShirtShortLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathMiniLen = " & Math.Round(CDec(udtDefault.ShirtThighLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathKneeLen = " & Math.Round(CDec(udtDefault.ShirtKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathMidiLen = " & Math.Round(CDec(udtDefault.ShirtCalfLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathMaxiLen = " & Math.Round(CDec(udtDefault.ShirtAnkleLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathFloorLen = " & Math.Round(CDec(udtDefault.ShirtFloorLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SheathLengthOption = " & Math.Round(CDec(udtDefault.ShirtLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsAnkle = " & Math.Round(CDec(udtDefault.PantAnkleLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsAnkleHem = " & Math.Round(udtDefault.PantAnkleHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsBermuda = " & Math.Round(CDec(udtDefault.PantBermudaLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsBermudaHem = " & Math.Round(udtDefault.PantBermudaHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsCapri = " & Math.Round(CDec(udtDefault.PantCapriLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsCapriHem = " & Math.Round(udtDefault.PantCapriHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsKnee = " & Math.Round(CDec(udtDefault.PantKneeLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsKneeHem = " & Math.Round(udtDefault.PantKneeHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsShorts = " & Math.Round(CDec(udtDefault.PantShortsLen), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantsShortsHem = " & Math.Round(udtDefault.PantShortsHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", PantLengthOption = " & Math.Round(CDec(udtDefault.PantLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveShortLen = " & Math.Round(udtDefault.SleeveShortLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveShortHem = " & Math.Round(udtDefault.SleeveShortHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowLen = " & Math.Round(udtDefault.SleeveElbowLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveElbowHem = " & Math.Round(udtDefault.SleeveElbowHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveThreeQtrLen = " & Math.Round(udtDefault.SleeveThreeQtrLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveThreeQtrHem = " & Math.Round(udtDefault.SleeveThreeQtrHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveWristLen = " & Math.Round(udtDefault.SleeveWristLen, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveWristHem = " & Math.Round(udtDefault.SleeveWristHem, udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", SleeveLengthOption = " & Math.Round(CDec(udtDefault.SleeveLengthOption), udtGlobal.RoundUnits).ToString(CultureInfo.InvariantCulture) &
                ", Notes = @Notes" _
                & " WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

      ' The WHERE clause uses the same literals as the insert in SaveTempDesignDefaults. With no
      ' matching row, nothing is stored and no error is raised.
      cmd.CommandText = sSQL
      ' Notes is the only parameter here. A Nothing value is stored as an empty string.
      cmd.Parameters.AddWithValue("@Notes", If(udtDefault.Notes, String.Empty))
      ' Any rounding or formatting exception happens while the SQL text is being built, so it
      ' reaches the Catch before this statement runs.
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' Closing in Finally releases the connection on both the success path and the error path.
      cn.Close()
    End Try

  End Sub

  ' ********************************************************************************************
  '   Procedure:				DeleteDefaultsRecord
  '   Description:			This procedure deletes the current design defaults record
  '   Created:				12/27/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Sub DeleteDefaultsRecord()

    ' Removes the chart row selected by the current chart name, udtDefault.GarmentType and program
    ' flag. The temp row is not touched.
    Dim cn As New SqlCeConnection(gsLibStylesData)
    Dim cmd As New SqlCeCommand
    Dim sSQL As String

    Try
      cmd.Connection = cn
      cn.Open()

      ' Delete the record from the table.
      sSQL = "DELETE FROM Defaults WHERE ChartName = @ChartName AND GarmentType = " & udtDefault.GarmentType _
              & " AND ProgramFlag = " & udtGlobal.ProgramFlag

      ' The key matches the one used by SaveDesignDefaultsRecord, so the row removed is the one
      ' that a save with the same globals would have created.
      cmd.CommandText = sSQL
      ' A chart name of Nothing becomes an empty string, so this deletes rows whose ChartName is
      ' the empty string, not rows where it is NULL.
      cmd.Parameters.AddWithValue("@ChartName", If(udtMeas.ChartName, String.Empty))
      ' Every matching row is removed, duplicates included. If no row matches, nothing happens and
      ' no error is raised.
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' The connection is closed whether or not the DELETE succeeded.
      cn.Close()
    End Try


  End Sub

  ' ********************************************************************************************
  '   Procedure:  DeleteTempDefaultsRecord
  '   Description:This procedure deletes the current temp defaults record
  '   Created: 12/27/06
  '
  '   Change History:
  '     Date:     Programmer:   Reason:
  '
  ' **********************************************************************************
  Friend Sub DeleteTempDefaultsRecord()

    ' Removes the temp row for the current program flag. Chart rows are not touched.
    Dim cn As New SqlCeConnection(gsLibStylesData)
    Dim cmd As New SqlCeCommand
    Dim sSQL As String

    Try
      cmd.Connection = cn
      cn.Open()

      ' Delete the record from the table.
      sSQL = "DELETE FROM Defaults WHERE ChartName = 'Temp Defaults' AND GarmentType = 0 AND ProgramFlag = " & udtGlobal.ProgramFlag

      ' The key literals must stay the same as those in SaveTempDesignDefaults and
      ' LoadTempDefaultsRecord.
      cmd.CommandText = sSQL
      ' Deletes every temp row for this program flag. If none exists, the call does nothing.
      cmd.ExecuteNonQuery()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    Finally
      ' After this, CheckforTempDesignDefaultsRecord returns False until SaveTempDesignDefaults
      ' runs again.
      cn.Close()
    End Try

  End Sub

End Module
