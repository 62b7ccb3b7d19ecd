''' <summary>
''' What 005's measurement modules (linked from 005) read from a library program and Made to Fit
''' has no module of its own for: the garment the chart is for, the age group of a child's chart,
''' the stretch and ease settings, the ease combos and the photos database. Made to Fit has no
''' library garments, so the garment type stays 0 (fit garments) and the ease combos stay unset.
''' </summary>
Module modMeasureLibrary

    Friend giGarmentType As Integer = 0
    Friend gbLoadStyle As Boolean = False
    Friend gbInfantChart As Boolean = False
    Friend gbToddlerChart As Boolean = False
    Friend gbChildChart As Boolean = False
    Friend gsPhotosData As String = ""

    ' The designer database and drawings of a library module (GetDataSources sets them for modules 4 to 8)
    Friend gsDesignerData As String = ""
    Friend gsDrawingsPath As String = ""
    Friend colMirrorLine As System.Drawing.Color

    Friend cmbChestEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbWaistEase As DevExpress.XtraEditors.ComboBoxEdit
    Friend cmbHipEase As DevExpress.XtraEditors.ComboBoxEdit

    Friend Structure NewStretchSetting
        Dim StretchType As Integer
        Dim BraStretchType As Integer
        Dim PantyStretchType As Integer
        Dim StretchReduction As Double
        Dim BraStretchReduction As Double
        Dim PantyStretchReduction As Double
        Dim FourWayStretchReduction As Double
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim SeamAll As Double
        Dim ZipperType As Integer
        Dim BraStretchType0, BraStretchType1, BraStretchType2, BraStretchType3, BraStretchType4 As Integer
        Dim BraStretchReduction0, BraStretchReduction1, BraStretchReduction2, BraStretchReduction3, BraStretchReduction4 As Double
    End Structure

    Friend Structure NewEaseDefaults
        Dim ChestEase As Double
        Dim WaistEase As Double
        Dim HipEase As Double
        Dim ZeroEase As Boolean
    End Structure

    ' CustomBox's button sets (1 OK, 2 No/Yes, 3 No/Yes/Cancel)
    Friend Enum enumMsgBoxStyle
        OneButton = 1
        TwoButton = 2
        ThreeButton = 3
    End Enum

    Friend Enum enumZipperType
        Centered = 0
        Exposed = 1
        Invisible = 2
        Lapped = 3
        Separating = 4
    End Enum

    ' udtGlobal.iUnits
    Friend Enum enumPatternUnitsType
        ENGLISH = 0
        METRIC = 1
    End Enum

    ' udtGlobal.BodyType
    Friend Enum enumPatternBodyType
        Women = 0
        Men = 1
        Children = 2
    End Enum

    Friend udtSetting As NewStretchSetting
    Friend udtDefault As NewEaseDefaults

    ''' <summary>True when the optional chart holds any measurement, so the summary prints its section.</summary>
    Friend Function CheckForOptionalData() As Boolean
        With udtOptionalChart
            Dim dValues() As Double = {.ShortLength, .KneeLength, .FloorLength, .InseamLength, .ElbowLength, .WristLength, .KneeDepth, .UnderBust, .HighHipCir,
                .SideseamFloor, .Meas1, .Meas2, .Meas3, .Meas4, .Meas5, .Meas6, .Meas7, .Meas8, .Meas9, .Meas10}
            For Each d As Double In dValues
                If d <> 0 Then Return True
            Next
        End With
        Return False
    End Function

    ''' <summary>
    ''' Rounds a measurement for storing: centimetres to udtGlobal.RoundUnits decimals, inches to
    ''' the eighth, quarter or half whose fraction the number shows (.125/.375/.625/.875 eighths,
    ''' .25/.75 quarters, .5 halves), otherwise to the quarter inch.
    ''' </summary>
    Friend Function RoundNum(ByVal number As Double) As Double
        If udtGlobal.iUnits = enumPatternUnitsType.METRIC Then Return Math.Round(number, udtGlobal.RoundUnits)
        Dim sNumber As String = number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim iCount As Integer = 4
        For Each pair As KeyValuePair(Of String, Integer) In New KeyValuePair(Of String, Integer)() {
                New KeyValuePair(Of String, Integer)(".125", 8), New KeyValuePair(Of String, Integer)(".25", 4),
                New KeyValuePair(Of String, Integer)(".375", 8), New KeyValuePair(Of String, Integer)(".5", 2),
                New KeyValuePair(Of String, Integer)(".625", 8), New KeyValuePair(Of String, Integer)(".75", 4),
                New KeyValuePair(Of String, Integer)(".875", 8)}
            If sNumber.Contains(pair.Key) Then
                iCount = pair.Value
                Exit For
            End If
        Next
        Return Math.Round(number * iCount, MidpointRounding.ToEven) / iCount
    End Function

    ''' <summary>Made to Fit alters fit garments (as 006's GetGarmentType).</summary>
    Friend Function GetGarmentType() As String
        Return "Fit Garment"
    End Function

    ''' <summary>The folder of a garment type's reports and photos.</summary>
    Friend Function GetGarmentTypeName(ByVal iGarmentType As Integer) As String
        Return "FitGarments"
    End Function

End Module
