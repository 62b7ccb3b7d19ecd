''' <summary>
''' Shared numeric codes and markup for the whole program. Several groups reuse the same values, so
''' a bare number does not tell which group it belongs to.
''' </summary>
Module Constants

    ''' <summary>
    ''' Literal pi to 14 decimals. It can differ from Math.PI in the last bits, so results may not
    ''' match exactly when the two are mixed.
    ''' </summary>
    Friend Const PI As Double = 3.14159265358979
    Friend Const Epsilon As Double = 0.005

    ''' <summary>
    ''' Units are 0 and 1, so an Integer left at its default of 0 means inches.
    ''' </summary>
    Friend Const unInch As Integer = 0 'US Inch
    Friend Const unCM As Integer = 1 'Centimeter

    'Measurement Names
    Friend Const remCheckUpdates = 1
    ''' <summary>
    ''' These have no As clause, so each one takes the type of its literal, Integer.
    ''' </summary>
    Friend Const remBackUp = 2
    Friend Const remTakeMeas = 3
    Friend Const remSeams = 4
    Friend Const remPrintMarks = 5
    Friend Const remPrintPDF = 6

    'File Names
    Friend Const modBasePatterns As Integer = 1 'The base pattern info
    Friend Const modTags As Integer = 2         'Label information - title/metric/etc.
    Friend Const modRules As Integer = 3        'rules for the category/grading/sewing
    Friend Const modNested As Integer = 4       'Patterns loaded to the layout (stored to Nested.Mark)
    Friend Const modClients As Integer = 5      'For the Marker data
    Friend Const modLayouts As Integer = 6      'Layout information
    Friend Const modTechDrawing As Integer = 7  'Tech Drawing information

    'Figure Names
    Friend Const figWomen As Integer = 0    'Figure
    Friend Const figMen As Integer = 1      'Figure
    Friend Const figChildren As Integer = 2 'Figure

    'Pattern Grades
    Friend Const GradeMGR As Integer = 1    'Partial Grade
    Friend Const GradeCGR As Integer = 2    'Full grade
    Friend Const GradePGR As Integer = 3    'Single Position grading

    'CAD Line Weights
    Friend Const LineStyle0 As Integer = 0  'Solid Line
    ''' <summary>
    ''' The number in the name does not follow the code value: LineStyle5 is 47 and LineStyle6 is
    ''' 37. Store and compare the code value, not the suffix.
    ''' </summary>
    Friend Const LineStyle1 As Integer = 18 'Suture
    Friend Const LineStyle2 As Integer = 38 'Overcast
    Friend Const LineStyle3 As Integer = 41 'Flatlock
    Friend Const LineStyle4 As Integer = 44 'Edgestitch
    Friend Const LineStyle5 As Integer = 47 'Blanket
    Friend Const LineStyle6 As Integer = 37 'Dashline
    Friend Const LineStyle7 As Integer = 26 'GuideLine

    'Error Messages
    Friend Const MsgBoxOk As Integer = 1
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3
    ''' <summary>
    ''' Box types and replies overlap. MsgCancel equals MsgBoxYesNoCancel (3) and MsgYes equals
    ''' MsgBoxYesNo (2), so test a reply only against MsgYes, MsgNo and MsgCancel.
    ''' </summary>
    Friend Const MsgCancel As Integer = 3
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1

    Friend Const giFront As Integer = 1
    Friend Const giBack As Integer = 2

    ''' <summary>
    ''' Kind codes are not contiguous, so they cannot serve as array indexes or ranges.
    ''' CreateFoldOut compares GetKind against objArcs.
    ''' </summary>
    Friend Const objArcs As Integer = 8      'These constants are for object types
    Friend Const objCircles As Integer = 3
    Friend Const objCurve As Integer = 102
    Friend Const objLines As Integer = 1     'Define existing constants based on Glance names
    Friend Const objPoints As Integer = 2    'Like objArc - objCircle - objCurve - objKnit
    Friend Const objRectangles As Integer = 4  'These could be used to search for objects when doing Drill assignments or Steps
    Friend Const objText As Integer = 7      'As well as other items
    Friend Const objSymbols As Integer = 14
    Friend Const objSpecs As Integer = 103
    Friend Const objBitmap As Integer = 125
    Friend Const objKnit As Integer = 126        'Suture, Flatlock, Blanket, Topstitch, OverCast, OverLock, EdgeStitch...

    'Pattern Status Names
    Friend Enum CurrForm As Integer
        Welcome = 1
        License = 2
        Setup = 3
    End Enum

    'This should define each of the module types
    Public Enum ModType As Integer
        glSys = 0           'System Parameters
        glPDS = 1           'Base pattern data
        glMTF = 2           'ModelTag Fields
        glGRD = 3           'Base Pattern Grading
        glVELROVEX = 4           'Drill Library
        glCYVERA = 5           'Metric Library
        glVELSANIA = 6           'Comment Library
        glBLB = 7           'BlockLibrary
        glFENTEVEX = 8           'KnitStitch Library
        glLFL = 9           'Layout Files
        glLYT = 10          'Layouts
        glFG = 11           'Order Files
    End Enum

    'Default CAD Types used to draw patterns
    Friend Const dxfBlack As Long = 0    'Black
    Friend Const dxfLtRed As Long = 1    'Light Red
    Friend Const dxfLtYellow As Long = 2    'Light Yellow
    Friend Const dxfLtGreen As Long = 3    'Light Green
    Friend Const dxfLtCyan As Long = 4    'Light Cyan
    Friend Const dxfLtBlue As Long = 5    'Light Blue
    Friend Const dxfLtPurple As Long = 6    'Light Purple
    Friend Const dxfLtGray As Long = 7    'Light Gray
    Friend Const dxfGray As Long = 8    'Gray
    Friend Const dxfRed As Long = 9    'Red
    Friend Const dxfYellow As Long = 10   'Orange
    Friend Const dxfGreen As Long = 11   'Green
    Friend Const dxfCyan As Long = 12   'Cyan
    Friend Const dxfBlue As Long = 13   'Blue
    Friend Const dxfPurple As Long = 14   'Purple
    ''' <summary>
    ''' dxfWhite is Integer while the other colours are Long. It widens to Long without loss
    ''' wherever a Long is expected.
    ''' </summary>
    Friend Const dxfWhite As Integer = 15   'White

    'Warp Fabric Types
    Friend Const XIndex0 As Integer = 0
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    'Dock 2*1 Fabric Types
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5

    ''' <summary>
    ''' Upper bound 8 gives nine slots, 0 to 8, which is one more than LineStyle0 to LineStyle7.
    ''' </summary>
    Friend LineStyleArray(8) As Integer

    ''' <summary>
    ''' Raw HTML whose class names must match styles defined in the page that shows it. The Gold
    ''' variants use the orange class. The SM and Meas variants differ only in the number of "="
    ''' characters.
    ''' </summary>
    Friend gsBlueDivider As String = "<div class=""style-blue-dashed"">==================================================</div>"
    Friend gsGreenDivider As String = "<div class=""style-green-dashed"">==================================================</div>"
    Friend gsRedDivider As String = "<div class=""style-red-dashed"">==================================================</div>"
    Friend gsGoldDivider As String = "<div class=""style-orange-dashed"">==================================================</div>"
    Friend gsGrayDivider As String = "<div class=""style-dk-gray-dashed"">==================================================</div>"
    Friend gsBlueDividerSM As String = "<div class=""style-blue-dashed"">===================================</div>"
    Friend gsGreenDividerSM As String = "<div class=""style-green-dashed"">===================================</div>"
    Friend gsRedDividerSM As String = "<div class=""style-red-dashed"">===================================</div>"
    Friend gsGoldDividerSM As String = "<div class=""style-orange-dashed"">===================================</div>"
    Friend gsGrayDividerSM As String = "<div class=""style-dk-gray-dashed"">===================================</div>"
    Friend gsBlueDividerMeas As String = "<div class=""style-blue-dashed"">=====================</div>"

End Module
