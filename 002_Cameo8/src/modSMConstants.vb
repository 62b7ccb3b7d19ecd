''' <summary>
''' Enumerations and constants the Cameo8 files (and the modules they borrow from 005, 008 and 009)
''' name and no part defines. Values follow the callers: the show-view and body-type combos store
''' their SelectedIndex (All 0, Active 1, Date Range 2; Women 0, Men 1, Children 2), the sheet types
''' follow the SPECSHEET..PATTERNSPECSHEET flags, and CustomBox takes 1 for OK and 2 for Yes/No.
''' </summary>
Module modSMConstants

    ' udtGlobal.CameoModule of this program; the help and library numbers (0 to 11) are taken
    Friend Enum CAMEO_MODULE
        PRODUCTION_ASSIGNMENT = 12
    End Enum

    ' 005's module numbers, as its measurement form compares them
    Friend Enum CameoModules
        CAMEO = 1
        CameoW = 4
        BriroRia = 6
        VELSANIA = 6
        CameoFit = 11
    End Enum

    Friend Enum ePhotoNumber
        Photo1 = 0
        Photo2 = 1
        Photo3 = 2
    End Enum

    Friend Enum eBodyType
        Women = 0
        Men = 1
        Children = 2
    End Enum

    Friend Enum BodyTypeNum
        Women = 0
        Men = 1
        Children = 2
    End Enum

    Friend Const MEN As Integer = 1
    Friend Const CHILDREN As Integer = 2

    ' udtGlobal.PatternType: GetPatternFilePath reads Base (original pattern) and Tags (altered one)
    Friend Enum PatternTypeNum
        Base = 1
        Tags = 2
        Rules = 3
        Nests = 4
        MTf = 5
        Layout = 7
    End Enum

    Friend Enum ePatternType
        Original = 1
        Altered = 2
    End Enum

    Friend Enum eShowView
        All = 0
        Active = 1
        Date_Range = 2
    End Enum

    Friend Enum enuShowView
        All = 0
        Active = 1
        DateRange = 2
    End Enum

    Friend Const ACTIVE_STYLES As Integer = 1

    Friend Enum eMsgBoxOptions
        OK = 1
        YESNO = 2
    End Enum

    Friend Enum ButtonTypeNum
        OK_Only = 1
        Yes_No = 2
    End Enum

    ' The report dialogs (009's frmOpenReport/frmSaveReport)
    Friend Enum DialogTypeNum
        Open = 0
        Save = 1
    End Enum

    ' Sheet types (udtSpecSheet.Type) and the previous-form flags of the sheets
    Friend Const SPECSHEET As Integer = 0
    Friend Const SEWINGSPECSHEET As Integer = 1
    Friend Const COSTSHEET As Integer = 2
    Friend Const PATTERNSPECSHEET As Integer = 3

    Friend Enum enuSheetSpecType
        Spec = 0
        Sewing = 1
        Cost = 2
        Pattern = 3
    End Enum

    Friend Enum eDevSpecsType
        Spec = 0
        Sewing = 1
    End Enum

    ' Image numbers of the style trees' image lists (SKMinus, SKCheckMark, then the folder and type)
    Friend Enum enuStyleImage
        styleNoCheck = 0
        styleCheck = 1
        styleFolder = 2
        styleType = 3
    End Enum

    ' Body type of the measurement chart in 005's measurement tables (0 = women)
    Friend giBodyType As Integer

    Friend Function GetBodyTypeName() As String

        Select Case udtGlobal.BodyType
            Case eBodyType.Men
                Return "Men"
            Case eBodyType.Children
                Return "Children"
            Case Else
                Return "Women"
        End Select

    End Function

    ' Closes the screen that was open before the measurement chart (the current one stays open)
    Friend Sub UnloadPrevFormLoaded()

        Select Case gsPrevFormLoadedFlag
            Case "frmWelcome"
                frmWelcome.Dispose()
            Case "frmMeasure"
                frmMeasure.Dispose()
        End Select

    End Sub

End Module
