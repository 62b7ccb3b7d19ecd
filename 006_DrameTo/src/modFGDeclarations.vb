''' <summary>
''' Enumerations, layer and style constants and start-up routines that Fit Garments' modules use
''' and no part of the suite holds. Values follow the callers: udtGlobal.BodyType is 0 women,
''' 1 men, 2 children (the sloper screens); udtGlobal.iUnits is 0 inches, 1 centimetres.
''' </summary>
Friend Enum eFGGarmentType
    Undefined = 0
    FitGarment = 1
    eJacket = 2
    eCoat = 3
    eOvercoat = 4
    eTrouser = 5
    eShorts = 6
    eCulotte = 7
    eSkirt = 8
    eJumpsuit = 9
    eOverallsCoverall = 10
End Enum

Friend Enum eBodyType
    Women = 0
    Regular = 0
    Men = 1
    Child = 2
    Bust20to22 = 3
End Enum

''' <summary>Where the back leg of a leotard is cut: at the side seam, at the side or at the back.</summary>
Friend Enum eSide
    Seam = 0
    Side = 1
    Back = 2
End Enum

Friend Enum enumMeasUnits
    INCH = 0
    CM = 1
End Enum

Friend Enum UnitsOfMeasure
    UnitsEnglish = 0
    UnitsMetric = 1
End Enum

''' <summary>Program editions compared with udtGlobal.ProgramFlag.</summary>
Friend Enum enumProgramType
    FFPRO = 0
    FFSYM = 1
    FFFLASH = 2
End Enum

''' <summary>Reminder codes held in udtReminders.Reminder (the suite's system reminders use the same numbers).</summary>
Friend Enum eReminders
    UPDATE = 1
    [OPTIONAL] = 3
    SEAMALLOWANCE = 4
    PRINTMARKS = 5
    PRINT_TO_PDF = 6
End Enum

Module modFGDeclarations

    ' Corset pieces share the upper-side layers of the bodice (lyUFront .. lyUSSBack).
    Friend Const LayerUFront As Integer = lyUFront
    Friend Const LayerUBack As Integer = lyUBack
    Friend Const LayerUSFront As Integer = lyUSFront
    Friend Const LayerUSBack As Integer = lyUSBack
    Friend Const LayerUSSFront As Integer = lyUSSFront
    Friend Const LayerUSSBack As Integer = lyUSSBack

    ' Corset hemline sweeps (udtStyle.HemlineSweep).
    Friend Const FLARED As Integer = 1
    Friend Const CURVATED As Integer = 2
    Friend Const RIBBON As Integer = 3

    ''' <summary>Set while grain lines are to be left out of a drawing.</summary>
    Friend gbDGOverride As Boolean

    Friend Sub LoadWSloperControls()
        LoadWSloperControlArrays()
        LoadWomenSloperComboBoxes()
    End Sub

    Friend Sub LoadMSloperControls()
        LoadMSloperControlArrays()
        LoadMenSloperComboBoxes()
    End Sub

    Friend Sub LoadCSloperControls()
        LoadCSloperControlArrays()
        LoadChildrenSloperComboBoxes()
    End Sub

    Friend Sub GetWomenSloperDrawing()
        PlaceSloperDrawing("W")
    End Sub

    Friend Sub GetMenSloperDrawing()
        PlaceSloperDrawing("M")
    End Sub

    Friend Sub GetChildrenSloperDrawing()
        PlaceSloperDrawing("C")
    End Sub

    ''' <summary>
    ''' Places the technical drawing of the current sloper (symbol named after the style, spaces
    ''' left out, prefixed by the body type) into the front drawing control.
    ''' </summary>
    Private Sub PlaceSloperDrawing(ByVal sBody As String)
        If gsDrawFrontCAD Is Nothing Then Exit Sub
        gsDrawFrontCAD.ClearDrawing()
        Dim dpP0 As Point2d
        PlaceDrawingSymbolBP(sBody & Replace(udtStyleText.UStyle, " ", ""), dpP0)
        gsDrawFrontCAD.ZoomAllTool()
    End Sub

End Module
