''' <summary>
''' 007's Tops and Dresses screens are 005's frmBlouses and frmDresses (linked), whose front closure buttons are
''' tagged with 005's numbers. 007's front closures (modClosureNavigation,
''' DrawFrontClosure) are No Closure 0, Front Zipper 2, Single Breasted 3, Double Breasted 4, Button Placket 5,
''' Side Zipper 6 and Hidden Placket 8; UClosureBtns(n) is the button optClosure&lt;n&gt;, so each of these takes
''' the place and caption 005 gives the same closure (005's 1 and 7 go); the screens' own handler (SetStyleFromControl)
''' takes the button's number. Both screens call this after their own Load has drafted the new style (frm*.FENTEVEX.vb).
''' </summary>
Module modKnitScreens
    Friend ReadOnly i005() As Integer = {1, 2, 8, 7, 3, 5, 0}
    Friend ReadOnly i007() As Integer = {3, 4, 5, 8, 2, 6, 0}

    Friend Sub SetKnitScreenOptions()
        Dim rcRows() As Rectangle = i005.Select(Function(i) UClosureBtns(i).Bounds).ToArray()
        Dim sRows() As String = i005.Select(Function(i) UClosureBtns(i).Text).ToArray()
        Dim grp As Control = UClosureBtns(0).Parent
        UClosureBtns(1).Visible = False
        UClosureBtns(7).Visible = False
        ' 005's own front dart buttons 14 and 15 (Asymmetric, Intersecting): 007 draws no such darts
        For Each sName In {"optFDarts14", "optFDarts15"}
            grp.FindForm().Controls.Find(sName, True)(0).Visible = False
        Next
        For i As Integer = 0 To i007.Length - 1
            With UClosureBtns(i007(i))
                .Parent = grp
                .Bounds = rcRows(i)
                .Text = sRows(i)
                .Visible = True
            End With
        Next
        ' The dart buttons (005's captions, or none for those AddKnitControls adds) take the names of the darts
        ' 007's drafting draws for their numbers, which it shares with 013's women's dart buttons; the torso dart
        ' buttons 2-4 the count they draw
        Dim sFDarts() As String = {"No Darts", "Side", "French", "Waist", "Shoulder", "Armscye", "Neckline", "Center Front",
            "Shoulder Princess", "Armscye Princess", "Panel Styleline", "Blouson", "Neckline Princess", "Princess Panel"}
        Dim sBDarts() As String = {"No Darts", "Shoulder", "Neckline", "Armscye", "Center Back"}
        For i As Integer = 0 To sFDarts.Length - 1
            If UFDartBtns(i) IsNot Nothing Then UFDartBtns(i).Text = sFDarts(i)
        Next
        For i As Integer = 0 To sBDarts.Length - 1
            UBDartBtns(i).Text = sBDarts(i)
        Next
        For i As Integer = 2 To 4
            FTorsoDartBtns(i).Text = i & " Darts"
            BTorsoDartBtns(i).Text = i & " Darts"
        Next
        ' ResetStructures gives a new style 005's Single Breasted (1)
        If udtStyle.UClosure = 1 Then
            TakeKnitSingleBreasted()
            SetStyleFromControl(UClosureBtns(3))
        End If
    End Sub

    ''' <summary>005's Single Breasted (1) is 007's 3, the lower closure ResetStructures gives too.</summary>
    Private Sub TakeKnitSingleBreasted()
        If udtStyle.UClosure <> 1 Then Return
        udtStyle.UClosure = 3
        If udtStyle.LClosure = 1 Then udtStyle.LClosure = 3
        UClosureBtns(3).Checked = True
    End Sub
End Module

''' <summary>005's ResetFrontClosureOption (linked) writes its rules in 005's closure numbers: 007's closure goes to them
''' before the rules and back to 007's after, the number of the button SetKnitScreenOptions puts in 005's place.</summary>
Partial Module modResetComponentOptions
    Private Sub TakePartClosureNumbers(bToRules As Boolean)
        Dim i As Integer = Array.IndexOf(If(bToRules, i007, i005), udtStyle.UClosure)
        If i >= 0 Then udtStyle.UClosure = If(bToRules, i005, i007)(i)
    End Sub
End Module

''' <summary>So does 005's FinishFrontSeamAllowances (linked), for the allowance at the foot of the centre front.</summary>
Partial Module modMarkings
    Private Sub TakePartClosureNumbers(bToRules As Boolean)
        Dim i As Integer = Array.IndexOf(If(bToRules, i007, i005), udtStyle.UClosure)
        If i >= 0 Then udtStyle.UClosure = If(bToRules, i005, i007)(i)
    End Sub
End Module
