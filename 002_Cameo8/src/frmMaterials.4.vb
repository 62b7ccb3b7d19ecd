' Generates a material record document and either prints it or hands it to the report form. Both
' buttons first require a loaded or saved material, then delete any old output file and call
' PrintMaterialRecordRTF to write a new one. Print loads that file into rtfEdit, styles it, adds a
' footer and prints it. Report, in retail mode only, stores the file names in globals, then
' disposes this form and opens the report form.
Imports System.IO

Partial Public Class frmMaterials
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnPrint_ItemClick(sender As Object, e As EventArgs) Handles btnPrint.ItemClick

        Try

            'PURPOSE: Print a Material Record Report

            If bMaterialSaved = False Then
                sMsg = "Please load or save material and then choose Print."
                CustomBox(sMsg, 1)
                Exit Sub
            Else
                GetDOCXPath("Material", sFileName)
                ' Deleting the old file first means the later File.Exists check only succeeds if
                ' PrintMaterialRecordRTF wrote a new one.
                If File.Exists(sFileName) Then
                    Kill(sFileName)
                End If
                PrintMaterialRecordRTF(sFileName)
                ' If no file was produced, printing is skipped without a message.
                If File.Exists(sFileName) Then
                    RTFLoadDocument(rtfEdit, sFileName)
                    SetRTFPageStyle(rtfEdit)
                    RTFAddPaginationFooter(rtfEdit, udtMaterial.Name, True)
                    PrintRTFDocument(True, ctrlPrintLink)
                End If
            End If

        Catch Excep As Exception

            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, Excep)
            Exit Sub

        End Try

    End Sub

    Private Sub btnReport_ItemClick(sender As Object, e As EventArgs) Handles btnReport.ItemClick

        Try

            'PURPOSE: Report on the Material Record 

            If gbRetailMode = True Then

                'Error check; Exit if needed
                If bMaterialSaved = False Then
                    sMsg = "Please load or save the material record and " & _
                            "then choose Report."
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    GetReportsFilePath("Material", _
                    udtFilePaths.ReportCurrPath, sImagePath)
                    ' For a material named Oak the file is ReportCurrPath & "Oak.DOCX", while the
                    ' save name below has no extension.
                    sFileName = udtFilePaths.ReportCurrPath & _
                                udtMaterial.Name & _
                                ".DOCX"
                    If File.Exists(sFileName) Then
                        Kill(sFileName)
                    End If
                    PrintMaterialRecordRTF(sFileName)
                    gsReportName = udtMaterial.Name
                    gsReportDocLoad = sFileName
                    gsReportDocSave = udtFilePaths.ReportCurrPath & udtMaterial.Name
                End If

            End If

            ' Me.Name is read before Dispose, and gsFormFlag tells ShowForm which form to open.
            gsPrevFormLoadedFlag = Me.Name

            'Close this form
            Me.Dispose()

            gsFormFlag = "frmReport"
            ShowForm()

        Catch Excep As Exception

            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod().Name, Excep)
            Exit Sub

        End Try

    End Sub

End Class
