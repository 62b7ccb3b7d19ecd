' Sets hover help on toolbar buttons, which are module-level items each checked for Nothing before
' use. SetToolTips gives each existing button a plain Hint. SetSuperToolTips turns Home and Charts
' into rich tooltips through CreateSuperTooltip and clears the plain Hint of most other buttons.
' CreateSuperTooltip styles the caption as an HTML title and gets the body text from
' GetTooltipItem by that caption. Because both setup methods write Hint, whichever of them runs
' last decides which plain hints remain.
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports System.Drawing
Module modSuperTips

    ''' <summary>
    ''' Replaces the button's tooltip with a SuperToolTip of three items: a coloured bold caption
    ''' above a centred rule, the body looked up for that caption, and a trailing line break.
    ''' </summary>
    Friend Sub CreateSuperTooltip(ByVal BarButton As BarButtonItem)

        Dim ColTitle As String = "#4CA2C7"
        Dim ColText As String = "#7E6156"
        Dim iSize As Integer = 9
        Dim strFontsize As String = "10"
        Dim strCaption As String
        Dim superTip1 As New SuperToolTip
        Dim InfoTooltip As New DevExpress.Utils.ToolTipItem
        Dim lineItem As String = "<br><p align=center>================</p>"
        Dim FirstLine As String
        Dim EmptyLine As String

        superTip1.MaxWidth = 300
        ' Enables the HTML-style tags used in both the title and the body text.
        superTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.True
        InfoTooltip.Font = New Font("Verdana", iSize, FontStyle.Regular)

        strCaption = BarButton.Caption

        ' InfoTooltip.Text is a property passed ByRef, so VB copies the built body back into it
        ' when GetTooltipItem returns.
        GetTooltipItem(strCaption, InfoTooltip.Text)

        FirstLine = "<font=Verdana><size=" & strFontsize & "><color=" & ColTitle & "><b>" & strCaption & "</b></color></size></font>"
        FirstLine = FirstLine & "<br><color=" & ColText & ">" & lineItem
        EmptyLine = "<br>"
        superTip1.Items.AddTitle(FirstLine)
        superTip1.Items.Add(InfoTooltip)
        ' A further item holding only a line break is added after the body.
        superTip1.Items.Add(EmptyLine)

        BarButton.SuperTip = superTip1

    End Sub
    ''' <summary>
    ''' The caption is matched as a whole string; one matching no case falls to Case Else, and the
    ''' body is just the two line breaks. For example, "Home" yields "&lt;br&gt;Return to the Home
    ''' screen." followed by CRLF and a closing "&lt;br&gt;".
    ''' </summary>
    Friend Sub GetTooltipItem(ByVal sHelpItem As String, ByRef sBodyText As String)

        ' *********************************************************************************************
        ' *** This method builds the tooltip body text for the given button caption                  ***
        ' *********************************************************************************************

        sBodyText = "<br>"

        Select Case sHelpItem
            Case "Home"
                sBodyText = sBodyText & "Return to the Home screen." & vbCrLf
            Case "Charts"
                sBodyText = sBodyText & "Opens the Measurement Chart screen." & vbCrLf
            Case "Help ()"
                sBodyText = sBodyText & "Help opens the program help screen." & vbCrLf
            ' Both captions share one body, so the same text appears whichever caption the button
            ' shows.
            Case "Break (BR)", "Scissors (BR)"
                sBodyText = sBodyText & "Scissors (BR) breaks one object into two objects." & vbCrLf
                sBodyText = sBodyText & "<br>"
                sBodyText = sBodyText & "<color=red><b>NOTE:</b></color> Scissors (BR) only works with <b>LINES</b> and <b>ARCS</b>." & vbCrLf

            Case Else
                ' do nothing
        End Select

        sBodyText = sBodyText & "<br>"

    End Sub
    ''' <summary>
    ''' Each button is tested for Nothing so a missing one is skipped rather than raising an error;
    ''' New, Open, Delete and Back are given an empty hint.
    ''' </summary>
    Friend Sub SetToolTips()

        ' *********************************************************************************************
        ' *** assign tooltips to all utility buttons                                                 ***
        ' *********************************************************************************************

        If tbHome IsNot Nothing Then tbHome.Hint = "Return to Home Screen"
        If tbCharts IsNot Nothing Then tbCharts.Hint = "Open Measurement Chart Screen"
        If tbDefaults IsNot Nothing Then tbDefaults.Hint = "Open Defaults Settings screen"
        If tbGuideSheet IsNot Nothing Then tbGuideSheet.Hint = "Open Guide Sheet screen"
        If tbFullScreen IsNot Nothing Then tbFullScreen.Hint = "Open Full Screen mode"
        If tbSloper IsNot Nothing Then tbSloper.Hint = "Show/Hide Fit Garment Overlay"
        If tbZoomAll IsNot Nothing Then tbZoomAll.Hint = "Zoom All"
        If tbZoomWin IsNot Nothing Then tbZoomWin.Hint = "Zoom Window"
        If tbEase IsNot Nothing Then tbEase.Hint = "Open Ease Chart"
        If tbDecimal IsNot Nothing Then tbDecimal.Hint = "Open Decimal Chart"
        If tbSave IsNot Nothing Then tbSave.Hint = "Save Style"
        If tbPrint IsNot Nothing Then tbPrint.Hint = "Print Style"
        If tbHelp IsNot Nothing Then tbHelp.Hint = "Open Help Center"
        If tbCalc IsNot Nothing Then tbCalc.Hint = "Display Calculator"
        If chkSort IsNot Nothing Then chkSort.Hint = "Sort styles alphabetically"
        If tbReset IsNot Nothing Then tbReset.Hint = "Reset Designer Style Options"
        If tbNew IsNot Nothing Then tbNew.Hint = ""
        If tbOpen IsNot Nothing Then tbOpen.Hint = ""
        If tbDelete IsNot Nothing Then tbDelete.Hint = ""
        If tbEditor IsNot Nothing Then tbEditor.Hint = "Open Summary Editor"
        If tbNotes IsNot Nothing Then tbNotes.Hint = "Open Notes screen"
        If tbSend IsNot Nothing Then tbSend.Hint = "Send eMail"
        If tbDone IsNot Nothing Then tbDone.Hint = "Return to Home screen"
        If tbDraft IsNot Nothing Then tbDraft.Hint = "Draft Patterns"
        If tbPreview IsNot Nothing Then tbPreview.Hint = "Preview Patterns"
        If tbBack IsNot Nothing Then tbBack.Hint = ""
        If tbPrevious IsNot Nothing Then tbPrevious.Hint = "Previous Style Option"
        If tbNext IsNot Nothing Then tbNext.Hint = "Next Style Option"


    End Sub
    Friend Sub SetSuperToolTips()

        ' Only Home and Charts get rich tooltips; their captions must match a case in
        ' GetTooltipItem to receive body text.
        If tbHome IsNot Nothing Then CreateSuperTooltip(tbHome)
        If tbCharts IsNot Nothing Then CreateSuperTooltip(tbCharts)
        ' The remaining listed buttons lose their plain hint, except Reset, which gets the same
        ' text SetToolTips gives it; buttons such as Sloper, Editor and Next are left unchanged.
        If tbDefaults IsNot Nothing Then tbDefaults.Hint = ""
        If tbGuideSheet IsNot Nothing Then tbGuideSheet.Hint = ""
        If tbFullScreen IsNot Nothing Then tbFullScreen.Hint = ""
        If tbZoomAll IsNot Nothing Then tbZoomAll.Hint = ""
        If tbZoomWin IsNot Nothing Then tbZoomWin.Hint = ""
        If tbEase IsNot Nothing Then tbEase.Hint = ""
        If tbDecimal IsNot Nothing Then tbDecimal.Hint = ""
        If tbSave IsNot Nothing Then tbSave.Hint = ""
        If tbPrint IsNot Nothing Then tbPrint.Hint = ""
        If tbHelp IsNot Nothing Then tbHelp.Hint = ""
        If tbCalc IsNot Nothing Then tbCalc.Hint = ""
        If chkSort IsNot Nothing Then chkSort.Hint = ""
        If tbReset IsNot Nothing Then tbReset.Hint = "Reset Designer Style Options"

    End Sub

End Module
