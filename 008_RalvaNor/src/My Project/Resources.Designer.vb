Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("RalvaNor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        ''' <summary>The drawing holds objects that are not grouped.</summary>
        Friend ReadOnly Property str10040() As String
            Get
                Return ResourceManager.GetString("str10040", resourceCulture)
            End Get
        End Property

        ''' <summary>Continue anyway?</summary>
        Friend ReadOnly Property str10041() As String
            Get
                Return ResourceManager.GetString("str10041", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first alignment point on the selected objects.</summary>
        Friend ReadOnly Property str101() As String
            Get
                Return ResourceManager.GetString("str101", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the second alignment point on the selected objects.</summary>
        Friend ReadOnly Property str102() As String
            Get
                Return ResourceManager.GetString("str102", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first destination point.</summary>
        Friend ReadOnly Property str103() As String
            Get
                Return ResourceManager.GetString("str103", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the second destination point.</summary>
        Friend ReadOnly Property str104() As String
            Get
                Return ResourceManager.GetString("str104", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first corner of the rectangle.</summary>
        Friend ReadOnly Property str1100() As String
            Get
                Return ResourceManager.GetString("str1100", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the point that sets the rotation angle.</summary>
        Friend ReadOnly Property str1101() As String
            Get
                Return ResourceManager.GetString("str1101", resourceCulture)
            End Get
        End Property

        ''' <summary>Do you want to save the changes to this drawing?</summary>
        Friend ReadOnly Property str11083() As String
            Get
                Return ResourceManager.GetString("str11083", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the pivot point to rotate about.</summary>
        Friend ReadOnly Property str1109() As String
            Get
                Return ResourceManager.GetString("str1109", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the angle in the docker and press Apply.</summary>
        Friend ReadOnly Property str1110() As String
            Get
                Return ResourceManager.GetString("str1110", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the pivot point to rotate about.</summary>
        Friend ReadOnly Property str1112() As String
            Get
                Return ResourceManager.GetString("str1112", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the point to rotate.</summary>
        Friend ReadOnly Property str1113() As String
            Get
                Return ResourceManager.GetString("str1113", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the distance to rotate in the docker and press Apply.</summary>
        Friend ReadOnly Property str1114() As String
            Get
                Return ResourceManager.GetString("str1114", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the arc or circle to reduce.</summary>
        Friend ReadOnly Property str11149() As String
            Get
                Return ResourceManager.GetString("str11149", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter the distance to rotate.</summary>
        Friend ReadOnly Property str1115() As String
            Get
                Return ResourceManager.GetString("str1115", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the base point, then the rotation angle.</summary>
        Friend ReadOnly Property str1116() As String
            Get
                Return ResourceManager.GetString("str1116", resourceCulture)
            End Get
        End Property

        ''' <summary>Draw freehand; release the mouse button to finish.</summary>
        Friend ReadOnly Property str1117() As String
            Get
                Return ResourceManager.GetString("str1117", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the rounding radius in the docker and press Apply.</summary>
        Friend ReadOnly Property str1120() As String
            Get
                Return ResourceManager.GetString("str1120", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the two lines to round.</summary>
        Friend ReadOnly Property str1121() As String
            Get
                Return ResourceManager.GetString("str1121", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the rounding radius.</summary>
        Friend ReadOnly Property str1124() As String
            Get
                Return ResourceManager.GetString("str1124", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the start point of the arc.</summary>
        Friend ReadOnly Property str120() As String
            Get
                Return ResourceManager.GetString("str120", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the scale percentages in the docker and press Apply.</summary>
        Friend ReadOnly Property str1201() As String
            Get
                Return ResourceManager.GetString("str1201", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the number of segments in the docker and press Apply.</summary>
        Friend ReadOnly Property str1205() As String
            Get
                Return ResourceManager.GetString("str1205", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the entity to set.</summary>
        Friend ReadOnly Property str121() As String
            Get
                Return ResourceManager.GetString("str121", resourceCulture)
            End Get
        End Property

        ''' <summary>Select an object; the objects joined to it are selected.</summary>
        Friend ReadOnly Property str1215() As String
            Get
                Return ResourceManager.GetString("str1215", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the new position.</summary>
        Friend ReadOnly Property str122() As String
            Get
                Return ResourceManager.GetString("str122", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first corner of the crossing window.</summary>
        Friend ReadOnly Property str1220() As String
            Get
                Return ResourceManager.GetString("str1220", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the objects to make symmetrical.</summary>
        Friend ReadOnly Property str1221() As String
            Get
                Return ResourceManager.GetString("str1221", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first point of the specification line.</summary>
        Friend ReadOnly Property str1235() As String
            Get
                Return ResourceManager.GetString("str1235", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the end point of the specification line.</summary>
        Friend ReadOnly Property str1236() As String
            Get
                Return ResourceManager.GetString("str1236", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the position of the specification.</summary>
        Friend ReadOnly Property str1237() As String
            Get
                Return ResourceManager.GetString("str1237", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the object whose values to change.</summary>
        Friend ReadOnly Property str1243() As String
            Get
                Return ResourceManager.GetString("str1243", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the object to apply the values to.</summary>
        Friend ReadOnly Property str1252() As String
            Get
                Return ResourceManager.GetString("str1252", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the object to meet.</summary>
        Friend ReadOnly Property str1291() As String
            Get
                Return ResourceManager.GetString("str1291", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the second object to intersect.</summary>
        Friend ReadOnly Property str1292() As String
            Get
                Return ResourceManager.GetString("str1292", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the end of the selected line to square from.</summary>
        Friend ReadOnly Property str1300() As String
            Get
                Return ResourceManager.GetString("str1300", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the length in the docker and press Apply.</summary>
        Friend ReadOnly Property str1301() As String
            Get
                Return ResourceManager.GetString("str1301", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter the length of the square line.</summary>
        Friend ReadOnly Property str1302() As String
            Get
                Return ResourceManager.GetString("str1302", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the position of the text.</summary>
        Friend ReadOnly Property str1405() As String
            Get
                Return ResourceManager.GetString("str1405", resourceCulture)
            End Get
        End Property

        ''' <summary>Please select the objects to measure and fill in both lengths.</summary>
        Friend ReadOnly Property str1420() As String
            Get
                Return ResourceManager.GetString("str1420", resourceCulture)
            End Get
        End Property

        ''' <summary>Please fill in both lengths.</summary>
        Friend ReadOnly Property str1421() As String
            Get
                Return ResourceManager.GetString("str1421", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first corner of the zoom window.</summary>
        Friend ReadOnly Property str1600() As String
            Get
                Return ResourceManager.GetString("str1600", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the opposite corner of the zoom window.</summary>
        Friend ReadOnly Property str1601() As String
            Get
                Return ResourceManager.GetString("str1601", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the object to break.</summary>
        Friend ReadOnly Property str200() As String
            Get
                Return ResourceManager.GetString("str200", resourceCulture)
            End Get
        End Property

        ''' <summary>Please select the objects first.</summary>
        Friend ReadOnly Property str2000() As String
            Get
                Return ResourceManager.GetString("str2000", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first point.</summary>
        Friend ReadOnly Property str201() As String
            Get
                Return ResourceManager.GetString("str201", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the second point.</summary>
        Friend ReadOnly Property str202() As String
            Get
                Return ResourceManager.GetString("str202", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the centre of the circle.</summary>
        Friend ReadOnly Property str310() As String
            Get
                Return ResourceManager.GetString("str310", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first line of the angle.</summary>
        Friend ReadOnly Property str311() As String
            Get
                Return ResourceManager.GetString("str311", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first dot.</summary>
        Friend ReadOnly Property str315() As String
            Get
                Return ResourceManager.GetString("str315", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the line to copy parallel.</summary>
        Friend ReadOnly Property str3151() As String
            Get
                Return ResourceManager.GetString("str3151", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the next dot.</summary>
        Friend ReadOnly Property str316() As String
            Get
                Return ResourceManager.GetString("str316", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the side to place the copy on.</summary>
        Friend ReadOnly Property str3161() As String
            Get
                Return ResourceManager.GetString("str3161", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the base point of the copy.</summary>
        Friend ReadOnly Property str320() As String
            Get
                Return ResourceManager.GetString("str320", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the point to copy to.</summary>
        Friend ReadOnly Property str321() As String
            Get
                Return ResourceManager.GetString("str321", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the number of copies, then select the base point.</summary>
        Friend ReadOnly Property str322() As String
            Get
                Return ResourceManager.GetString("str322", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter the number of copies.</summary>
        Friend ReadOnly Property str323() As String
            Get
                Return ResourceManager.GetString("str323", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the start point of the curve.</summary>
        Friend ReadOnly Property str330() As String
            Get
                Return ResourceManager.GetString("str330", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the second point of the mirror line.</summary>
        Friend ReadOnly Property str331() As String
            Get
                Return ResourceManager.GetString("str331", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first point of the mirror line.</summary>
        Friend ReadOnly Property str332() As String
            Get
                Return ResourceManager.GetString("str332", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the values in the docker and press Apply.</summary>
        Friend ReadOnly Property str405() As String
            Get
                Return ResourceManager.GetString("str405", resourceCulture)
            End Get
        End Property

        ''' <summary>The drawing has changed. Clear it and start a new drawing?</summary>
        Friend ReadOnly Property str410() As String
            Get
                Return ResourceManager.GetString("str410", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the object to lengthen or shorten.</summary>
        Friend ReadOnly Property str500() As String
            Get
                Return ResourceManager.GetString("str500", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the boundary to extend to.</summary>
        Friend ReadOnly Property str501() As String
            Get
                Return ResourceManager.GetString("str501", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the start point of the line.</summary>
        Friend ReadOnly Property str700() As String
            Get
                Return ResourceManager.GetString("str700", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the opposite corner.</summary>
        Friend ReadOnly Property str701() As String
            Get
                Return ResourceManager.GetString("str701", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the end of the selected line to measure from.</summary>
        Friend ReadOnly Property str710() As String
            Get
                Return ResourceManager.GetString("str710", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the distance in the docker and press Apply.</summary>
        Friend ReadOnly Property str712() As String
            Get
                Return ResourceManager.GetString("str712", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter the distance.</summary>
        Friend ReadOnly Property str713() As String
            Get
                Return ResourceManager.GetString("str713", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the object whose point to move.</summary>
        Friend ReadOnly Property str750() As String
            Get
                Return ResourceManager.GetString("str750", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the first point of the diagonal line.</summary>
        Friend ReadOnly Property str751() As String
            Get
                Return ResourceManager.GetString("str751", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the line to make the diagonal line parallel to.</summary>
        Friend ReadOnly Property str752() As String
            Get
                Return ResourceManager.GetString("str752", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the line to mirror across.</summary>
        Friend ReadOnly Property str810() As String
            Get
                Return ResourceManager.GetString("str810", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the mirror line.</summary>
        Friend ReadOnly Property str811() As String
            Get
                Return ResourceManager.GetString("str811", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the second line to round.</summary>
        Friend ReadOnly Property str825() As String
            Get
                Return ResourceManager.GetString("str825", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the second line to fillet.</summary>
        Friend ReadOnly Property str827() As String
            Get
                Return ResourceManager.GetString("str827", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the mitre distances in the docker and press Apply.</summary>
        Friend ReadOnly Property str830() As String
            Get
                Return ResourceManager.GetString("str830", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the two seam lines to mitre.</summary>
        Friend ReadOnly Property str831() As String
            Get
                Return ResourceManager.GetString("str831", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter both mitre distances.</summary>
        Friend ReadOnly Property str833() As String
            Get
                Return ResourceManager.GetString("str833", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the offset distance in the docker and press Apply.</summary>
        Friend ReadOnly Property str900() As String
            Get
                Return ResourceManager.GetString("str900", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the object to offset, then the side to offset to.</summary>
        Friend ReadOnly Property str901() As String
            Get
                Return ResourceManager.GetString("str901", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter the offset distance.</summary>
        Friend ReadOnly Property str902() As String
            Get
                Return ResourceManager.GetString("str902", resourceCulture)
            End Get
        End Property

        ''' <summary>Enter the span angle and the number of copies, then select the centre point.</summary>
        Friend ReadOnly Property str950() As String
            Get
                Return ResourceManager.GetString("str950", resourceCulture)
            End Get
        End Property

        ''' <summary>Select the centre point of the radial copy.</summary>
        Friend ReadOnly Property str951() As String
            Get
                Return ResourceManager.GetString("str951", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter the span angle.</summary>
        Friend ReadOnly Property str952() As String
            Get
                Return ResourceManager.GetString("str952", resourceCulture)
            End Get
        End Property

        ''' <summary>Please enter the number of copies.</summary>
        Friend ReadOnly Property str953() As String
            Get
                Return ResourceManager.GetString("str953", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
