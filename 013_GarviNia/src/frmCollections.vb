''' <summary>
''' Shows a collections catalog as generated HTML in a web browser control and lets the page's
''' script call back into this form through ObjectForScripting and the COM-visible class. Loading
''' resets the style and collection state and builds the HTML file before navigating to it. When the
''' page calls GetStyleName with a collection code, the method sets global style state, picks the
''' next form, shows it and disposes this one. Done and Home instead return to a previous style
''' screen or the welcome form.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)> _
<System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Public Class frmCollections
    ''' <summary>
    ''' True while the Load handler runs; the Finally block clears it even if loading throws.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private Sub frmCollections_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            bIsLoading = True
            Cursor = Cursors.WaitCursor

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3
            ' Setting gsFormFlag to this form's name lets btnDone_Click spot it and fall back to
            ' frmWelcome instead of reopening this screen.
            gsFormFlag = Name
            gsHelpFlag = Name
            giGarmentType = 0

            ResetStyleName(True)

            ResetCollectionsStructures()

            With webCatalog
                ' Exposing the form here lets the catalog page's script call its public methods,
                ' such as GetStyleName.
                .ObjectForScripting = Me
                .ScriptErrorsSuppressed = True
            End With

            GenerateCollectionsHTML()
            ' The browser only navigates if the generated file exists, so a failed generation
            ' leaves it empty instead of raising an error.
            If System.IO.File.Exists(gsCollectionsHTML) Then
                webCatalog.Navigate(gsCollectionsHTML)
            End If

            udtStyleText.UStyle = String.Empty

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            bIsLoading = False
        End Try
    End Sub

 
    ''' <summary>
    ''' Done and Home share this handler.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick, btnHome.ItemClick
        gbHideForm = False

        ' Coming from an earlier style screen restores the saved garment type; otherwise any other
        ' form already named in gsFormFlag is kept.
        If GetPreviousStyleScreenFlag() = True Then
            giGarmentType = giTempGarmentType
            gsFormFlag = GetFormNameForCreateStyle()

        Else

            If gsFormFlag = String.Empty Or gsFormFlag = Name Then
                gsFormFlag = "frmWelcome"

            End If

        End If

        ShowForm()
        ' This form is disposed only after ShowForm returns.
        Dispose()

    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Public Sub GetStyleName(ByVal sCollectionName As String, ByVal iGarmentType As Integer)
        Try
            frmMain.Cursor = Cursors.WaitCursor
            Cursor = Cursors.WaitCursor

            giGarmentType = iGarmentType
            udtDefault.GarmentType = giGarmentType

            ' For example, "PMB06" selects frmESkirts with "Deco Skirts". A code with no Case
            ' leaves gsFormFlag and CollectionDescription at their earlier values, while
            ' CollectionName still takes the new code.
            Select Case sCollectionName
                Case "PMB01"
                    gsFormFlag = "frmHistoric"
                    udtStyle.CollectionDescription = "Ancient to 15th C"

                Case "PMB02"
                    gsFormFlag = "frmHistoric"
                    udtStyle.CollectionDescription = "16th C to 19th C"

                Case "PMB03"
                    gsFormFlag = "frmHistoric"
                    udtStyle.CollectionDescription = "Undergarments"

                Case "PMB04"
                    gsFormFlag = "frmHistoric"
                    udtStyle.CollectionDescription = "Accessories"

                Case "PMB05"
                    gsFormFlag = "frmEDresses"
                    udtStyle.CollectionDescription = "Deco Tops"

                Case "PMB07"
                    gsFormFlag = "frmEDresses"
                    udtStyle.CollectionDescription = "Wearable Art"

                Case "PMB06"
                    gsFormFlag = "frmESkirts"
                    udtStyle.CollectionDescription = "Deco Skirts"

                Case "PMB08"
                    gsFormFlag = "frmEthnic"
                    udtStyle.CollectionDescription = "Ethnic Styles"
            End Select

            udtStyle.CollectionName = sCollectionName

            gsCollection = sCollectionName

            ' These flags are cleared before UpdateSettings, SetInitialMeasurements and ShowForm
            ' run.
            gbLoadStyle = False
            gbHideForm = False
            gbOpenStyle = False

            UpdateSettings()
            SetInitialMeasurements()
            ShowForm()


            Dispose()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub
End Class
