Imports System.Data.SqlServerCe

''' <summary>
''' How far each tagged point moves for the client being altered. A tag names a place on the body;
''' its position, X out from the centre line and Y up from the waist, is worked out from a chart's
''' fitting values (the Get*BaseValues and Get*ClientValues routines, whose names are the ones the
''' libraries draft their slopers from: FSw and FShHt the shoulder, FShRise and Ff the neck point,
''' Depth the chest line, a quarter of each circumference the side). A tag's move is the client's
''' position less the base size's (ClientX - BaseX, ClientY - BaseY). Each tag has two rules, odd for
''' the right side of the body and even for the left, whose X moves are opposite: a left piece runs
''' out to -X from its centre, as the libraries draft theirs. The moves are the client's MTFClients
''' rows (Rules, Name, XY, Coordinate in the chart's units), the rows GetRule1 reads; AlterPattern
''' reads them as XCoor(rule) and YCoor(rule). Rule 0 moves nothing.
''' </summary>
Module modAlterMovements

    Friend ReadOnly Tags() As String = {"Center Waist", "Side Waist", "Underarm", "Center Chest", "Bust Point", "Front Shoulder", "Neck Point", "Center Front Neck", "Back Shoulder", "Center Back Neck", "Side Hip", "Center Hip", "Side Knee", "Center Knee", "Side Hem", "Center Hem", "Bicep", "Wrist"}

    ''' <summary>The rule of Tags(k) on a body side (1 left, otherwise right).</summary>
    Friend Function TagRule(ByVal k As Integer, ByVal iSide As Integer) As Integer
        Return 2 * k + If(iSide = 1, 2, 1)
    End Function

    ''' <summary>
    ''' The tags' positions from the client's chart (ClientValues) or the base size's (BaseValues).
    ''' The children's routine takes the front slope from its caller: the chart's shoulder slope.
    ''' </summary>
    Private Sub GetTagPositions(ByVal bClient As Boolean, ByRef dX() As Double, ByRef dY() As Double)
        Dim Cf, FWidth, ShLth, Chest, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, Neck, Waist, Outseam, Hip, HipDepth, KneeDepth, Crotch, ShWrist, Bicep, Wrist, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength As Double
        Dim FSlope As Double = If(bClient, ClientValues(mBSlope), BaseValues(mBSlope))
        Select Case udtGlobal.BodyType
            Case BodyTypeNum.Men
                If bClient Then GetMenClientValues(Cf, FWidth, FSlope, ShLth, Chest, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, Neck, Waist, Outseam, Hip, HipDepth, KneeDepth, Crotch, ShWrist, Bicep, Wrist, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength) _
                    Else GetMenBaseValues(Cf, FWidth, FSlope, ShLth, Chest, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, Neck, Waist, Outseam, Hip, HipDepth, KneeDepth, Crotch, ShWrist, Bicep, Wrist, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
            Case BodyTypeNum.Children
                If bClient Then GetChildrenClientValues(Cf, FWidth, FSlope, ShLth, Chest, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, Neck, Waist, Outseam, Hip, HipDepth, KneeDepth, Crotch, ShWrist, Bicep, Wrist, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength) _
                    Else GetChildrenBaseValues(Cf, FWidth, FSlope, ShLth, Chest, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, Neck, Waist, Outseam, Hip, HipDepth, KneeDepth, Crotch, ShWrist, Bicep, Wrist, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
            Case Else
                If bClient Then GetWomenClientValues(Cf, FWidth, FSlope, ShLth, Chest, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, Neck, Waist, Outseam, Hip, HipDepth, KneeDepth, Crotch, ShWrist, Bicep, Wrist, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength) _
                    Else GetWomenBaseValues(Cf, FWidth, FSlope, ShLth, Chest, Underbust, BustDepth, BustApex, Cb, BWidth, BSlope, Neck, Waist, Outseam, Hip, HipDepth, KneeDepth, Crotch, ShWrist, Bicep, Wrist, FShHt, BShHt, Ff, FSw, FShRise, Depth, CbWaist, CrotchLength)
        End Select
        dX = {0, Waist / 4, Chest / 4, 0, BustApex, FSw, FShRise, 0, BWidth / 2, 0, Hip / 4, 0, Hip / 4, 0, Hip / 4, 0, Bicep / 2, Wrist / 2}
        dY = {0, 0, Depth, Depth, Ff - BustDepth, FShHt, Ff, Cf, BShHt, Cb, -HipDepth, -HipDepth, -KneeDepth, -KneeDepth, -Outseam, -Outseam, 0, -ShWrist}
    End Sub

    ''' <summary>
    ''' Writes the client's moves (the client's chart less the base size's, both loaded by
    ''' StartAlterations) as its MTFClients rows and reads them into XCoor and YCoor.
    ''' </summary>
    Friend Sub LoadAlterMovements()
        Dim dbConnection As New SqlCeConnection(gsStylesData)
        Dim dt As New DataTable
        Try
            GetTagPositions(True, ClientX, ClientY)
            GetTagPositions(False, BaseX, BaseY)
            Dim sName As String = If(gsClientNames(giClientCounter), "")
            dbConnection.Open()
            Dim cmd As New SqlCeCommand("DELETE FROM MTFClients WHERE Name = @Name", dbConnection)
            cmd.Parameters.AddWithValue("@Name", sName)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO MTFClients (Rules, Name, XY, Coordinate) VALUES (@Rules, @Name, @XY, @Coordinate)"
            Dim AddMove = Sub(iRule As Integer, sXY As String, dMove As Double)
                              cmd.Parameters.Clear()
                              cmd.Parameters.AddWithValue("@Rules", iRule)
                              cmd.Parameters.AddWithValue("@Name", sName)
                              cmd.Parameters.AddWithValue("@XY", sXY)
                              cmd.Parameters.AddWithValue("@Coordinate", dMove * udtGlobal.dUnits)
                              cmd.ExecuteNonQuery()
                          End Sub
            For k As Integer = 0 To Tags.Length - 1
                For iSide As Integer = 0 To 1
                    AddMove(TagRule(k, iSide), "X", (ClientX(k) - BaseX(k)) * If(iSide = 1, -1, 1))
                    AddMove(TagRule(k, iSide), "Y", ClientY(k) - BaseY(k))
                Next
            Next

            Dim Adapter As New SqlCeDataAdapter("SELECT * FROM MTFClients WHERE Name = @Name", dbConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("@Name", sName)
            Adapter.Fill(dt)

            Dim iMaxRule As Integer = 20
            For Each row As DataRow In dt.Rows
                If Not IsDBNull(row("Rules")) Then iMaxRule = Math.Max(iMaxRule, CInt(row("Rules")))
            Next
            ReDim XCoor(iMaxRule)
            ReDim YCoor(iMaxRule)

            For Each row As DataRow In dt.Rows
                If IsDBNull(row("Rules")) OrElse IsDBNull(row("XY")) OrElse IsDBNull(row("Coordinate")) Then Continue For
                Select Case CStr(row("XY"))
                    Case "X"
                        XCoor(CInt(row("Rules"))) = CDbl(row("Coordinate")) / udtGlobal.dUnits
                    Case "Y"
                        YCoor(CInt(row("Rules"))) = CDbl(row("Coordinate")) / udtGlobal.dUnits
                End Select
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
            dbConnection.Dispose()
        End Try
    End Sub

End Module
