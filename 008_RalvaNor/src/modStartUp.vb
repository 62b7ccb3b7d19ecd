''' <summary>
''' Maps integer garment codes to women's, men's and children's garment names, and switches the MDI
''' child forms hosted in frmMain according to global form-name flags. Each garment function is a
''' Select Case on the code with a fallback for any unlisted value, so an unknown code never yields
''' an empty string. ShowForm, HideForm and UnloadForms act on the form named in gsFormFlag, and
''' UnloadPrevFormLoaded acts on gsPrevFormLoadedFlag, so callers must set those strings before
''' calling. ShowForm clears gbHideForm, while HideForm sets it only for the print and designer
''' forms.
''' </summary>
Module modStartUp

    ''' <summary>
    ''' Women's designer names cover codes 2 through 12 plus 14. Code 13, code 15 and any other
    ''' unlisted value fall back to "Blouse", so 13 gives "Blouse". Case 14 sits before Case 10, but
    ''' the order has no effect because every case value is distinct.
    ''' </summary>
    Friend Function GetWomenGarmentTypeForDesigner(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType

            Case 2
                GetWomenGarmentTypeForDesigner = "Blouse"
            Case 3
                GetWomenGarmentTypeForDesigner = "Dress"
            Case 4
                GetWomenGarmentTypeForDesigner = "Jacket"
            Case 5
                GetWomenGarmentTypeForDesigner = "Jumpsuit"
            Case 6
                GetWomenGarmentTypeForDesigner = "Pants"
            Case 7
                GetWomenGarmentTypeForDesigner = "Sheath"
            Case 8
                GetWomenGarmentTypeForDesigner = "Skirt"
            Case 9
                GetWomenGarmentTypeForDesigner = "Accessories"
            Case 14
                GetWomenGarmentTypeForDesigner = "Historic"
            Case 10
                GetWomenGarmentTypeForDesigner = "Foundation"
            Case 11
                GetWomenGarmentTypeForDesigner = "Activewear"
            Case 12
                GetWomenGarmentTypeForDesigner = "Swimwear"

            Case Else
                GetWomenGarmentTypeForDesigner = "Blouse"

        End Select

    End Function

    ''' <summary>
    ''' Men's designer names cover only codes 2, 4, 5, 6, 9 and 14. Codes 3, 7, 8 and any other
    ''' value return "Shirt", so 8 gives "Shirt" here although the women's version maps it to
    ''' "Skirt".
    ''' </summary>
    Friend Function GetMenGarmentTypeForDesigner(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType

            Case 2
                GetMenGarmentTypeForDesigner = "Shirt"
            Case 4
                GetMenGarmentTypeForDesigner = "Jacket"
            Case 5
                GetMenGarmentTypeForDesigner = "Jumpsuit"
            Case 6
                GetMenGarmentTypeForDesigner = "Pants"
            Case 9
                GetMenGarmentTypeForDesigner = "Accessories"
            Case 14
                GetMenGarmentTypeForDesigner = "Historic"

            Case Else
                GetMenGarmentTypeForDesigner = "Shirt"

        End Select

    End Function

    ''' <summary>
    ''' Children's designer names cover codes 2, 3, 4, 5, 6, 8, 9, 12, 13 and 15. Unlike the women's
    ''' and men's versions, this function has no case for 14, so 14 returns the fallback "Top".
    ''' </summary>
    Friend Function GetChildrenGarmentTypeForDesigner(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType

            Case 2
                GetChildrenGarmentTypeForDesigner = "Top"
            Case 3
                GetChildrenGarmentTypeForDesigner = "Dress"
            Case 4
                GetChildrenGarmentTypeForDesigner = "Jacket"
            Case 5
                GetChildrenGarmentTypeForDesigner = "Jumpsuit"
            Case 6
                GetChildrenGarmentTypeForDesigner = "Pants"
            Case 8
                GetChildrenGarmentTypeForDesigner = "Skirt"
            Case 12
                GetChildrenGarmentTypeForDesigner = "Swimwear"
            Case 13
                GetChildrenGarmentTypeForDesigner = "Infant"
            Case 15
                GetChildrenGarmentTypeForDesigner = "Toddler"
            Case 9
                GetChildrenGarmentTypeForDesigner = "Accessories"

            Case Else
                GetChildrenGarmentTypeForDesigner = "Top"

        End Select

    End Function

    ''' <summary>
    ''' Unlike the other women's functions, unmatched codes here return "Fit Garment" rather than a
    ''' garment name, and code 9 gives the singular "Accessory". Code 14 is not listed in this
    ''' function, so it also yields "Fit Garment".
    ''' </summary>
    Friend Function GetWomenGarmentType(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType

            Case 2
                GetWomenGarmentType = "Blouse"
            Case 3
                GetWomenGarmentType = "Dress"
            Case 4
                GetWomenGarmentType = "Jacket"
            Case 5
                GetWomenGarmentType = "Jumpsuit"
            Case 6
                GetWomenGarmentType = "Pants"
            Case 7
                GetWomenGarmentType = "Sheath"
            Case 8
                GetWomenGarmentType = "Skirt"
            Case 9
                GetWomenGarmentType = "Accessory"
            Case 10
                GetWomenGarmentType = "Foundation"
            Case 11
                GetWomenGarmentType = "Activewear"
            Case 12
                GetWomenGarmentType = "Swimwear"

            Case Else
                GetWomenGarmentType = "Fit Garment"

        End Select

    End Function

    ''' <summary>
    ''' Returns plural women's names for saving. Foundation, Activewear and Swimwear stay unchanged,
    ''' and Pants is already plural. Code 14 is not listed, so it falls back to "Blouses" instead of
    ''' a historic name.
    ''' </summary>
    Friend Function GetWomenGarmentTypeForSave(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType

            Case 2
                GetWomenGarmentTypeForSave = "Blouses"
            Case 3
                GetWomenGarmentTypeForSave = "Dresses"
            Case 4
                GetWomenGarmentTypeForSave = "Jackets"
            Case 5
                GetWomenGarmentTypeForSave = "Jumpsuits"
            Case 6
                GetWomenGarmentTypeForSave = "Pants"
            Case 7
                GetWomenGarmentTypeForSave = "Sheaths"
            Case 8
                GetWomenGarmentTypeForSave = "Skirts"
            Case 9
                GetWomenGarmentTypeForSave = "Accessories"
            Case 10
                GetWomenGarmentTypeForSave = "Foundation"
            Case 11
                GetWomenGarmentTypeForSave = "Activewear"
            Case 12
                GetWomenGarmentTypeForSave = "Swimwear"

            Case Else
                GetWomenGarmentTypeForSave = "Blouses"

        End Select

    End Function

    ''' <summary>
    ''' Takes no argument and reads the global giGarmentType instead, so that value must be set
    ''' before the call. The mapping matches GetWomenGarmentType, except that unmatched codes give
    ''' "Blouse" instead of "Fit Garment".
    ''' </summary>
    Friend Function GetWomenGarmentTypeForStyleName() As String

        Select Case giGarmentType

            Case 2
                GetWomenGarmentTypeForStyleName = "Blouse"
            Case 3
                GetWomenGarmentTypeForStyleName = "Dress"
            Case 4
                GetWomenGarmentTypeForStyleName = "Jacket"
            Case 5
                GetWomenGarmentTypeForStyleName = "Jumpsuit"
            Case 6
                GetWomenGarmentTypeForStyleName = "Pants"
            Case 7
                GetWomenGarmentTypeForStyleName = "Sheath"
            Case 8
                GetWomenGarmentTypeForStyleName = "Skirt"
            Case 9
                GetWomenGarmentTypeForStyleName = "Accessory"
            Case 10
                GetWomenGarmentTypeForStyleName = "Foundation"
            Case 11
                GetWomenGarmentTypeForStyleName = "Activewear"
            Case 12
                GetWomenGarmentTypeForStyleName = "Swimwear"

            Case Else
                GetWomenGarmentTypeForStyleName = "Blouse"

        End Select

    End Function

    ''' <summary>
    ''' Returns plural men's names for saving. Code 14, which the designer version maps to
    ''' "Historic", is not listed here and falls back to "Shirts".
    ''' </summary>
    Friend Function GetMenGarmentTypeForSave(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType

            Case 2
                GetMenGarmentTypeForSave = "Shirts"
            Case 4
                GetMenGarmentTypeForSave = "Jackets"
            Case 5
                GetMenGarmentTypeForSave = "Jumpsuits"
            Case 6
                GetMenGarmentTypeForSave = "Pants"
            Case 9
                GetMenGarmentTypeForSave = "Accessories"

            Case Else
                GetMenGarmentTypeForSave = "Shirts"

        End Select

    End Function

    ''' <summary>
    ''' Returns plural children's names for saving and covers the same codes as
    ''' GetChildrenGarmentTypeForDesigner. For example, 13 gives "Infants" and 15 gives "Toddlers",
    ''' and any unlisted code gives "Tops".
    ''' </summary>
    Friend Function GetChildrenGarmentTypeForSave(ByVal iGarmentType As Integer) As String

        Select Case iGarmentType

            Case 2
                GetChildrenGarmentTypeForSave = "Tops"
            Case 3
                GetChildrenGarmentTypeForSave = "Dresses"
            Case 4
                GetChildrenGarmentTypeForSave = "Jackets"
            Case 5
                GetChildrenGarmentTypeForSave = "Jumpsuits"
            Case 6
                GetChildrenGarmentTypeForSave = "Pants"
            Case 8
                GetChildrenGarmentTypeForSave = "Skirts"
            Case 12
                GetChildrenGarmentTypeForSave = "Swimwear"
            Case 13
                GetChildrenGarmentTypeForSave = "Infants"
            Case 15
                GetChildrenGarmentTypeForSave = "Toddlers"
            Case 9
                GetChildrenGarmentTypeForSave = "Accessories"

            Case Else
                GetChildrenGarmentTypeForSave = "Tops"

        End Select

    End Function

    ''' <summary>
    ''' Shows the form named by gsFormFlag as a maximized MDI child of frmMain; a flag that matches
    ''' no case shows nothing. Any exception goes to GeneralError together with this method's name,
    ''' which is read through reflection rather than written as a literal.
    ''' </summary>
    Friend Sub ShowForm()
        Try
            ' Cleared before the switch, so the flag is False after every call, even when no form
            ' matches.
            gbHideForm = False

            Select Case (gsFormFlag)
                Case "frmWelcome"
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                Case "frmEditor"
                    frmEditor.MdiParent = frmMain
                    frmEditor.WindowState = FormWindowState.Maximized
                    frmEditor.Show()
                Case "frmPrint"
                    ' Before showing, the print and designer forms point gsDrawFrontCAD,
                    ' gsDrawBackCAD, CAD2 and CAD3 at their own CAD3 control. Code that draws
                    ' through these globals afterwards therefore works on the form being shown.
                    ' The welcome, editor and save forms leave these globals unchanged.
                    gsDrawFrontCAD = frmPrint.CAD3
                    gsDrawBackCAD = frmPrint.CAD3
                    CAD2 = frmPrint.CAD3
                    CAD3 = frmPrint.CAD3
                    frmPrint.MdiParent = frmMain
                    frmPrint.WindowState = FormWindowState.Maximized
                    frmPrint.Show()
                Case "frmSave"
                    frmSave.MdiParent = frmMain
                    frmSave.WindowState = FormWindowState.Maximized
                    frmSave.Show()
                Case "frmWDesigner"
                    gsDrawFrontCAD = frmWDesigner.CAD3
                    gsDrawBackCAD = frmWDesigner.CAD3
                    CAD2 = frmWDesigner.CAD3
                    CAD3 = frmWDesigner.CAD3
                    frmWDesigner.MdiParent = frmMain
                    frmWDesigner.WindowState = FormWindowState.Maximized
                    frmWDesigner.Show()
                Case "frmMDesigner"
                    gsDrawFrontCAD = frmMDesigner.CAD3
                    gsDrawBackCAD = frmMDesigner.CAD3
                    CAD2 = frmMDesigner.CAD3
                    CAD3 = frmMDesigner.CAD3
                    frmMDesigner.MdiParent = frmMain
                    frmMDesigner.WindowState = FormWindowState.Maximized
                    frmMDesigner.Show()
                Case "frmCDesigner"
                    gsDrawFrontCAD = frmCDesigner.CAD3
                    gsDrawBackCAD = frmCDesigner.CAD3
                    CAD2 = frmCDesigner.CAD3
                    CAD3 = frmCDesigner.CAD3
                    frmCDesigner.MdiParent = frmMain
                    frmCDesigner.WindowState = FormWindowState.Maximized
                    frmCDesigner.Show()
            End Select
        Catch ex As Exception
            Dim sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the form named by gsFormFlag without disposing it, so the form can be shown again with
    ''' its state intact. gbHideForm is set True only for the print form and the three designer
    ''' forms. Hiding the welcome, save or editor form leaves the flag at whatever value it already
    ''' had.
    ''' </summary>
    Friend Sub HideForm()
        Select Case (gsFormFlag)
            Case "frmWelcome"
                frmWelcome.Hide()
            Case "frmPrint"
                frmPrint.Hide()
                gbHideForm = True
            Case "frmSave"
                frmSave.Hide()
            Case "frmEditor"
                frmEditor.Hide()
            Case "frmWDesigner"
                frmWDesigner.Hide()
                gbHideForm = True
            Case "frmMDesigner"
                frmMDesigner.Hide()
                gbHideForm = True
            Case "frmCDesigner"
                frmCDesigner.Hide()
                gbHideForm = True
        End Select
    End Sub

    ''' <summary>
    ''' Disposes the form named by gsPrevFormLoadedFlag. Neither gsFormFlag nor gsPrevFormLoadedFlag
    ''' is changed here, so keeping the previous-form flag current is left to callers.
    ''' </summary>
    Friend Sub UnloadPrevFormLoaded()
        Select Case (gsPrevFormLoadedFlag)
            Case "frmWelcome"
                frmWelcome.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmSave"
                frmSave.Dispose()
            Case "frmEditor"
                frmEditor.Dispose()
            Case "frmWDesigner"
                frmWDesigner.Dispose()
            Case "frmMDesigner"
                frmMDesigner.Dispose()
            Case "frmCDesigner"
                frmCDesigner.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Disposes the current form rather than hiding it. When a disposed default form instance is
    ''' referenced again, Visual Basic creates a fresh one, so the form's earlier state is lost.
    ''' </summary>
    Friend Sub UnloadForms()
        Select Case (gsFormFlag)
            Case "frmWelcome"
                frmWelcome.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmSave"
                frmSave.Dispose()
            Case "frmEditor"
                frmEditor.Dispose()
            Case "frmWDesigner"
                frmWDesigner.Dispose()
            Case "frmMDesigner"
                frmMDesigner.Dispose()
            Case "frmCDesigner"
                frmCDesigner.Dispose()
        End Select
        ' This reset runs whether or not a form matched, so a later ShowForm call made without
        ' changing the flag shows the welcome form.
        gsFormFlag = "frmWelcome"
    End Sub

End Module
