Imports System.IO

''' <summary>
''' Picks the pattern drawing for a style that has no pattern sheet yet: lists the base patterns
''' (Styles\Patterns\Base\body type), copies the chosen one to the style's own pattern file
''' (style number plus the base extension) and opens frmPatternInfo on it. Back returns to the
''' pattern set-up screen.
''' </summary>
Public Class frmPatternSelect
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lstPatterns As ListBox
    Friend WithEvents btnSelect As Button
    Friend WithEvents btnBack As Button

    Public Sub New()
        Text = "Select Pattern"
        ClientSize = New Size(360, 400)
        Dim lblInfo As New Label With {.Location = New Point(12, 9), .AutoSize = True}
        lblInfo.Text = "Select the pattern for the style:"
        lstPatterns = New ListBox With {.Location = New Point(12, 32), .Size = New Size(336, 310)}
        btnSelect = New Button With {.Text = "Select", .Location = New Point(152, 355), .Width = 95}
        btnBack = New Button With {.Text = "Back", .Location = New Point(253, 355), .Width = 95}
        Controls.AddRange({lblInfo, lstPatterns, btnSelect, btnBack})
    End Sub

    Private Sub frmPatternSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name
            lblInfoText()
            lstPatterns.Items.Clear()
            For Each sName As String In GetBasePatterns()
                lstPatterns.Items.Add(sName)
            Next
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub lblInfoText()
        Text = "Select Pattern - " & udtStyle.StyleNum
    End Sub

    ''' <summary>The base pattern names (without extension) of the current body type.</summary>
    Friend Shared Function GetBasePatterns() As List(Of String)
        Dim lst As New List(Of String)
        udtGlobal.PatternType = PatternTypeNum.Base
        GetPatternFilePath()
        Dim sFolder As String = Path.GetFullPath(gsFilePath)
        If Directory.Exists(sFolder) Then
            For Each sFile As String In Directory.GetFiles(sFolder, "*" & gsFileExt)
                lst.Add(Path.GetFileNameWithoutExtension(sFile))
            Next
        End If
        lst.Sort()
        Return lst
    End Function

    ''' <summary>Copies base pattern sPattern to the style's pattern file; False if it is missing.</summary>
    Friend Shared Function CopyPatternToStyle(sPattern As String, sStyleNum As String) As Boolean
        udtGlobal.PatternType = PatternTypeNum.Base
        GetPatternFilePath()
        Dim sSource As String = Path.GetFullPath(gsFilePath & sPattern & gsFileExt)
        Dim sTarget As String = Path.GetFullPath(gsFilePath & sStyleNum & gsFileExt)
        If Not File.Exists(sSource) Then Return False
        If Not String.Equals(sSource, sTarget, StringComparison.OrdinalIgnoreCase) Then File.Copy(sSource, sTarget, True)
        Return True
    End Function

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Try
            If lstPatterns.SelectedIndex < 0 Then
                CustomBox("Please select the pattern for the style.", 1)
                Exit Sub
            End If
            If Not CopyPatternToStyle(lstPatterns.Text, udtStyle.StyleNum) Then
                CustomBox("The pattern file " & lstPatterns.Text & " was not found.", 1)
                Exit Sub
            End If
            Me.Dispose()
            frmPatternInfo.MdiParent = frmMain
            frmPatternInfo.Show()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Dispose()
        gsFormFlag = "frmPatterns"
        ShowForm()
    End Sub

End Class
