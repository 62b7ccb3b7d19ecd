''' <summary>
''' Named integer codes and prebuilt HTML divider strings shared across the program. The Integer
''' constants fall into separate numbered sets: reminder options, welcome sections, message box
''' styles and results, figure groups, drawing element types and measurement identifiers. Values
''' repeat between sets, so a code means something only together with the set it belongs to. The
''' divider strings are HTML div elements whose class attribute selects a colored dashed style, with
''' Chr(34) supplying the quotation marks.
''' </summary>
Module modConstants

#Region "Option Constants"

    ''' <summary>
    ''' Reminder option codes run from 1 to 6, while the welcome section codes below start at 0.
    ''' </summary>
    Friend Const remCheckUpdates As Integer = 1
    Friend Const remBackUp As Integer = 2
    Friend Const remTakeMeas As Integer = 3
    Friend Const remSeams As Integer = 4
    Friend Const remPrintMarks As Integer = 5
    Friend Const remPrintPDF As Integer = 6

    Friend Const welStyleMgr As Integer = 0
    Friend Const welPatternMgr As Integer = 1
    Friend Const welLibraries As Integer = 2
    Friend Const welSystemTools As Integer = 3
    Friend Const welClients As Integer = 4
    Friend Const welCommunity As Integer = 5

    ''' <summary>
    ''' Style codes for message routines; the literal 1 that lnkUpdate_Click passes to CustomBox
    ''' equals MsgBoxOk.
    ''' </summary>
    Friend Const MsgBoxOk As Integer = 1
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3

    ''' <summary>
    ''' Result codes that reuse the style numbers: MsgYes is 2 like MsgBoxYesNo, and MsgNo is 1 like
    ''' MsgBoxOk. Compare a result only against these two.
    ''' </summary>
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1

    Friend Const figWomen As Integer = 0
    Friend Const figMen As Integer = 1
    Friend Const figChildren As Integer = 2

#End Region

#Region "Drawing Element Types"

    ''' <summary>
    ''' Drawing element type codes, numbered 1 to 7 without gaps.
    ''' </summary>
    Friend Const modBasePatterns As Integer = 1
    Friend Const modTags As Integer = 2
    Friend Const modRules As Integer = 3
    Friend Const modNested As Integer = 4
    Friend Const modClients As Integer = 5
    Friend Const modLayouts As Integer = 6
    Friend Const modTechDrawing As Integer = 7

#End Region

#Region "Measurement Constants"

    ''' <summary>
    ''' Measurement identifiers, numbered 1 to 25 without gaps, one per body measurement name.
    ''' </summary>
    Friend Const mChest As Integer = 1
    Friend Const mCb As Integer = 2
    Friend Const mBWidth As Integer = 3
    Friend Const mBSlope As Integer = 4
    Friend Const mNeck As Integer = 5
    Friend Const mWaist As Integer = 6
    Friend Const mHip As Integer = 7
    Friend Const mCrotchLength As Integer = 8
    Friend Const mShWrist As Integer = 9
    Friend Const mBicep As Integer = 10
    Friend Const mHeight As Integer = 11
    Friend Const mBustDepth As Integer = 12
    Friend Const mBustPt As Integer = 13
    Friend Const mBraBust As Integer = 14
    Friend Const mBraBustPt As Integer = 15
    Friend Const mBustMound As Integer = 16
    Friend Const mBustCurve As Integer = 17
    Friend Const mBustRadius As Integer = 18
    Friend Const mBraSize As Integer = 19
    Friend Const mCf As Integer = 20
    Friend Const mFWidth As Integer = 21
    Friend Const mFSlope As Integer = 22
    Friend Const mWeight As Integer = 23
    Friend Const mSeated As Integer = 24
    Friend Const mAge As Integer = 25

#End Region

    ''' <summary>
    ''' These are Friend fields rather than Const, so any code in the assembly can reassign them.
    ''' The full dividers use the longest run of = signs, the SM versions a shorter run, and
    ''' gsBlueDividerMeas the shortest.
    ''' </summary>
    Friend gsBlueDivider As String = "<div class=" & Chr(34) & "style-blue-dashed" & Chr(34) & ">" & "==================================================" & "</div>"

    Friend gsGreenDivider As String = "<div class=" & Chr(34) & "style-green-dashed" & Chr(34) & ">" & "==================================================" & "</div>"

    Friend gsRedDivider As String = "<div class=" & Chr(34) & "style-red-dashed" & Chr(34) & ">" & "==================================================" & "</div>"

    ''' <summary>
    ''' The gold divider uses the style-orange-dashed class, so its color comes from that CSS class
    ''' rather than from its name.
    ''' </summary>
    Friend gsGoldDivider As String = "<div class=" & Chr(34) & "style-orange-dashed" & Chr(34) & ">" & "==================================================" & "</div>"

    Friend gsGrayDivider As String = "<div class=" & Chr(34) & "style-dk-gray-dashed" & Chr(34) & ">" & "==================================================" & "</div>"

    Friend gsBlueDividerSM As String = "<div class=" & Chr(34) & "style-blue-dashed" & Chr(34) & ">" & "===================================" & "</div>"

    Friend gsGreenDividerSM As String = "<div class=" & Chr(34) & "style-green-dashed" & Chr(34) & ">" & "===================================" & "</div>"

    Friend gsRedDividerSM As String = "<div class=" & Chr(34) & "style-red-dashed" & Chr(34) & ">" & "===================================" & "</div>"

    Friend gsGoldDividerSM As String = "<div class=" & Chr(34) & "style-orange-dashed" & Chr(34) & ">" & "===================================" & "</div>"

    Friend gsGrayDividerSM As String = "<div class=" & Chr(34) & "style-dk-gray-dashed" & Chr(34) & ">" & "===================================" & "</div>"

    Friend gsBlueDividerMeas As String = "<div class=" & Chr(34) & "style-blue-dashed" & Chr(34) & ">" & "=====================" & "</div>"

End Module
