''' <summary>
''' 012's open from its home screen (frmWelcome's Recent Files sets udtGlobal.OpenPDSFromWelcome):
''' the chosen file's full path goes to frmPatterns, whose load opens it, and the drafting screen
''' opens as Design and Edit opens it. From the drafting screen 005's OpenFile merges as before.
''' </summary>
Partial Public Class frmOpen
    Private Sub OpenFromWelcome(ByVal sFullName As String, ByRef bOpened As Boolean)
        If Not udtGlobal.OpenPDSFromWelcome Then Exit Sub
        bOpened = True
        udtGlobal.OpenStyleName = sFullName
        Me.Dispose()
        frmWelcome.btnCreate.PerformClick()
    End Sub
End Class
