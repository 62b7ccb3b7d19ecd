Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Public Class frmSizeQty

  Private sMsg As String    'Message from custom box
  Private iResponse As Integer 'Response from custom box
  Private bIsLoading As Boolean = True  'Form is loading
  Private bSaved As Boolean 'Sizes have been saved
  ''' <summary>
  ''' Evaluated once, when the form instance is created. The count of selected styles at that moment
  ''' becomes the first index into giSizesQty and giSizesCount.
  ''' </summary>
  Private iStyleCount As Integer = frmLayoutSetup.lstSelectedStyles.Items.Count

  Private Sub frmSizesQty_Load(ByVal eventsender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Try

      'Set the skin for the form
      Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
      ' The lblSize and txtQty arrays must exist before LoadSizes indexes them.
      LoadSizeQtyControlArrays()

      'Load the available sizes
      LoadSizes()

    Catch excError As Exception

      'Trap any error
      Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excError)

    Finally
      'Form no longer loading
      bIsLoading = False
    End Try
  End Sub

  Private Sub LoadSizes()
    Try

      'Style
      lblStyleName.Text = udtStyle.StyleNum

      'Size range
      lblSizeRange.Text = udtStyle.SizeRange

      'If a size range has been selected then load the sizes
      If udtStyle.SizeRange <> "" Then

        'Load the sizes associated with the selected size range
        LoadSizeRangeRecord()

        'Size labels
        For iCount As Integer = 0 To udtSizeRange.SizeCount - 1
          lblSize(iCount).Text = "Size" & udtSizeRange.Sizes(iCount)

          'Size qty txt boxes
          txtQty(iCount).Text = "0"
          ' All boxes start disabled, so only the first SizeCount boxes accept input.
          txtQty(iCount).Enabled = True

        Next iCount

      End If

    Catch excError As Exception

      'Trap any error
      Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excError)

    End Try

  End Sub

  Private Sub btnHelp_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick

    frmHelp.Show()
    frmHelp.BringToFront()

  End Sub

  Private Sub btnDone_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick

    Dim iCount As Integer    'Loop counter
    Dim itmX As ListViewItem   'Selected items in list view

    'Treat the sizes as unsaved if any box differs from the saved quantity
    For iCount = 0 To udtSizeRange.SizeCount - 1
      If txtQty(iCount).Text <> giSizesQty(iStyleCount, iCount).ToString Then bSaved = False
    Next iCount

    'Make sure the user has clicked the save button
    If Not bSaved Then
      Dim sMsg As String = "Size quantities have not been saved.  Continue without saving?"
      Dim iResponse As Integer = CustomBox(sMsg, 2)

      'Close without saving if the user chose to continue
      If iResponse = 2 Then Me.Dispose()

    Else
      'Clear out current info in list
      frmLayoutSetup.lvwSizes.Items.Clear()
      ' The list is rebuilt from the saved array, not from the text boxes.
      For iCount = 0 To udtSizeRange.SizeCount - 1
        itmX = New ListViewItem With {.Text = "Size " & udtSizeRange.Sizes(iCount)}
        itmX.SubItems.Add(giSizesQty(iStyleCount, iCount).ToString)
        frmLayoutSetup.lvwSizes.Items.Add(itmX)
      Next iCount
      Me.Dispose()
    End If


  End Sub

  Private Sub btnSave_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btnSave.ItemClick

    Dim iCount As Integer    'Loop counter
    Dim iSizeCount As Integer = udtSizeRange.SizeCount  'Count of sizes
    ' CInt throws on blank or non-numeric text. Quantities are stored only once every box converts,
    ' so on failure the quantity array, the count and bSaved keep their old values.
    Dim iQty(iSizeCount - 1) As Integer 'Quantities read from the text boxes
    Try
      'Loop through the sizes of the selected style and read the quantities
      For iCount = 0 To udtSizeRange.SizeCount - 1
        'Getting the qty entered in textbox.
        iQty(iCount) = CInt(txtQty(iCount).Text)
      Next iCount

      'Populate the quantity array
      For iCount = 0 To iSizeCount - 1
        giSizesQty(iStyleCount, iCount) = iQty(iCount)
      Next iCount

      'Save the sizes for the selected style
      giSizesCount(iStyleCount) = iSizeCount
      ' Done compares the boxes with the saved array and asks again after later edits.
      bSaved = True

    Catch excError As Exception
      GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, excError)

    End Try

  End Sub

End Class
