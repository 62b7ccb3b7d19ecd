Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The program's prompt strings (My/Resources/Resources.resx).</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("CameoPDS8.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property str101() As String
            Get
                Return ResourceManager.GetString("str101", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str102() As String
            Get
                Return ResourceManager.GetString("str102", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str103() As String
            Get
                Return ResourceManager.GetString("str103", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str104() As String
            Get
                Return ResourceManager.GetString("str104", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str105() As String
            Get
                Return ResourceManager.GetString("str105", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str106() As String
            Get
                Return ResourceManager.GetString("str106", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str107() As String
            Get
                Return ResourceManager.GetString("str107", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str108() As String
            Get
                Return ResourceManager.GetString("str108", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str120() As String
            Get
                Return ResourceManager.GetString("str120", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str121() As String
            Get
                Return ResourceManager.GetString("str121", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str122() As String
            Get
                Return ResourceManager.GetString("str122", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str200() As String
            Get
                Return ResourceManager.GetString("str200", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str201() As String
            Get
                Return ResourceManager.GetString("str201", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str202() As String
            Get
                Return ResourceManager.GetString("str202", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str310() As String
            Get
                Return ResourceManager.GetString("str310", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str311() As String
            Get
                Return ResourceManager.GetString("str311", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str315() As String
            Get
                Return ResourceManager.GetString("str315", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str316() As String
            Get
                Return ResourceManager.GetString("str316", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str320() As String
            Get
                Return ResourceManager.GetString("str320", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str321() As String
            Get
                Return ResourceManager.GetString("str321", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str322() As String
            Get
                Return ResourceManager.GetString("str322", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str323() As String
            Get
                Return ResourceManager.GetString("str323", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str330() As String
            Get
                Return ResourceManager.GetString("str330", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str331() As String
            Get
                Return ResourceManager.GetString("str331", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str332() As String
            Get
                Return ResourceManager.GetString("str332", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str400() As String
            Get
                Return ResourceManager.GetString("str400", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str401() As String
            Get
                Return ResourceManager.GetString("str401", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str402() As String
            Get
                Return ResourceManager.GetString("str402", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str403() As String
            Get
                Return ResourceManager.GetString("str403", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str404() As String
            Get
                Return ResourceManager.GetString("str404", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str405() As String
            Get
                Return ResourceManager.GetString("str405", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str406() As String
            Get
                Return ResourceManager.GetString("str406", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str407() As String
            Get
                Return ResourceManager.GetString("str407", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str410() As String
            Get
                Return ResourceManager.GetString("str410", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str450() As String
            Get
                Return ResourceManager.GetString("str450", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str451() As String
            Get
                Return ResourceManager.GetString("str451", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str452() As String
            Get
                Return ResourceManager.GetString("str452", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str453() As String
            Get
                Return ResourceManager.GetString("str453", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str454() As String
            Get
                Return ResourceManager.GetString("str454", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str500() As String
            Get
                Return ResourceManager.GetString("str500", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str501() As String
            Get
                Return ResourceManager.GetString("str501", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str700() As String
            Get
                Return ResourceManager.GetString("str700", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str701() As String
            Get
                Return ResourceManager.GetString("str701", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str710() As String
            Get
                Return ResourceManager.GetString("str710", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str712() As String
            Get
                Return ResourceManager.GetString("str712", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str713() As String
            Get
                Return ResourceManager.GetString("str713", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str750() As String
            Get
                Return ResourceManager.GetString("str750", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str751() As String
            Get
                Return ResourceManager.GetString("str751", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str752() As String
            Get
                Return ResourceManager.GetString("str752", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str800() As String
            Get
                Return ResourceManager.GetString("str800", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str801() As String
            Get
                Return ResourceManager.GetString("str801", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str802() As String
            Get
                Return ResourceManager.GetString("str802", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str803() As String
            Get
                Return ResourceManager.GetString("str803", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str804() As String
            Get
                Return ResourceManager.GetString("str804", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str805() As String
            Get
                Return ResourceManager.GetString("str805", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str806() As String
            Get
                Return ResourceManager.GetString("str806", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str810() As String
            Get
                Return ResourceManager.GetString("str810", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str811() As String
            Get
                Return ResourceManager.GetString("str811", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str815() As String
            Get
                Return ResourceManager.GetString("str815", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str816() As String
            Get
                Return ResourceManager.GetString("str816", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str820() As String
            Get
                Return ResourceManager.GetString("str820", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str821() As String
            Get
                Return ResourceManager.GetString("str821", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str825() As String
            Get
                Return ResourceManager.GetString("str825", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str826() As String
            Get
                Return ResourceManager.GetString("str826", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str827() As String
            Get
                Return ResourceManager.GetString("str827", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str830() As String
            Get
                Return ResourceManager.GetString("str830", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str831() As String
            Get
                Return ResourceManager.GetString("str831", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str832() As String
            Get
                Return ResourceManager.GetString("str832", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str833() As String
            Get
                Return ResourceManager.GetString("str833", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str900() As String
            Get
                Return ResourceManager.GetString("str900", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str901() As String
            Get
                Return ResourceManager.GetString("str901", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str902() As String
            Get
                Return ResourceManager.GetString("str902", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str905() As String
            Get
                Return ResourceManager.GetString("str905", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str910() As String
            Get
                Return ResourceManager.GetString("str910", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str911() As String
            Get
                Return ResourceManager.GetString("str911", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str950() As String
            Get
                Return ResourceManager.GetString("str950", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str951() As String
            Get
                Return ResourceManager.GetString("str951", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str952() As String
            Get
                Return ResourceManager.GetString("str952", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str953() As String
            Get
                Return ResourceManager.GetString("str953", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1100() As String
            Get
                Return ResourceManager.GetString("str1100", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1101() As String
            Get
                Return ResourceManager.GetString("str1101", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1109() As String
            Get
                Return ResourceManager.GetString("str1109", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1110() As String
            Get
                Return ResourceManager.GetString("str1110", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1112() As String
            Get
                Return ResourceManager.GetString("str1112", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1113() As String
            Get
                Return ResourceManager.GetString("str1113", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1114() As String
            Get
                Return ResourceManager.GetString("str1114", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1115() As String
            Get
                Return ResourceManager.GetString("str1115", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1116() As String
            Get
                Return ResourceManager.GetString("str1116", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1117() As String
            Get
                Return ResourceManager.GetString("str1117", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1120() As String
            Get
                Return ResourceManager.GetString("str1120", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1121() As String
            Get
                Return ResourceManager.GetString("str1121", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1122() As String
            Get
                Return ResourceManager.GetString("str1122", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1123() As String
            Get
                Return ResourceManager.GetString("str1123", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1124() As String
            Get
                Return ResourceManager.GetString("str1124", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1150() As String
            Get
                Return ResourceManager.GetString("str1150", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1201() As String
            Get
                Return ResourceManager.GetString("str1201", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1202() As String
            Get
                Return ResourceManager.GetString("str1202", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1205() As String
            Get
                Return ResourceManager.GetString("str1205", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1215() As String
            Get
                Return ResourceManager.GetString("str1215", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1220() As String
            Get
                Return ResourceManager.GetString("str1220", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1221() As String
            Get
                Return ResourceManager.GetString("str1221", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1235() As String
            Get
                Return ResourceManager.GetString("str1235", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1236() As String
            Get
                Return ResourceManager.GetString("str1236", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1237() As String
            Get
                Return ResourceManager.GetString("str1237", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1240() As String
            Get
                Return ResourceManager.GetString("str1240", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1241() As String
            Get
                Return ResourceManager.GetString("str1241", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1242() As String
            Get
                Return ResourceManager.GetString("str1242", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1243() As String
            Get
                Return ResourceManager.GetString("str1243", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1244() As String
            Get
                Return ResourceManager.GetString("str1244", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1245() As String
            Get
                Return ResourceManager.GetString("str1245", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1250() As String
            Get
                Return ResourceManager.GetString("str1250", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1251() As String
            Get
                Return ResourceManager.GetString("str1251", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1252() As String
            Get
                Return ResourceManager.GetString("str1252", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1253() As String
            Get
                Return ResourceManager.GetString("str1253", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1254() As String
            Get
                Return ResourceManager.GetString("str1254", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1291() As String
            Get
                Return ResourceManager.GetString("str1291", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1292() As String
            Get
                Return ResourceManager.GetString("str1292", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1295() As String
            Get
                Return ResourceManager.GetString("str1295", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1296() As String
            Get
                Return ResourceManager.GetString("str1296", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1300() As String
            Get
                Return ResourceManager.GetString("str1300", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1301() As String
            Get
                Return ResourceManager.GetString("str1301", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1302() As String
            Get
                Return ResourceManager.GetString("str1302", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1401() As String
            Get
                Return ResourceManager.GetString("str1401", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1402() As String
            Get
                Return ResourceManager.GetString("str1402", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1403() As String
            Get
                Return ResourceManager.GetString("str1403", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1404() As String
            Get
                Return ResourceManager.GetString("str1404", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1405() As String
            Get
                Return ResourceManager.GetString("str1405", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1410() As String
            Get
                Return ResourceManager.GetString("str1410", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1411() As String
            Get
                Return ResourceManager.GetString("str1411", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1412() As String
            Get
                Return ResourceManager.GetString("str1412", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1413() As String
            Get
                Return ResourceManager.GetString("str1413", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1414() As String
            Get
                Return ResourceManager.GetString("str1414", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1420() As String
            Get
                Return ResourceManager.GetString("str1420", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1421() As String
            Get
                Return ResourceManager.GetString("str1421", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1600() As String
            Get
                Return ResourceManager.GetString("str1600", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1601() As String
            Get
                Return ResourceManager.GetString("str1601", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str1700() As String
            Get
                Return ResourceManager.GetString("str1700", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str2000() As String
            Get
                Return ResourceManager.GetString("str2000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str3151() As String
            Get
                Return ResourceManager.GetString("str3151", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str3161() As String
            Get
                Return ResourceManager.GetString("str3161", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str10040() As String
            Get
                Return ResourceManager.GetString("str10040", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str10041() As String
            Get
                Return ResourceManager.GetString("str10041", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str11083() As String
            Get
                Return ResourceManager.GetString("str11083", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str11084() As String
            Get
                Return ResourceManager.GetString("str11084", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str11104() As String
            Get
                Return ResourceManager.GetString("str11104", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str11149() As String
            Get
                Return ResourceManager.GetString("str11149", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str11750() As String
            Get
                Return ResourceManager.GetString("str11750", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str11751() As String
            Get
                Return ResourceManager.GetString("str11751", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property str11752() As String
            Get
                Return ResourceManager.GetString("str11752", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
