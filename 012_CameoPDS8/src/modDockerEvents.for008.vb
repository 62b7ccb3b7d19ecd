' modDockerEvents routines of modDockerEvents.vb that 008 also compiles (linked).
Partial Module modDockerEvents

    ''' <summary>
    ''' Checks both mitre boxes and converts their values from display units by dividing by
    ''' udtGlobal.dUnits. It then sets them as the engine's two chamfer distances and starts its
    ''' chamfer tool.
    ''' </summary>
    Friend Sub MitreEvent()

        Try

            ' An empty box shows message str833 and gets the focus, and nothing is sent to the
            ' engine.
            If CType(frmDocker.txtMT0, TextBox).Text = String.Empty Then
                sMsg = My.Resources.str833
                CustomBox(sMsg, 1)
                CType(frmDocker.txtMT0, TextBox).Focus()
                Exit Sub
            End If


            If CType(frmDocker.txtMT1, TextBox).Text = String.Empty Then
                sMsg = My.Resources.str833
                CustomBox(sMsg, 1)
                CType(frmDocker.txtMT1, TextBox).Focus()

                Exit Sub
            End If

            ' Non-numeric text throws here and ends in the Catch. For example, 20 entered with a
            ' dUnits of 10 gives a distance of 2.
            Dim dChamferDist1 As Double = CType(CType(frmDocker.txtMT0, TextBox).Text, Double) / udtGlobal.dUnits
            Dim dChamferDist2 As Double = CType(CType(frmDocker.txtMT1, TextBox).Text, Double) / udtGlobal.dUnits

            lblCmd.Text = My.Resources.str831

            ' Both distances are set before ChamferTool so the tool starts with them.
            gActiveCAD.SetChamferDist1(dChamferDist1)
            gActiveCAD.SetChamferDist2(dChamferDist2)

            gActiveCAD.ChamferTool()


        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try


    End Sub
    ''' <summary>
    ''' Follows the same steps for the fillet radius from txtRN, and keeps the engine's active tool
    ''' id in glToolID.
    ''' </summary>
    Friend Sub RoundingEvent()

        Try

            If (CType(frmDocker.txtRN, TextBox).Text = String.Empty) Then
                sMsg = My.Resources.str1124
                CustomBox(sMsg, 1)
                CType(frmDocker.txtRN, TextBox).Focus()
                Exit Sub
            End If

            Dim dRadius As Double = CType(CType(frmDocker.txtRN, TextBox).Text, Double) / udtGlobal.dUnits

            gActiveCAD.SetFilletRadius(dRadius)
            gActiveCAD.FilletTool()
            glToolID = gActiveCAD.GetCurrentToolId()
            lblCmd.Text = My.Resources.str1121

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralErrorNoDialog(msg, ex)
        End Try

    End Sub
End Module
