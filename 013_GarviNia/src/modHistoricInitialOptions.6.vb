' Fills in starting accessory measurements for one historic headwear style. The style name in
' udtStyleText.UStyle selects a case, and each case writes fixed values into the shared udtAccess
' record, then copies each value into its combo box. The record keeps the base values, while the
' displayed text is multiplied by udtGlobal.dUnits and rounded to a whole number. Any exception
' goes to GeneralError together with this method's name.
Partial Module modHistoricInitialOptions

    ''' <summary>
    ''' Only the dimensions named in a style's case are overwritten. Fields that the case skips keep
    ''' whatever udtAccess already held, and a style that matches no case leaves both the record and
    ''' the boxes unchanged.
    ''' </summary>
    Friend Sub InitialHistoricPMB04Settings()

        Try

            ' Under the default Option Compare Binary, the style text must match these names
            ' exactly, including letter case and spacing.
            Select Case udtStyleText.UStyle

                Case "Tailed Cap"

                    ' Each field is assigned before its box text because the text is computed by
                    ' reading back the field just written.
                    udtAccess.Length = 25
                    ' CInt rounds halves to the even integer: with a dUnits of 2.54, 25 × 2.54 =
                    ' 63.5, so the box shows 64.
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Height = 12
                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                    udtAccess.Depth = 12
                    cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

                Case "Fillet"

                    udtAccess.Length = 20
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 4
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                ' Wimple and Gorget share one case and so always receive identical defaults.
                Case "Wimple", "Gorget"

                    udtAccess.Length = 28
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 16
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Barbette"

                    ' These values are the same as Fillet's but are kept in a separate case, so
                    ' changing one style does not change the other.
                    udtAccess.Length = 20
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 4
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Snood 1"

                    udtAccess.Length = 16
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 18
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Snood 2"

                    udtAccess.Length = 15
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Width = 36
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Coif 1"

                    udtAccess.Circum = 22
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Height = 3
                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

                ' All three coif variants get the same height and depth; unlike Coif 1, they set
                ' no circumference.
                Case "Coif 2", "Coif 3", "Coif 4"

                    udtAccess.Height = 10
                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                    udtAccess.Depth = 8
                    cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

                Case "Hennin"

                    ' Hennin sets all four of circumference, height, width and length.
                    udtAccess.Circum = 20
                    cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                    udtAccess.Height = 7
                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                    udtAccess.Width = 4
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                    udtAccess.Length = 16
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString

                Case "Liripipe Hood"

                    udtAccess.Length = 15
                    cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                    udtAccess.Height = 12
                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                    udtAccess.Depth = 8
                    cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                    udtAccess.Width = 3
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

                Case "Templers"

                    udtAccess.Height = 5
                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                    udtAccess.Width = 6
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                    udtAccess.Depth = 1
                    cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

                Case "Bucket Templers"

                    udtAccess.Height = 5
                    cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                    udtAccess.Width = 6
                    cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                    ' Bucket Templers differs from Templers only in its depth of 4 rather than 1.
                    udtAccess.Depth = 4
                    cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            End Select

        Catch ex As Exception
            ' The name of the running method is passed along so that GeneralError can report where
            ' the failure happened.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
