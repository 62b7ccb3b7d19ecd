Imports System.Reflection

''' <summary>
''' The style designer's front (gsDrawFrontCAD) and back (gsDrawBackCAD) drawings. Each garment's
''' routine places, from the symbol libraries LoadDrawingSymbolFiles has loaded, the garment's
''' style body and one symbol per design choice, named after the garment, the choice and the view,
''' e.g. "BlouseStyle3Front", "BlouseFNeckline2Back". A name the libraries lack is skipped.
''' </summary>
Module modLFLDrawings

    Friend Sub VELROVEXGetAccessoriesDrawing()
        PlaceStyleDrawing("Accessories")
    End Sub

    Friend Sub VELROVEXGetActivewearDrawing()
        PlaceStyleDrawing("Activewear")
    End Sub

    Friend Sub VELROVEXGetBlouseDrawing()
        PlaceStyleDrawing("Blouse")
    End Sub

    Friend Sub VELROVEXGetDressDrawing()
        PlaceStyleDrawing("Dress")
    End Sub

    Friend Sub VELROVEXGetFoundationDrawing()
        PlaceStyleDrawing("Foundation")
    End Sub

    Friend Sub VELROVEXGetJacketDrawing()
        PlaceStyleDrawing("Jacket")
    End Sub

    Friend Sub VELROVEXGetJumpsuitDrawing()
        PlaceStyleDrawing("Jumpsuit")
    End Sub

    Friend Sub VELROVEXGetPantsDrawing()
        PlaceStyleDrawing("Pants")
    End Sub

    Friend Sub VELROVEXGetSheathDrawing()
        PlaceStyleDrawing("Sheath")
    End Sub

    Friend Sub VELROVEXGetSkirtDrawing()
        PlaceStyleDrawing("Skirt")
    End Sub

    Friend Sub VELROVEXGetSwimwearDrawing()
        PlaceStyleDrawing("Swimwear")
    End Sub

    Friend Sub VELSANIAGetAccessoriesDrawing()
        PlaceStyleDrawing("Accessories")
    End Sub

    Friend Sub VELSANIAGetBlouseDrawing()
        PlaceStyleDrawing("Blouse")
    End Sub

    Friend Sub VELSANIAGetDressDrawing()
        PlaceStyleDrawing("Dress")
    End Sub

    Friend Sub VELSANIAGetInfantsDrawing()
        PlaceStyleDrawing("Infants")
    End Sub

    Friend Sub VELSANIAGetJacketDrawing()
        PlaceStyleDrawing("Jacket")
    End Sub

    Friend Sub VELSANIAGetJumpsuitDrawing()
        PlaceStyleDrawing("Jumpsuit")
    End Sub

    Friend Sub VELSANIAGetPantsDrawing()
        PlaceStyleDrawing("Pants")
    End Sub

    Friend Sub VELSANIAGetSkirtDrawing()
        PlaceStyleDrawing("Skirt")
    End Sub

    Friend Sub VELSANIAGetSwimwearDrawing()
        PlaceStyleDrawing("Swimwear")
    End Sub

    Friend Sub VELSANIAGetToddlersDrawing()
        PlaceStyleDrawing("Toddlers")
    End Sub

    Friend Sub CYVERAGetAccessoriesDrawing()
        PlaceStyleDrawing("Accessories")
    End Sub

    Friend Sub CYVERAGetJacketDrawing()
        PlaceStyleDrawing("Jacket")
    End Sub

    Friend Sub CYVERAGetJumpsuitDrawing()
        PlaceStyleDrawing("Jumpsuit")
    End Sub

    Friend Sub CYVERAGetPantsDrawing()
        PlaceStyleDrawing("Pants")
    End Sub

    Friend Sub CYVERAGetShirtDrawing()
        PlaceStyleDrawing("Shirt")
    End Sub

    ''' <summary>
    ''' Places the style body, then each design choice udtStyle holds (a non-zero number), in the
    ''' front and the back view, all at the origin so the pieces line up; then shows them whole.
    ''' </summary>
    Friend Sub PlaceStyleDrawing(ByVal sGarment As String)
        Dim dpOrigin As Point2d
        Try
            For Each sName As String In StyleSymbolNames(sGarment)
                PlaceDrawingSymbolBP(sName & "Front", dpOrigin)
                PlaceBackDrawingSymbolBP(sName & "Back", dpOrigin)
            Next
            gsDrawFrontCAD.ZoomAllTool()
            gsDrawBackCAD.ZoomAllTool()
        Catch ex As Exception
            GeneralErrorNoDialog(MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Symbol names of the current style without the view: the garment and its style number
    ''' (UStyle, or LStyle for pants and skirts), then garment, option name and value for every
    ''' other chosen option, e.g. Blouse with UStyle 3 and FNeckline 2 gives "BlouseStyle3",
    ''' "BlouseFNeckline2".
    ''' </summary>
    Friend Function StyleSymbolNames(ByVal sGarment As String) As List(Of String)
        Dim lst As New List(Of String)
        Dim iStyle As Integer = If(giGarmentType = gnPANTS Or giGarmentType = gnSKIRT, udtStyle.LStyle, udtStyle.UStyle)
        lst.Add(sGarment & "Style" & iStyle)
        For Each fld As FieldInfo In GetType(NewStyle).GetFields()
            If fld.Name = "UStyle" Or fld.Name = "LStyle" Then Continue For
            Dim oValue As Object = fld.GetValue(udtStyle)
            If TypeOf oValue Is Integer AndAlso CInt(oValue) <> 0 Then
                lst.Add(sGarment & fld.Name & CInt(oValue))
            ElseIf TypeOf oValue Is Boolean AndAlso CBool(oValue) Then
                lst.Add(sGarment & fld.Name)
            End If
        Next
        Return lst
    End Function

    ''' <summary>Draws the designed style for the current body into CAD2/CAD3 (print and save screens).</summary>
    Friend Sub DrawDesignedStyle()
        Select Case udtGlobal.BodyType
            Case BodyTypes.Men
                CYVERALoadDrawingSymbolFiles()
            Case BodyTypes.Child
                VELSANIALoadDrawingSymbolFiles()
            Case Else
                VELROVEXLoadDrawingSymbolFiles()
        End Select
    End Sub

    ''' <summary>The body's folder for designed styles (gs?ImagesSavePath, as frmSaveNext uses them).</summary>
    Friend Function DesignedStyleFolder() As String
        Select Case udtGlobal.BodyType
            Case BodyTypes.Men
                Return gsMImagesSavePath
            Case BodyTypes.Child
                Return gsCImagesSavePath
            Case Else
                Return gsWImagesSavePath
        End Select
    End Function

    ''' <summary>The designer form flag for the current body (ShowForm).</summary>
    Friend Function DesignerFormFlag() As String
        Select Case udtGlobal.BodyType
            Case BodyTypes.Men
                Return "frmMDesigner"
            Case BodyTypes.Child
                Return "frmCDesigner"
            Case Else
                Return "frmWDesigner"
        End Select
    End Function

End Module
