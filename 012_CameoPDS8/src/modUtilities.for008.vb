' modUtilities routines of modUtilities.vb that 008 also compiles (linked).
Partial Module modUtilities

    ''' <summary>
    ''' Snaps a value whose decimal text contains an eighth, quarter or half to that step, and
    ''' rounds any other value to udtGlobal.RoundUnits places. On error, GeneralError runs and 0 is
    ''' returned.
    ''' </summary>
    Friend Function RoundNum(ByVal number As Double) As Double
        Try
            Dim divisor As Integer
            Dim tmp As Double
            ' Matching is on the current culture's text of the number, so any substring hit
            ' counts: 1.255 contains ".25" and gets divisor 4.
            If InStr(number.ToString, ".125", CompareMethod.Text) > 0 Then
                divisor = 8
            ElseIf InStr(number.ToString, ".25", CompareMethod.Text) > 0 Then
                divisor = 4
            ElseIf InStr(number.ToString, ".375", CompareMethod.Text) > 0 Then
                divisor = 8
            ElseIf InStr(number.ToString, ".5", CompareMethod.Text) > 0 Then
                divisor = 2
            ElseIf InStr(number.ToString, ".625", CompareMethod.Text) > 0 Then
                divisor = 8
            ElseIf InStr(number.ToString, ".75", CompareMethod.Text) > 0 Then
                divisor = 4
            ElseIf InStr(number.ToString, ".875", CompareMethod.Text) > 0 Then
                divisor = 8
            Else
                tmp = Math.Round(number, udtGlobal.RoundUnits)
                Return tmp
            End If

            ' Continuing 1.255: 1.255 × 4 = 5.02, which rounds to 5, and 5 / 4 returns 1.25.
            tmp = Math.Round(number * divisor, MidpointRounding.ToEven)
            RoundNum = tmp / divisor
        Catch ex As Exception
            Dim activeMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(activeMethodName, ex)
        End Try
    End Function

End Module
