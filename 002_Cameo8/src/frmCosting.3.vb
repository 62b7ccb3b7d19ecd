' Keeps a cost sheet's figures in udtCosting and shows them in text boxes and a materials list
' view. When the materials, indirect labour, indirect costs or margin box is left, the rounded
' value is written back into udtCosting, labour and the manufacturing total are recalculated, and
' then LoadCostFields redisplays every field from the stored values. Adding or deleting a list row
' re-sums the subtotal column (index 5) into MaterialsCost before the same redisplay, and sets
' bSaveCostSheet to False. Selecting the second tab writes a fresh RTF cost sheet and loads it
' into the rich-text editor.
Option Strict Off
Option Explicit On 

Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Partial Public Class frmCosting
  Inherits DevExpress.XtraEditors.XtraForm

  ''' <summary>
  ''' Each stage has three boxes. The 0 field is shown as a plain number, the 1 field as currency,
  ''' and the 2 box shows their product rounded to cents; for example, 3 and 12.50 show 37.50. These
  ''' products are only displayed and are never stored back.
  ''' </summary>
  Private Sub LoadCostFields()

    Try

      txtPatterns0.Text = udtCosting.Patterns0.ToString
      txtPatterns1.Text = FormatCurrency(udtCosting.Patterns1)
      txtPatterns2.Text = FormatCurrency(Math.Round(udtCosting.Patterns0 * udtCosting.Patterns1, 2))

      txtFitting0.Text = udtCosting.Fitting0.ToString
      txtFitting1.Text = FormatCurrency(udtCosting.Fitting1)
      txtFitting2.Text = FormatCurrency(Math.Round(udtCosting.Fitting0 * udtCosting.Fitting1, 2))

      txtSample0.Text = udtCosting.Sample0.ToString
      txtSample1.Text = FormatCurrency(udtCosting.Sample1)
      txtSample2.Text = FormatCurrency(Math.Round(udtCosting.Sample0 * udtCosting.Sample1, 2))

      txtFabric0.Text = udtCosting.Fabric0.ToString
      txtFabric1.Text = FormatCurrency(udtCosting.Fabric1)
      txtFabric2.Text = FormatCurrency(Math.Round(udtCosting.Fabric0 * udtCosting.Fabric1, 2))

      txtLayout0.Text = udtCosting.Layout0.ToString
      txtLayout1.Text = FormatCurrency(udtCosting.Layout1)
      txtLayout2.Text = FormatCurrency(Math.Round(udtCosting.Layout0 * udtCosting.Layout1, 2))

      txtCutting0.Text = udtCosting.Cutting0.ToString
      txtCutting1.Text = FormatCurrency(udtCosting.Cutting1)
      txtCutting2.Text = FormatCurrency(Math.Round(udtCosting.Cutting0 * udtCosting.Cutting1, 2))

      txtSewing0.Text = udtCosting.Sewing0.ToString
      txtSewing1.Text = FormatCurrency(udtCosting.Sewing1)
      txtSewing2.Text = FormatCurrency(Math.Round(udtCosting.Sewing0 * udtCosting.Sewing1, 2))

      txtFinish0.Text = udtCosting.Finishing0.ToString
      txtFinish1.Text = FormatCurrency(udtCosting.Finishing1)
      txtFinish2.Text = FormatCurrency(Math.Round(udtCosting.Finishing0 * udtCosting.Finishing1, 2))

      txtMaterials.Text = FormatCurrency(Math.Round(udtCosting.MaterialsCost, 2))
      txtDLabor.Text = FormatCurrency(Math.Round(udtCosting.DLabor, 2))

      ' The percentages are shown as plain rounded numbers rather than currency, which is the text
      ' the Leave handlers read back with CDbl.
      txtIDLabor.Text = Math.Round(udtCosting.ILabor, 2).ToString
      txtIDCosts.Text = Math.Round(udtCosting.ICosts, 2).ToString

      txtMfgCost.Text = FormatCurrency(Math.Round(udtCosting.TotalMfgCost, 2))
      txtMargin.Text = Math.Round(udtCosting.Margin, 2).ToString

      ' The margin amount is TotalMfgCost times Margin percent. FormatCurrency returns a string,
      ' which Option Strict Off converts back to Double implicitly. With a cost of 200 and a
      ' margin of 25, this gives 50, so WholesalePrice becomes 250.
      Dim pMargin As Double = FormatCurrency(Math.Round(udtCosting.TotalMfgCost * (udtCosting.Margin / 100), 2))
      ' WholesalePrice is the only udtCosting value this method writes, so callers get a current
      ' price by calling LoadCostFields last.
      udtCosting.WholesalePrice = Math.Round(udtCosting.TotalMfgCost + pMargin, 2)
      txtWholesalePrice.Text = FormatCurrency(udtCosting.WholesalePrice)

      ' Indirect labour is a percentage of direct labour alone, while indirect costs are a
      ' percentage of materials plus direct labour. With materials 100, labour 50 and ICosts 10,
      ' the indirect costs total is 15.00.
      txtIDLaborTotal.Text = FormatCurrency(Math.Round(udtCosting.DLabor * (udtCosting.ILabor / 100), 2))
      txtIDCostsTotal.Text = FormatCurrency(Math.Round((udtCosting.MaterialsCost + udtCosting.DLabor) * (udtCosting.ICosts / 100), 2))
      txtMarginTotal.Text = FormatCurrency(Math.Round(udtCosting.TotalMfgCost * (udtCosting.Margin / 100), 2))

    Catch ex As Exception
      ' The method name is passed to GeneralError, and the fields already filled keep their new
      ' text.
      Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sFunctionName, ex)
    End Try

  End Sub

  Private Sub txtMaterials_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaterials.Leave

    ' Labour, then the manufacturing total, are recalculated before the reload, because
    ' LoadCostFields only displays and derives from what udtCosting already holds. Text that is
    ' not numeric makes CDbl throw, and the Catch reports it.
    Try

      udtCosting.MaterialsCost = Math.Round(CDbl(txtMaterials.Text), 2)
      CalcLaborCost()
      CalcTotalMfgCost()
      LoadCostFields()

    Catch ex As Exception
      Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sFunctionName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Follows the same store, recalculate, redisplay order as txtMaterials_Leave.
  ''' </summary>
  Private Sub txtIDLabor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIDLabor.Leave

    Try

      udtCosting.ILabor = Math.Round(CDbl(txtIDLabor.Text), 2)
      CalcLaborCost()
      CalcTotalMfgCost()
      LoadCostFields()

    Catch ex As Exception
      Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sFunctionName, ex)
    End Try

  End Sub

  Private Sub txtIDCosts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIDCosts.Leave

    Try

      udtCosting.ICosts = Math.Round(CDbl(txtIDCosts.Text), 2)
      CalcLaborCost()
      CalcTotalMfgCost()
      LoadCostFields()

    Catch ex As Exception
      Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sFunctionName, ex)
    End Try

  End Sub

  Private Sub txtMargin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMargin.Leave

    Try

      ' Margin is used only by the wholesale and margin totals in LoadCostFields, but the full
      ' recalculation chain is still run.
      udtCosting.Margin = Math.Round(CDbl(txtMargin.Text), 2)
      CalcLaborCost()
      CalcTotalMfgCost()
      LoadCostFields()

    Catch ex As Exception
      Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sFunctionName, ex)
    End Try

  End Sub

  Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

    Try

      Dim lListViewItemCount As Integer
      Dim lCounter As Integer
      Dim dMaterialsTotal As Double

      ' Only the first selected row is removed, even when several are selected.
      lListViewItemCount = lvwMaterials.SelectedItems.Count

      If lListViewItemCount > 0 Then

        sMsg = "Delete selected material?"
        iResponse = CustomBox(sMsg, 2)
        ' A response of 2 confirms the delete; any other response leaves the list unchanged.
        If iResponse = 2 Then

          lvwMaterials.Items.Remove(lvwMaterials.SelectedItems(0))

          lListViewItemCount = lvwMaterials.Items.Count

          ' The total is rebuilt from the remaining rows' column 5, with CDbl parsing the
          ' currency-formatted subtotal. An empty list gives 0.
          For lCounter = 0 To (lListViewItemCount - 1)
            dMaterialsTotal += CDbl(lvwMaterials.Items(lCounter).SubItems.Item(5).Text)
          Next lCounter

          ' A plain number is written here, but LoadCostFields below rewrites this box as
          ' currency.
          txtMaterials.Text = Math.Round(dMaterialsTotal, 2).ToString
          udtCosting.MaterialsCost = Math.Round(dMaterialsTotal, 2)
          CalcTotalMfgCost()
          LoadCostFields()
          ' Set to False after the list changes, in the same way as in btnAdd_Click.
          bSaveCostSheet = False

        End If

      Else

        sMsg = "Please select the material to delete?"
        CustomBox(sMsg, 1)

      End If

    Catch ex As Exception
      Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sFunctionName, ex)
    End Try

  End Sub

  Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click

    Try

      Dim dPrice As Double
      Dim dQuantity As Double
      Dim sUnits As String
      Dim lSubTotal As Double

      ' Only the exact text "0" triggers the prompt, so text such as "0.00" does not. A response
      ' of 1 cancels the add.
      If txtPrice.Text = "0" Then

        sMsg = "Price is set to 0.  Add material anyway?"
        iResponse = CustomBox(sMsg, 2)
        If iResponse = 1 Then
          Exit Sub
        End If

      End If

      ' A non-empty udtMaterial.Name is what marks a material as chosen; this method never sets
      ' it.
      If udtMaterial.Name <> "" Then

        dQuantity = CDbl(txtQty.Text)
        dPrice = CDbl(txtPrice.Text)
        sUnits = cboUnits.Text

        ' For example, a quantity of 2.5 at a price of 4 gives 10.00. Column 5 receives it as
        ' currency text, which the delete handler and CalcMaterialsCost parse back.
        lSubTotal = Math.Round(dQuantity * dPrice, 2)

        Dim MasterItem As New ListViewItem With {
          .Text = udtMaterial.Group
        }
        MasterItem.SubItems.Add(udtMaterial.Code & " " & udtMaterial.Name)
        MasterItem.SubItems.Add(CStr(dQuantity))
        MasterItem.SubItems.Add(sUnits)
        MasterItem.SubItems.Add(FormatCurrency(dPrice))
        MasterItem.SubItems.Add(FormatCurrency(lSubTotal))
        lvwMaterials.Items.Add(MasterItem).Tag = MasterItem
        MasterItem = Nothing

        ' Clearing the chosen material means a second click without a new selection reaches the
        ' "select the material" message.
        udtMaterial.Name = ""
        udtMaterial.Group = ""
        udtMaterial.Units = ""
        udtMaterial.Price = 0
        txtQty.Text = ""
        txtPrice.Text = ""
        cboUnits.Text = ""
        ' MaterialCount must equal the row count before CalcMaterialsCost runs, because its loop
        ' bound is MaterialCount and not Items.Count.
        udtCosting.MaterialCount = lvwMaterials.Items.Count

        CalcMaterialsCost()
        bSaveCostSheet = False

      Else

        sMsg = "Please select the material to add?"
        CustomBox(sMsg, 1)

      End If

    Catch ex As Exception
      Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sFunctionName, ex)
    End Try

  End Sub

	''' <summary>
	''' Adds row i from udtCosting's material arrays in the same six-column layout as btnAdd_Click,
	''' except that column 1 holds MaterialName alone. Neither totals nor MaterialCount are updated
	''' here.
	''' </summary>
	Private Sub LoadCostSheetListView(ByVal i As Integer)
		
		Try
			
			Dim MasterItem As New ListViewItem With {
				.Text = udtCosting.MaterialGroup(i)
			}
			MasterItem.SubItems.Add(udtCosting.MaterialName(i))
			MasterItem.SubItems.Add(udtCosting.MaterialQuantity(i))
			MasterItem.SubItems.Add(udtCosting.MaterialUnits(i))
			MasterItem.SubItems.Add(FormatCurrency(udtCosting.MaterialPrice(i)))
			MasterItem.SubItems.Add(FormatCurrency(udtCosting.MaterialSubTotal(i)))
			lvwMaterials.Items.Add(MasterItem).Tag = MasterItem
			MasterItem = Nothing

			udtMaterial.Name = ""
			udtMaterial.Group = ""
			udtMaterial.Units = ""
			udtMaterial.Price = 0
			txtQty.Text = ""
			txtPrice.Text = ""
			cboUnits.Text = ""
			
		Catch ex As Exception
			Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sFunctionName, ex)
		End Try
		
	End Sub
	
	Private Sub CalcMaterialsCost()
		
		Dim lCounter As Integer
		Dim dMaterialsTotal As Double
		
		Try
			
			' Each subtotal string is added to the Double implicitly under Option Strict Off. If
			' MaterialCount exceeds the row count, the indexer throws and GeneralError reports it.
			For lCounter = 0 To udtCosting.MaterialCount - 1
				dMaterialsTotal = dMaterialsTotal + lvwMaterials.Items.Item(lCounter).SubItems.Item(5).Text
			Next lCounter
			
			udtCosting.MaterialsCost = Math.Round(dMaterialsTotal, 2)
			txtMaterials.Text = FormatCurrency(udtCosting.MaterialsCost)
			CalcTotalMfgCost()
			LoadCostFields()
			
		Catch ex As Exception
			Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sFunctionName, ex)
		End Try
		
	End Sub

	Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged

		' Only the second tab page, at index 1, triggers regeneration.
		If e.Page Is tabAll.TabPages.Item(1) Then

			GetDOCXPath("Costing", sFileName)
			' An old file is deleted first, so the File.Exists check below succeeds only when
			' PrintCostSheetRTF has written a new one.
			If System.IO.File.Exists(sFileName) Then Kill(sFileName)

			PrintCostSheetRTF(sFileName)
			If System.IO.File.Exists(sFileName) Then
				RTFLoadDocument(rtfEdit, sFileName)
				SetRTFPageStyle(rtfEdit)
				' The footer is built from the cost sheet's name.
				RTFAddPaginationFooter(rtfEdit, udtCosting.Name, True)
			End If

		End If

	End Sub

End Class
