Option Strict Off
Option Explicit On

Imports DrameTo.modFunctionCalls
Imports System.Drawing
Module modLayerConstants
    'Extents of design task and printing
    'These names are used with DL and DR coordinates to find the
    'furthest extents of the design created so far.
    'DL is for minimum (Down (or Left)) extents of design
    'UR is for maximum (Up (or Right)) extents of design

    ' layer type constants: name; Type; Number; Global variable ; value

    'layer
    'rect lyBoundary                 1           'Bounding rectangle of pattern
    Friend Const lyBoundary As Integer = 1
    ''' <summary>
    ''' These are Friend Const values, visible only inside this assembly; DrawSideWaist passes them
    ''' straight to SetLayer as layer numbers.
    ''' </summary>
    Friend Const lyNotches As Integer = 4
    'line lyMirrorLine               6           'Mirror line for half pattern
    Friend Const lyMirrorLine As Integer = 6

    'line lyGrainline                7           'Grainline
    Friend Const lyGrainline As Integer = 7

    'line lyInternalLine             8           'Sizing lines and dart Notches
    Friend Const lyInternalLine As Integer = 8
    'line lysewline                          'User definable sewline layers
    Friend Const lySewLine As Integer = 14
    'lytext lyText                   15          'Font layer
    Friend Const lyText As Integer = 15

    Friend Const lyDartLeg As Integer = 40
    Friend Const lySymbols As Integer = 16
    ''' <summary>
    ''' lyPrintRect at 214 lies well above every other layer number here.
    ''' </summary>
    Friend Const lyPrintRect As Integer = 214

    ''' <summary>
    ''' giFront and giBack start at 1, unlike the 0-based INDEX constants, so keep the two sets
    ''' apart when comparing.
    ''' </summary>
    Friend Const giFront As Integer = 1
    Friend Const giBack As Integer = 2

    'modified to replace Selcase index and global variables is giFBodySide and
    '1st 2nd 3rd layers
    Friend Const INDEX0 As Integer = 0
    Friend Const INDEX1 As Integer = 1
    Friend Const INDEX2 As Integer = 2


    'modified to replace constant variables with integer
    'value for layers as per new layer distributed with pattern 'Designer Ver-1.09.dgn
    'it reduces the code and also easy to read.

    'modified to replace global variables giLayer1 , giLayer2 , giLayer3
    '                    Front  back upper seam line
    Friend Const lyUFront As Integer = 0
    ''' <summary>
    ''' From lyUFront at 0 to lyLSSBack at 13, each front layer is even and its back layer is one
    ''' higher; lyLCBack is 42, so do not work out layer numbers by offset.
    ''' </summary>
    Friend Const lyUBack As Integer = 1
    Friend Const lyUSFront As Integer = 2
    Friend Const lyUSBack As Integer = 3
    Friend Const lyUSSFront As Integer = 4
    Friend Const lyUSSBack As Integer = 5
    Friend Const lyUCFront As Integer = 6
    Friend Const lyUCBack As Integer = 7
    Friend Const lyLFront As Integer = 8
    Friend Const lyLBack As Integer = 9
    Friend Const lyLSFront As Integer = 10
    Friend Const lyLSBack As Integer = 11
    Friend Const lyLSSFront As Integer = 12
    Friend Const lyLSSBack As Integer = 13
    Friend Const lyLCFront As Integer = 14
    Friend Const lyLCBack As Integer = 42

    'modified for seperate layer for collars, straps, facings and sash
    Friend Const lyUCollar As Integer = 16
    Friend Const lyLCollar As Integer = 17
    Friend Const lyCollarPlacket As Integer = 18
    Friend Const lyFacingFront As Integer = 19
    Friend Const lyFacingBack As Integer = 20

    'modified for yoke
    Friend Const lyYFront As Integer = 21
    Friend Const lyYBack As Integer = 22
    Friend Const lyYSFront As Integer = 23
    Friend Const lyYSBack As Integer = 24

    Friend Const lyUPocket As Integer = 25
    Friend Const lyUSPocket As Integer = 26
    Friend Const lyUFlap As Integer = 27
    Friend Const lyLFlap As Integer = 28
    Friend Const lyLPocket As Integer = 29
    Friend Const lyLSPocket As Integer = 30
    Friend Const lyPocketBag As Integer = 31
    Friend Const lyWaistband As Integer = 32

    Friend Const lyBWaistband As Integer = 33
    Friend Const lySleeve As Integer = 34
    Friend Const lyUSleeve As Integer = 35
    Friend Const lyCuff As Integer = 36
    Friend Const lyPlacket As Integer = 37

    Friend Const lyRuffle As Integer = 38
    Friend Const lyStraps As Integer = 39
    Friend Const lyFBelt As Integer = 40
    Friend Const lyBBelt As Integer = 41

    ''' <summary>
    ''' These colours are Friend fields, not constants, so any code in the assembly can reassign
    ''' them and later drawing picks up the new value.
    ''' </summary>
    Friend colSeams As Color = System.Drawing.Color.DimGray
    Friend colMarking As Color = System.Drawing.Color.Gray
    Friend colUFront As Color = System.Drawing.Color.DarkBlue
    Friend colUBack As Color = System.Drawing.Color.DarkGreen
    ''' <summary>
    ''' Colours repeat across layers, for example DarkOrchid on both colUSBack and colUSSFront, so a
    ''' colour alone cannot identify a layer.
    ''' </summary>
    Friend colUSFront As Color = System.Drawing.Color.DarkRed
    Friend colUSBack As Color = System.Drawing.Color.DarkOrchid
    ''' <summary>
    ''' The US and USS pairs swap DarkRed and DarkOrchid between front and back.
    ''' </summary>
    Friend colUSSFront As Color = System.Drawing.Color.DarkOrchid
    Friend colUSSBack As Color = System.Drawing.Color.DarkRed
    Friend colUCFront As Color = System.Drawing.Color.DarkGoldenrod
    Friend colUCBack As Color = System.Drawing.Color.CornflowerBlue
    Friend colLCFront As Color = System.Drawing.Color.DarkGoldenrod
    Friend colLCBack As Color = System.Drawing.Color.CornflowerBlue
    ''' <summary>
    ''' colLFront to colLSBack repeat colUFront to colUSBack, so those pieces differ only by layer
    ''' number.
    ''' </summary>
    Friend colLFront As Color = System.Drawing.Color.DarkBlue
    Friend colLBack As Color = System.Drawing.Color.DarkGreen
    Friend colLSFront As Color = System.Drawing.Color.DarkRed
    Friend colLSBack As Color = System.Drawing.Color.DarkOrchid
    Friend colLSSFront As Color = System.Drawing.Color.DarkGoldenrod
    Friend colLSSBack As Color = System.Drawing.Color.CornflowerBlue
    Friend colYFront As Color = System.Drawing.Color.DarkOrchid
    Friend colYBack As Color = System.Drawing.Color.DarkRed
    Friend colYSFront As Color = System.Drawing.Color.DarkGoldenrod
    Friend colYSBack As Color = System.Drawing.Color.CornflowerBlue
    Friend colUSleeve As Color = System.Drawing.Color.DarkBlue
    Friend colSleeve As Color = System.Drawing.Color.DarkGreen
    Friend colCuff As Color = System.Drawing.Color.DarkRed
    Friend colPlacket As Color = System.Drawing.Color.DarkOrchid
    Friend colFacingFront As Color = System.Drawing.Color.DarkOrchid
    Friend colFacingBack As Color = System.Drawing.Color.DarkRed
    Friend colUCollar As Color = System.Drawing.Color.DarkOrchid
    Friend colLCollar As Color = System.Drawing.Color.DarkRed
    Friend colCollarPlacket As Color = System.Drawing.Color.DarkGreen
    Friend colUPocket As Color = System.Drawing.Color.DarkOrchid
    Friend colLPocket As Color = System.Drawing.Color.DarkRed
    Friend colUSPocket As Color = System.Drawing.Color.DarkGoldenrod
    Friend colLSPocket As Color = System.Drawing.Color.LightBlue
    Friend colUFlap As Color = System.Drawing.Color.DarkBlue
    Friend colLFlap As Color = System.Drawing.Color.DarkGreen
    Friend colPocketBag As Color = System.Drawing.Color.DarkOrchid
    Friend colWaistband As Color = System.Drawing.Color.DarkOrchid
    Friend colBWaistband As Color = System.Drawing.Color.DarkRed
    Friend colRuffle As Color = System.Drawing.Color.DarkCyan
    Friend colStraps As Color = System.Drawing.Color.CornflowerBlue
    Friend colFBelt As Color = System.Drawing.Color.DarkRed
    Friend colBPeplum As Color = System.Drawing.Color.DarkOrchid
    Friend colSloper As Color = System.Drawing.Color.DeepPink

End Module
