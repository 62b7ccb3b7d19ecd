Imports System.Data.SqlServerCe

''' <summary>
''' The lists the setup screens (frmAlterSetup, frmTagsSetup, frmEditSetup) share: the styles of
''' the Styles table in tvStyles and the measurement charts of the Charts table.
''' </summary>
Module modSetupLists

    Friend ReadOnly BodyTypeNames() As String = {"All", "Women", "Men", "Children"}

    ''' <summary>
    ''' Fills tv with the styles whose body type matches cboShowBodyType (index 0 all, otherwise the
    ''' BodyTypes value + 1). With bTagged only styles whose tags are saved (TagsDone above 0; a new
    ''' style has -1, an untagged one 0) are listed.
    ''' Each node's Tag is the style number and its Name the style's body type.
    ''' </summary>
    Friend Sub LoadStylesTree(ByVal tv As TreeView, ByVal cboBody As DevExpress.XtraEditors.ComboBoxEdit, ByVal bTagged As Boolean)
        Dim dbConnection As New SqlCeConnection(gsStylesData)
        Dim dt As New DataTable
        Try
            tv.Nodes.Clear()
            Dim sSQL As String = "SELECT * FROM Styles ORDER BY StyleNum"
            Dim Adapter As New SqlCeDataAdapter(sSQL, dbConnection)
            Adapter.Fill(dt)
            Dim iBody As Integer = -1
            If cboBody IsNot Nothing AndAlso cboBody.SelectedIndex > 0 Then iBody = cboBody.SelectedIndex - 1
            For Each row As DataRow In dt.Rows
                If IsDBNull(row("StyleNum")) Then Continue For
                If iBody >= 0 AndAlso Not IsDBNull(row("BodyType")) AndAlso CInt(row("BodyType")) <> iBody Then Continue For
                If bTagged AndAlso (IsDBNull(row("TagsDone")) OrElse CInt(row("TagsDone")) <= 0) Then Continue For
                Dim Node As TreeNode = tv.Nodes.Add(If(IsDBNull(row("BodyType")), "0", CStr(row("BodyType"))), CStr(row("StyleNum")))
                Node.Tag = CStr(row("StyleNum"))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
            dbConnection.Dispose()
        End Try
    End Sub

    ''' <summary>The active charts of a chart type (1 client, 2 base size) in the current units.</summary>
    Friend Function GetChartNames(ByVal iChartType As Integer) As List(Of String)
        Dim names As New List(Of String)
        Dim dbConnection As New SqlCeConnection(gsStylesData)
        Dim dt As New DataTable
        Try
            Dim Adapter As New SqlCeDataAdapter("SELECT * FROM Charts WHERE ChartType = @ChartType ORDER BY ChartName", dbConnection)
            Adapter.SelectCommand.Parameters.AddWithValue("@ChartType", iChartType)
            Adapter.Fill(dt)
            For Each row As DataRow In dt.Rows
                If IsDBNull(row("ChartName")) Then Continue For
                If Not IsDBNull(row("ChartActive")) AndAlso CBool(row("ChartActive")) = False Then Continue For
                names.Add(CStr(row("ChartName")))
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            dt.Dispose()
            dbConnection.Dispose()
        End Try
        Return names
    End Function

    Friend Sub FillBodyTypeCombo(ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit)
        cbo.Properties.Items.Clear()
        cbo.Properties.Items.AddRange(BodyTypeNames)
        cbo.SelectedIndex = 0
    End Sub

End Module
