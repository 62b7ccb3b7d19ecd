Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BelneVo.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property HideTags() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HideTags", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ShowTags() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ShowTags", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Error cannot find the PND file.
        ''' </summary>
        Friend ReadOnly Property str120() As String
            Get
                Return ResourceManager.GetString("str120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to File does not appear to have the legacy PND format.
        ''' </summary>
        Friend ReadOnly Property str121() As String
            Get
                Return ResourceManager.GetString("str121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to File does not appear to have the pattern format.
        ''' </summary>
        Friend ReadOnly Property str122() As String
            Get
                Return ResourceManager.GetString("str122", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Error file does not exist.
        ''' </summary>
        Friend ReadOnly Property str1405() As String
            Get
                Return ResourceManager.GetString("str1405", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Error file already exist do you want to replace it ?
        ''' </summary>
        Friend ReadOnly Property str1420() As String
            Get
                Return ResourceManager.GetString("str1420", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to file already exist.
        ''' </summary>
        Friend ReadOnly Property str1421() As String
            Get
                Return ResourceManager.GetString("str1421", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Select a pattern (relationship or piece).
        ''' </summary>
        Friend ReadOnly Property str1600() As String
            Get
                Return ResourceManager.GetString("str1600", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Select a pattern (relationship or piece)..
        ''' </summary>
        Friend ReadOnly Property str16001() As String
            Get
                Return ResourceManager.GetString("str16001", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Select a grain line..
        ''' </summary>
        Friend ReadOnly Property str1601() As String
            Get
                Return ResourceManager.GetString("str1601", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Select a grain line.
        ''' </summary>
        Friend ReadOnly Property str16011() As String
            Get
                Return ResourceManager.GetString("str16011", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Error cannot delete a body part which has graded pieces.
        ''' </summary>
        Friend ReadOnly Property str500() As String
            Get
                Return ResourceManager.GetString("str500", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Error cannot delete a relationship which has graded pieces.
        ''' </summary>
        Friend ReadOnly Property str501() As String
            Get
                Return ResourceManager.GetString("str501", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Error cannot delete relationships which has graded pieces.
        ''' </summary>
        Friend ReadOnly Property str700() As String
            Get
                Return ResourceManager.GetString("str700", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Error cannot delete body parts which has graded pieces.
        ''' </summary>
        Friend ReadOnly Property str701() As String
            Get
                Return ResourceManager.GetString("str701", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bicep.
        ''' </summary>
        Friend ReadOnly Property strBicep() As String
            Get
                Return ResourceManager.GetString("strBicep", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bust.
        ''' </summary>
        Friend ReadOnly Property strBraBust() As String
            Get
                Return ResourceManager.GetString("strBraBust", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bra Bust Point.
        ''' </summary>
        Friend ReadOnly Property strBraBustPt() As String
            Get
                Return ResourceManager.GetString("strBraBustPt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bra Cup.
        ''' </summary>
        Friend ReadOnly Property strBraCup() As String
            Get
                Return ResourceManager.GetString("strBraCup", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Back Arm Scye.
        ''' </summary>
        Friend ReadOnly Property strBSlope() As String
            Get
                Return ResourceManager.GetString("strBSlope", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bust Curve Point.
        ''' </summary>
        Friend ReadOnly Property strBustCurve() As String
            Get
                Return ResourceManager.GetString("strBustCurve", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bust Mound.
        ''' </summary>
        Friend ReadOnly Property strBustMound() As String
            Get
                Return ResourceManager.GetString("strBustMound", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bust Point.
        ''' </summary>
        Friend ReadOnly Property strBustPt() As String
            Get
                Return ResourceManager.GetString("strBustPt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Bust Radius.
        ''' </summary>
        Friend ReadOnly Property strBustRadius() As String
            Get
                Return ResourceManager.GetString("strBustRadius", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Back Width.
        ''' </summary>
        Friend ReadOnly Property strBWidth() As String
            Get
                Return ResourceManager.GetString("strBWidth", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cervicale Back Length (cross).
        ''' </summary>
        Friend ReadOnly Property strCb() As String
            Get
                Return ResourceManager.GetString("strCb", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cervicale Front Length (cross).
        ''' </summary>
        Friend ReadOnly Property strCf() As String
            Get
                Return ResourceManager.GetString("strCf", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Chest.
        ''' </summary>
        Friend ReadOnly Property strChest() As String
            Get
                Return ResourceManager.GetString("strChest", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Crotch length.
        ''' </summary>
        Friend ReadOnly Property strCrotch() As String
            Get
                Return ResourceManager.GetString("strCrotch", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Front Arm Scye.
        ''' </summary>
        Friend ReadOnly Property strFSlope() As String
            Get
                Return ResourceManager.GetString("strFSlope", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Front Width.
        ''' </summary>
        Friend ReadOnly Property strFWidth() As String
            Get
                Return ResourceManager.GetString("strFWidth", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Height.
        ''' </summary>
        Friend ReadOnly Property strHeight() As String
            Get
                Return ResourceManager.GetString("strHeight", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Hip.
        ''' </summary>
        Friend ReadOnly Property strHip() As String
            Get
                Return ResourceManager.GetString("strHip", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Neck.
        ''' </summary>
        Friend ReadOnly Property strNeck() As String
            Get
                Return ResourceManager.GetString("strNeck", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Shoulder Line Length (shoulder length).
        ''' </summary>
        Friend ReadOnly Property strShlth() As String
            Get
                Return ResourceManager.GetString("strShlth", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Shoulder - Bust Point.
        ''' </summary>
        Friend ReadOnly Property strShoulderBustPt() As String
            Get
                Return ResourceManager.GetString("strShoulderBustPt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Shoulder Width (bust width).
        ''' </summary>
        Friend ReadOnly Property strShWrist() As String
            Get
                Return ResourceManager.GetString("strShWrist", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Waist.
        ''' </summary>
        Friend ReadOnly Property strWaist() As String
            Get
                Return ResourceManager.GetString("strWaist", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Weight.
        ''' </summary>
        Friend ReadOnly Property strWeight() As String
            Get
                Return ResourceManager.GetString("strWeight", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
