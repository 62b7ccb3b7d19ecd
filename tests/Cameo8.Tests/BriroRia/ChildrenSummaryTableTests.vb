Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>The summary's settings tables: each starts on its first row and keeps every row it writes.</summary>
    <Collection("BriroRia")>
    Public Class ChildrenSummaryTableTests

        ''' <summary>The label of each row of the document's last table.</summary>
        Private Shared Function Labels(server As DevExpress.XtraRichEdit.RichEditDocumentServer) As List(Of String)
            Dim t = server.Document.Tables(server.Document.Tables.Count - 1)
            Dim lst As New List(Of String)
            For i As Integer = 0 To t.Rows.Count - 1
                lst.Add(server.Document.GetText(t.Rows(i).Cells(0).Range).Trim())
            Next
            Return lst
        End Function

        ''' <summary>
        ''' A cuffed sleeve with no underarm, hem or elbow rows (style 4) shows Cap Ease on the first row and the cuff
        ''' after it; a banded collar 16 its band rows, then the centre back and front; a yoke without depths its gathers.
        ''' </summary>
        <Fact>
        Public Sub SettingsTables_StartOnTheFirstRowAndKeepEachRow()
            ChildrenStart.Start()
            Dim oldDoc = doc
            Dim oldStyle = udtStyle
            Dim oldSetting = udtSetting
            Try
                Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
                    doc = server.Document
                    udtStyle.SleeveStyle = 4
                    udtStyle.SleeveCuff = 1
                    udtStyle.SleeveSeam = 1
                    udtStyle.SleeveHemShape = 1
                    udtStyle.SleeveDetachable = False
                    udtStyle.SleeveGusset = False
                    udtSetting.SleeveCapHeight = 0
                    SleeveSettingsTable()
                    Assert.Equal({"Cap Ease:", "Cuff Width:", "Cuff Length:"}, Labels(server))
                    udtStyle.CollarStyle = 16
                    udtStyle.CollarBand = True
                    CollarSettingsTable()
                    Assert.Equal({"Collar Band Width:", "Collar Band Height:", "Width at Center Back:", "Height at Center Front:"}, Labels(server))
                    udtStyle.FYoke = False
                    udtStyle.BYoke = False
                    YokeSettingsTable()
                    Assert.Equal({"Yoke Gathers:"}, Labels(server))
                End Using
            Finally
                udtStyle = oldStyle
                udtSetting = oldSetting
                doc = oldDoc
            End Try
        End Sub

        ''' <summary>A belted Peplum's details table gives the belt width the belt is drafted to (2), not the kick pleat height (7).</summary>
        <Fact>
        Public Sub DetailsTable_ABeltedPeplumsBeltWidthRowShowsTheBeltWidth()
            ChildrenStart.Start()
            Dim oldDoc = doc
            Dim oldStyle = udtStyle
            Dim oldText = udtStyleText
            Dim oldSetting = udtSetting
            Try
                Using server As New DevExpress.XtraRichEdit.RichEditDocumentServer()
                    doc = server.Document
                    udtStyleText.UStyle = "Peplum"
                    udtStyle.BeltedFront = True
                    udtSetting.BeltWidth = 2
                    udtSetting.KickPleatHeight = 7
                    DetailsTable()
                    Dim t = server.Document.Tables(server.Document.Tables.Count - 1)
                    Dim sWidth As String = Nothing
                    For i As Integer = 0 To t.Rows.Count - 1
                        If server.Document.GetText(t.Rows(i).Cells(0).Range).Trim() = "Belt Width:" Then sWidth = server.Document.GetText(t.Rows(i).Cells(1).Range).Trim()
                    Next
                    Assert.Equal(RoundNum(2 * udtGlobal.dUnits).ToString, sWidth)
                End Using
            Finally
                udtStyle = oldStyle
                udtStyleText = oldText
                udtSetting = oldSetting
                doc = oldDoc
            End Try
        End Sub

    End Class

End Namespace
