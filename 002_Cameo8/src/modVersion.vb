Imports System.IO
Imports System.Net

Module modVersion
    Dim sMsg As String

    ''' <summary>
    ''' Returns True only when the downloaded version is higher; any failure ends in the Catch and
    ''' the function returns False, the default for Boolean.
    ''' </summary>
    Friend Function CheckForUpdate() As Boolean
        ' download file from internet, find the version string
        ' check it against the current version
        ' If the web version is higher return true

        Dim Link As String
        Dim CurrVersion As Integer
        Dim WebVersion As Integer
        Dim Count As Integer
        Dim LocalPath As String

        ' set the URL to where the remote file resides
        Link = GetVersionLink()
        LocalPath = gsSystemPath & "/version.txt"

        Try
            Dim Request As HttpWebRequest = WebRequest.Create(Link.ToString)
            Using response As HttpWebResponse = Request.GetResponse()

            ' open the stream from the response
            Using stream As Stream = response.GetResponseStream()

            ' Create a array of bytes used as a buffer
            Dim bytes() As Byte = New Byte(((4 * 25000))) {}
            Dim total As Integer = bytes.Length

            ' read all available bytes into the buffer
            While total > 0
                ' Read can return fewer bytes than asked for; the loop keeps appending at Count
                ' until the stream reports 0 or the buffer is full.
                Dim read As Integer = stream.Read(bytes, Count, total)
                If read = 0 Then Exit While
                Count += read
                total -= read
            End While

            ' Write the buffer value to file
            Using fstream As FileStream = New FileStream(LocalPath, FileMode.Create, FileAccess.Write)
            fstream.Write(bytes, 0, Count)

            ' close the streams and web responses
            stream.Close()
            fstream.Close()
            End Using
            End Using
            End Using

            ' Get Version from file and compare against current version
            ' Read the version out of the text file 'Version.txt
            Using rStream As StreamReader = New StreamReader(LocalPath)

            WebVersion = rStream.ReadToEnd().Replace(".", "").Substring(0, 4)
            rStream.Close()
            End Using

            CurrVersion = Left(Application.ProductVersion.Replace(".", ""), 4)

            ' if web version higher
            If WebVersion > CurrVersion Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' When InstrCount finds this phrase in the exception text the user gets an
            ' internet-connection message; any other error is logged without a dialog.
            sMsg = "The remote name could not be resolved"   ' normal error
            If (InstrCount(ex.ToString, sMsg) > 0) Then
                sMsg = "This program requires an active internet connection. An active internet connection could not be found."
                Call CustomBox(sMsg, 1)
            Else
                Dim MethodName As String = Reflection.MethodInfo.GetCurrentMethod().Name
                Call GeneralErrorNoDialog(MethodName, ex)
            End If
        End Try
    End Function

End Module
