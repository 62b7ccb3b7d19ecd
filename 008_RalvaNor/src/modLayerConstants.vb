Option Strict Off
Option Explicit On
''' <summary>
''' Layer numbers must stay distinct. 1 to 11, 13 to 18, 40 to 49 and 80 to 90 are taken. The colour
''' fields below are not constants, so each holds the default Color until it is assigned elsewhere.
''' </summary>
Module modLayerConstants
    ' Layer indexes
    ' Note currently the value should corresspond to the EnDefines.OMLayerZcode (except those missing there)

    Friend Const lyBoundary As Integer = 1
    ' Contains the text only which are Labels and NGs, when layer is active then either contains "L" or "G"
    Friend Const lyTurnPoints As Long = 2&
    Friend Const lyCurvePoints As Long = 3&
    ' the relevent variables are relative to binary
    Friend Const lyNotches As Integer = 4
    Friend Const lyGradeRefLine As Integer = 5
    Friend Const lyMirrorLine As Integer = 6
    Friend Const lyGrainline As Integer = 7
    Friend Const lyInternalLine As Integer = 8
    ''' <summary>
    ''' Derived from lyInternalLine, so lyStripeLine is 9 and lyPlaidLine is 10. Renumbering
    ''' lyInternalLine moves both, and they must then stay clear of lyInternalCutOut at 11.
    ''' </summary>
    Friend Const lyStripeLine As Long = lyInternalLine + 1&
    Friend Const lyPlaidLine As Long = lyStripeLine + 1&
    Friend Const lyInternalCutOut As Integer = 11
    Friend Const lyDrillHole As Integer = 13
    Friend Const lySewLine As Integer = 14
    Friend Const lyText As Integer = 15

    ' can't insert no gs in else layers to layer these are now obsolete
    Friend Const lyTNotch As Long = 80
    Friend Const lyCastleNotch As Long = 81
    Friend Const lyCheckNotch As Long = 82
    Friend Const lyUNotch As Long = 83

    ''' <summary>
    ''' This group and lyPrintLayer to lyTraceLayer continue the notch numbers, filling 80 to 90, so
    ''' a new layer in that range would collide.
    ''' </summary>
    Friend Const lyValidBoundary As Long = 84
    Friend Const lyValidInternalLine As Long = 85
    Friend Const lyValidInternalCutOut As Long = 86
    Friend Const lyValidSewline As Long = 87

    ''' <summary>
    ''' These continue directly after lyText at 15, although they are declared after the 80s group.
    ''' </summary>
    Friend Const lySymbols As Integer = 16
    Friend Const lyBiasGrainline As Integer = 17
    Friend Const lyGrid As Integer = 18
    Friend Const lyDartLeg As Long = 40&
    Friend Const lyStripes As Integer = 41
    Friend Const lyAlter As Integer = 42
    Friend Const lyClient As Integer = 43
    Friend Const lyPoint As Integer = 44
    Friend Const lyCircle As Integer = 45
    ''' <summary>
    ''' The Long literal 46&amp; is converted to Integer here because Option Strict is Off. The
    ''' value fits, so nothing is lost.
    ''' </summary>
    Friend Const lyLayouts As Integer = 46&
    Friend Const lyRules As Integer = 47
    Friend Const lySpecs As Integer = 48
    Friend Const lyFoldline As Long = 49&
    Friend Const lyPrintLayer As Long = 88&
    Friend Const lyPNGLayer As Long = 89&
    Friend Const lyTraceLayer As Long = 90&

    ' Colours for Design Window layers (Used with freeze this layer)
    Friend colBoundary As System.Drawing.Color
    Friend colSewLines As System.Drawing.Color
    Friend colInternalLine As System.Drawing.Color
    Friend colInternalCutOut As System.Drawing.Color
    Friend colDartLeg As System.Drawing.Color
    Friend colGrainline As System.Drawing.Color
    Friend colBiasGrainline As System.Drawing.Color
    Friend colMirrorLine As System.Drawing.Color
    Friend colFoldline As System.Drawing.Color
    Friend colGradeLine As System.Drawing.Color
    Friend colNotches As System.Drawing.Color
    Friend colSymbols As System.Drawing.Color
    Friend colDrillHole As System.Drawing.Color
    Friend colStripeLine As System.Drawing.Color
    Friend colPlaidLine As System.Drawing.Color
    Friend colText As System.Drawing.Color
    Friend GridColor As System.Drawing.Color
End Module
