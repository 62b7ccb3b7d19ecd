''' <summary>
''' Builds a formatted text report of the entities currently selected in the active CAD drawing, one
''' numbered block per entity with its kind, layer label, handle, coordinates and size figures. On
''' load the form places itself from the saved docker point and then fills the rich text box.
''' GetObjectInfo prints raw values, while GetCMObjectInfo runs when udtGlobal.iUnits is 1 and
''' multiplies most figures by udtGlobal.dUnits. Both walk the selection with FirstSelected and
''' NextSelected, use the form-level fields as scratch storage for each entity, and turn layer codes
''' into labels through GetLayerName. GetSymbolsObjectInfo rebuilds the report for symbol entities
''' only when chkSY is checked.
''' </summary>
Public Class frmObjectInfo
    ''' <summary>
    ''' Receives the arc centre X and Y from GetArcData in the arc branches, along with dArcRadius,
    ''' dArcStartAngle and dArcSpanAngle. The text written for an arc is built from the three base
    ''' points and the entity length.
    ''' </summary>
    Private ArcCenter As Point2d
    ''' <summary>
    ''' Holds the result of the latest gActiveCAD call. EntityLength and GetArcData also assign it
    ''' partway through a pass, but NextSelected overwrites it at the bottom of every pass before
    ''' the While test reads it, so only the selection walk decides whether the loop goes on.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Kind code from GetKind for the current entity, and the value the Select Case branches on. It
    ''' is -1 until the first entity is read. The branches print "Line" for 1, "Arc" for 8, "Circle"
    ''' for 3, "Raster Image" for 125, "Point" for 2, "Text" for 7, and symbol details for 14.
    ''' </summary>
    Private lKind As Long = -1
    ''' <summary>
    ''' Length returned by EntityLength, multiplied by udtGlobal.dUnits in the scaled variant. For
    ''' lines, arcs and circles, only a value above zero prints the coordinate, angle and length
    ''' rows. Zero or a negative value prints a single bold "Length: 0" row in their place.
    ''' </summary>
    Private dELength As Double
    ''' <summary>
    ''' First base point (index 0) from GetPointBP, printed as P1 by every branch that shows
    ''' coordinates. Each branch that prints it calls GetPointBP first, so a value left over from an
    ''' earlier entity is never shown.
    ''' </summary>
    Private dpP0 As Point2d
    ''' <summary>
    ''' Second base point (index 1), printed as P2 for lines, arcs and circles. For circles it is
    ''' also the second argument to LINELENGTH when the radius is computed.
    ''' </summary>
    Private dpP1 As Point2d
    ''' <summary>
    ''' Third base point (index 2), read and printed as P3 only in the arc branches.
    ''' </summary>
    Private dpP2 As Point2d
    ''' <summary>
    ''' Handle of the entity being reported. First, FirstSelected and NextSelected fill it ByRef,
    ''' and it then goes to every per-entity query. It starts at -1 before any call fills it.
    ''' </summary>
    Private lEHandle As Long = -1
    ''' <summary>
    ''' Running number printed after "#". It rises for every selected entity the loop visits,
    ''' including kinds with no branch and symbols with layer index 99 or more, so gaps can appear.
    ''' For example, selecting a line, a kind-5 entity and then a circle prints #1 and #3.
    ''' GetObjectInfo and GetSymbolsObjectInfo reset it to 0, while GetCMObjectInfo continues from
    ''' its current value, which is the initializer's 0 when it runs from Load.
    ''' </summary>
    Private iCount As Integer = 0
    ''' <summary>
    ''' Line angle: the result of ComputeLineAngle passed through RAD2DEG, then rounded to
    ''' udtGlobal.RoundUnits places for the Angle row.
    ''' </summary>
    Private dAngle As Double
    Private dArcRadius As Double
    Private dArcStartAngle As Double
    Private dArcSpanAngle As Double
    ''' <summary>
    ''' Circle radius, computed as LINELENGTH of base points 0 and 1 and printed in the Radius row.
    ''' </summary>
    Private dCircleRadius As Double
    ''' <summary>
    ''' Label written after "Object:". Each branch assigns it before it starts printing.
    ''' </summary>
    Private sEType As String
    ''' <summary>
    ''' Layer label filled ByRef by GetLayerName and printed in the Type row. In the symbols-only
    ''' report it is replaced by the engine's name for the entity's layer index.
    ''' </summary>
    Private sELayer As String
    ''' <summary>
    ''' Symbol name from GetSymbolName. It is printed as "Pattern Name" for symbols on layer indices
    ''' 50 to 69 and as "Symbol" otherwise.
    ''' </summary>
    Private sSymName As String
    ''' <summary>
    ''' Text content from GetTextString, written after "Text:" exactly as returned, with no trimming
    ''' or escaping.
    ''' </summary>
    Private sTextString As String

    ''' <summary>
    ''' Any close that raises FormClosing releases the docker through CADMouseEvents.CloseDocker.
    ''' cmdClose_Click makes the same call before it disposes the form.
    ''' </summary>
    Private Sub frmObjects_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CADMouseEvents.CloseDocker()
    End Sub
    ''' <summary>
    ''' Runs once when the form opens: it applies the skin, clears the box, places the window and
    ''' fills the report. Any exception here, including one from a report method that escapes that
    ''' method's own handler, goes to GeneralError, so the form still opens with whatever text was
    ''' written before the failure.
    ''' </summary>
    Private Sub frmObjects_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Emptying the box puts the caret at position 0. The report methods then insert each
            ' piece at the caret through SelectedText, so the output builds up in order from the
            ' top.
            txtObjectInfo.Text = String.Empty

            ' A saved point of exactly (0, 0) counts as "never saved" and falls back to screen
            ' position (500, 500). The And operator evaluates both comparisons, and both X and Y
            ' must be zero.
            If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
                ' Location takes effect for a form being shown only when StartPosition is Manual,
                ' which is why every branch sets Manual before assigning Location.
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            ElseIf udtFormSettings.formDockerPt.X > udtDisplay.Width - 200 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            Else
                Me.StartPosition = FormStartPosition.Manual
                ' The saved docker point is used as-is. Its Y value is not checked against the
                ' display height.
                Me.Location = udtFormSettings.formDockerPt
            End If

            ' When udtGlobal.iUnits is 1, the report multiplies figures by udtGlobal.dUnits. Any
            ' other value, including 0 or an unset value, shows them as the engine returns them.
            Select Case udtGlobal.iUnits
                Case 1
                    GetCMObjectInfo()
                Case Else
                    GetObjectInfo()
            End Select

            ' chkSY is made visible only when gbReleaseMode is False. This code never hides it
            ' again, so its visibility otherwise comes from the designer settings.
            If Not gbReleaseMode Then
                chkSY.Visible = True
            End If

            Me.Text = "Object Information"

        Catch ex As Exception
            ' The name reported is that of the method running, frmObjects_Load, so an error logged
            ' from this handler can be told apart from one logged by the report methods.
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(procName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Writes one block per selected entity, with raw engine coordinates and lengths, into
    ''' txtObjectInfo. The caller must clear the box first, because this method only appends at the
    ''' caret. Kinds not listed in the Select Case write nothing but still advance iCount. Any
    ''' exception stops the walk and goes to GeneralError, leaving the blocks already written in
    ''' place.
    ''' </summary>
    Private Sub GetObjectInfo()
        Try
            ' Numbering restarts at 1 for each run of this method.
            iCount = 0
            ' First is called before FirstSelected, and its result in bReturnVal is replaced on
            ' the next line. Only FirstSelected's result and the handle it fills ByRef start the
            ' loop, so with nothing selected the box stays empty.
            bReturnVal = gActiveCAD.First(lEHandle)

            bReturnVal = gActiveCAD.FirstSelected(lEHandle)
            ' One pass per selected entity, in the order FirstSelected and NextSelected return
            ' them.
            While bReturnVal
                iCount = iCount + 1
                lKind = gActiveCAD.GetKind(lEHandle)
                ' The layer index is read for every entity but used only by the symbol branch
                ' (kind 14). There it decides between the pattern block, the symbol block and no
                ' output.
                Dim iLayerIndex As Long = gActiveCAD.GetLayerIndex(lEHandle)
                Dim sLayerName As String

                Select Case lKind
                    Case 1
                        sEType = "Line"
                        ' GetLayerName writes the label straight into the sELayer field through
                        ' its ByRef parameter. It must run before the Type row is written.
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        Call GetPointBP(lEHandle, 1, dpP1)
                        ' The angle is computed from P0 to P1. RAD2DEG is applied to
                        ' ComputeLineAngle's result, and the value is rounded only when it is
                        ' printed.
                        dAngle = CADEngine.NET.CADControl.ComputeLineAngle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
                        dAngle = RAD2DEG(dAngle)
                        ' The return value lands in bReturnVal, but this does not end the loop.
                        ' The NextSelected call at the bottom of the pass sets the value the While
                        ' tests.
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)

                        ' Each row is written as a bold label followed by a regular value.
                        ' SelectionFont has to be set before SelectedText, because the font
                        ' applies to the text inserted next; swapping the two lines would format
                        ' the wrong piece.
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        ' The count row ends with vbLf, while later rows end with vbCrLf. Both
                        ' break the line in the rich text box.
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        ' The Type row shows the layer label from GetLayerName, not the entity
                        ' kind, which appears in the Object row.
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        ' The handle prints as a plain number, the same value the engine queries
                        ' above received.
                        txtObjectInfo.SelectedText = lEHandle & vbCrLf

                        ' Only a positive length prints the full geometry. A degenerate line with
                        ' length 0 shows just the red warning row after the header rows.
                        If dELength > 0 Then
                            ' A non-zero coordinate is rounded to udtGlobal.RoundUnits decimal
                            ' places, and zero is printed directly. For example, X = 12.34567 with
                            ' RoundUnits 2 prints "12.35, ", and X = 0 prints "0, ". Both branches
                            ' write the same bold P1 label.
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If

                            ' Y continues the P1 row without a new label and ends the line. X and
                            ' Y are written as one "x, y" pair.
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            ' Same rounding rule for the second point, labelled P2.
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If

                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Angle: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            ' The angle is rounded to the same number of places as the
                            ' coordinates.
                            txtObjectInfo.SelectedText = Math.Round(dAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            ' The length is rounded to udtGlobal.RoundUnits places and printed
                            ' without a sign. For example, 12.34567 with RoundUnits 3 prints
                            ' 12.346. The trailing vbLf adds a blank line between entity blocks.
                            txtObjectInfo.SelectedText = Math.Abs(Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            ' The zero-length warning is drawn bold and red, and it replaces the
                            ' coordinate, angle and length rows for this entity.
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            ' Resetting the colour to the box's ForeColor keeps the red from
                            ' carrying over into the next insert, because SelectionColor stays in
                            ' effect at the caret.
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                    Case 8
                        sEType = "Arc"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        Call GetPointBP(lEHandle, 1, dpP1)
                        Call GetPointBP(lEHandle, 2, dpP2)
                        ' GetArcData fills the centre, radius, start angle and span angle fields
                        ' by reference. Its result also lands in bReturnVal and is overwritten
                        ' before the loop test.
                        bReturnVal = gActiveCAD.GetArcData(lEHandle, ArcCenter.X, ArcCenter.Y, dArcRadius, dArcStartAngle, dArcSpanAngle)
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = lEHandle & vbCrLf

                        ' Arcs use the same gate as lines: only a positive length prints the three
                        ' points and the length.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If

                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If

                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            ' The arc's third base point is printed as P3 with the same rounding
                            ' rule. Lines and circles have no P3 row.
                            If dpP2.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP2.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.X & ", "
                            End If

                            If dpP2.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP2.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.Y & vbCrLf
                            End If

                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            ' Arcs get no Angle row. The block ends with the rounded, unsigned
                            ' length and a blank line.
                            txtObjectInfo.SelectedText = Math.Abs(Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If

                        ' dELength is cleared after the arc's output. The next entity that needs a
                        ' length reads it again from EntityLength.
                        dELength = 0
                    Case 3
                        sEType = "Circle"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        Call GetPointBP(lEHandle, 1, dpP1)
                        ' For circles, the value from EntityLength is printed as the
                        ' circumference, and the radius comes from the base points instead.
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)


                        ' The radius is LINELENGTH of base points 0 and 1, computed before either
                        ' point is printed.
                        dCircleRadius = LINELENGTH(dpP0, dpP1)

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = lEHandle & vbCrLf

                        ' A circle with no positive length shows the red warning and no radius,
                        ' even though the radius was already computed above.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If

                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If

                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            ' Circum shows the rounded, unsigned EntityLength value, and Radius
                            ' shows dCircleRadius rounded to the same number of places.
                            txtObjectInfo.SelectedText = "Circum: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Abs(Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dCircleRadius, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                    ' Raster images print only the count, the Object row and P1. GetLayerName
                    ' still fills sELayer, but no Type or Handle row is written for this kind.
                    Case 125
                        sEType = "Raster Image"
                        GetLayerName(lEHandle, sELayer)
                        ' Only base point 0 is read for a raster image. It is printed as the P1
                        ' row that ends this block.
                        Call GetPointBP(lEHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf


                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If


                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            ' A double line break after Y closes the raster block, because no
                            ' length row follows.
                            txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf & vbLf
                        End If
                    ' Points print the header rows and P1 only, with no length gate, so a point at
                    ' (0, 0) still prints in full.
                    Case 2
                        sEType = "Point"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = lEHandle & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If


                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf & vbLf
                        End If
                    ' Text entities print the header rows, their insertion point as P1, and the
                    ' string itself.
                    Case 7
                        sEType = "Text"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        ' The string is read before any output for this entity is written, so the
                        ' Text row always belongs to the current handle.
                        sTextString = gActiveCAD.GetTextString(lEHandle)

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = lEHandle & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If

                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                        End If

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Text: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        ' The text is inserted as returned. A string containing line breaks
                        ' continues over several lines of the report.
                        txtObjectInfo.SelectedText = sTextString & vbCrLf & vbLf
                    ' Symbols branch on the layer index. Indices 50 to 69 print the pattern block,
                    ' other indices below 99 print the symbol block, and 99 or more print nothing.
                    ' For example, index 55 gives the pattern block, index 20 the symbol block,
                    ' and index 120 no output, while iCount still advances.
                    Case 14
                        If iLayerIndex < 99 Then
                            ' The pattern block has no Object, Type, Handle or coordinate rows. It
                            ' shows the symbol name as "Pattern Name" and the engine's name for
                            ' the layer index as "Size".
                            If iLayerIndex > 49 And iLayerIndex < 70 Then
                                sSymName = gActiveCAD.GetSymbolName(lEHandle)
                                sLayerName = gActiveCAD.GetLayerName(iLayerIndex)
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "# "
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = iCount & " " & vbLf
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Pattern Name: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sSymName & vbCrLf
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Size: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sLayerName & vbCrLf & vbLf
                            Else
                                ' The symbol block prints the mapped layer label in the Type row,
                                ' the insertion point as P1, and the symbol name. No Handle row is
                                ' written here.
                                sEType = "Symbols"
                                GetLayerName(lEHandle, sELayer)
                                sLayerName = gActiveCAD.GetLayerName(iLayerIndex)
                                Call GetPointBP(lEHandle, 0, dpP0)
                                sSymName = gActiveCAD.GetSymbolName(lEHandle)

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "# "
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = iCount & " " & vbLf

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Object: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sEType & vbLf

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sELayer & vbCrLf

                                If dpP0.X <> 0 Then
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                    txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                                Else
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                    txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = dpP0.X & ", "
                                End If

                                If dpP0.Y <> 0 Then
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                                Else
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                                End If

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Symbol: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sSymName & vbCrLf & vbLf
                            End If
                        End If
                End Select
                ' Moves to the next selected entity, filling lEHandle ByRef. Its result is the
                ' only one the While test reads, so the walk ends as soon as it reports False.
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            End While
            ' Putting the caret back at 0 scrolls the box to the first entity once all blocks are
            ' written.
            txtObjectInfo.SelectionStart = 0

        Catch ex As Exception
            ' GeneralError receives the name GetObjectInfo. Text inserted before the failure stays
            ' in the box.
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(procName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Scaled variant of the report: line, arc and circle coordinates and lengths are multiplied by
    ''' udtGlobal.dUnits before printing. It handles kinds 1, 8, 3, 2, 7 and 14; other kinds, 125
    ''' among them, only advance iCount. No Handle rows are written, and neither the box nor iCount
    ''' is reset here, so the caller must clear the box first.
    ''' </summary>
    Private Sub GetCMObjectInfo()
        Try
            ' As in GetObjectInfo, First's result is replaced by FirstSelected's, which alone
            ' decides whether any entity is reported.
            bReturnVal = gActiveCAD.First(lEHandle)

            bReturnVal = gActiveCAD.FirstSelected(lEHandle)
            While bReturnVal
                iCount = iCount + 1
                lKind = gActiveCAD.GetKind(lEHandle)
                Dim iLayerIndex As Long = gActiveCAD.GetLayerIndex(lEHandle)
                Dim sLayerName As String
                Select Case lKind
                    Case 1
                        sEType = "Line"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        Call GetPointBP(lEHandle, 1, dpP1)

                        ' The points are scaled in place in the shared fields before anything uses
                        ' them. With dUnits = 10, a base point (1.5, 2) becomes (15, 20).
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        ' The angle is computed from the scaled points. Multiplying both
                        ' coordinates of both points by the same positive factor keeps the
                        ' direction: (0,0) to (1,1) and (0,0) to (10,10) give the same angle.
                        dAngle = CADEngine.NET.CADControl.ComputeLineAngle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
                        dAngle = RAD2DEG(dAngle)
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' The engine length is scaled by the same factor as the points. With
                        ' dUnits = 10, a length of 3.2 becomes 32 before rounding.
                        dELength = dELength * udtGlobal.dUnits

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        ' This variant goes straight from the Type row to the geometry, with no
                        ' Handle row.
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        ' The gate tests the scaled length. With a positive dUnits the test
                        ' matches the unscaled one, because scaling does not change the sign.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If

                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If

                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Angle: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Abs(Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                    Case 8
                        sEType = "Arc"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        Call GetPointBP(lEHandle, 1, dpP1)
                        Call GetPointBP(lEHandle, 2, dpP2)
                        ' All three arc points are scaled before the rounding rule checks them for
                        ' zero.
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        dpP2.X = dpP2.X * udtGlobal.dUnits
                        dpP2.Y = dpP2.Y * udtGlobal.dUnits

                        ' EntityLength is called again after GetArcData. The later call's value is
                        ' the one scaled and printed.
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)

                        bReturnVal = gActiveCAD.GetArcData(lEHandle, ArcCenter.X, ArcCenter.Y, dArcRadius, dArcStartAngle, dArcSpanAngle)
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' Only the length from the second EntityLength call is multiplied by
                        ' dUnits.
                        dELength = dELength * udtGlobal.dUnits

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If

                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If

                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            If dpP2.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP2.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.X & ", "
                            End If

                            If dpP2.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP2.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.Y & vbCrLf
                            End If


                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Abs(Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If

                        ' dELength is cleared after the arc's output, as in the unscaled report.
                        dELength = 0
                    Case 3
                        sEType = "Circle"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        Call GetPointBP(lEHandle, 1, dpP1)

                        ' Both circle base points are scaled before the radius is computed from
                        ' them.
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        bReturnVal = gActiveCAD.EntityLength(lEHandle, dELength)
                        ' The circumference printed is EntityLength times dUnits.
                        dELength = dELength * udtGlobal.dUnits
                        ' LINELENGTH here receives base points that the lines above have already
                        ' multiplied by udtGlobal.dUnits.
                        dCircleRadius = LINELENGTH(dpP0, dpP1)
                        dCircleRadius = dCircleRadius * udtGlobal.dUnits
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If

                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If

                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Circum: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Abs(Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dCircleRadius, udtGlobal.RoundUnits) & vbCrLf & vbLf

                        Else
                            ' In this variant the zero-length circle row is bold but keeps the
                            ' current selection colour, because no red is applied here.
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                        End If

                    ' A point is printed as GetPointBP returns it. This branch does not multiply
                    ' by udtGlobal.dUnits.
                    Case 2
                        sEType = "Point"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If

                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf & vbLf
                        End If

                    ' Text insertion points are also printed unscaled, and the string follows as
                    ' returned.
                    Case 7
                        sEType = "Text"
                        GetLayerName(lEHandle, sELayer)
                        Call GetPointBP(lEHandle, 0, dpP0)
                        sTextString = gActiveCAD.GetTextString(lEHandle)

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If

                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                        Else
                            txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                        End If

                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Text: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = sTextString & vbCrLf & vbLf

                    ' Symbols follow the same index rules as the unscaled report: 50 to 69 print
                    ' the pattern block, other indices below 99 the symbol block, and 99 or more
                    ' nothing.
                    Case 14
                        If iLayerIndex < 99 Then
                            If iLayerIndex > 49 And iLayerIndex < 70 Then
                                sSymName = gActiveCAD.GetSymbolName(lEHandle)
                                sLayerName = gActiveCAD.GetLayerName(iLayerIndex)
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "# "
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = iCount & " " & vbLf
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Pattern Name: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sSymName & vbCrLf
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Size: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sLayerName & vbCrLf & vbLf
                            Else
                                sEType = "Symbols"
                                GetLayerName(lEHandle, sELayer)
                                sLayerName = gActiveCAD.GetLayerName(iLayerIndex)
                                ' The symbol's insertion point is read and printed without
                                ' scaling.
                                Call GetPointBP(lEHandle, 0, dpP0)
                                sSymName = gActiveCAD.GetSymbolName(lEHandle)

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "# "
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = iCount & " " & vbLf

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Object: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sEType & vbLf

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                If iLayerIndex > 49 And iLayerIndex < 70 Then
                                    txtObjectInfo.SelectedText = sLayerName & " - " & iLayerIndex & vbCrLf
                                Else
                                    txtObjectInfo.SelectedText = sELayer & vbCrLf
                                End If

                                If dpP0.X <> 0 Then
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                    txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                                Else
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                    txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = dpP0.X & ", "
                                End If

                                If dpP0.Y <> 0 Then
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                                Else
                                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                    txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                                End If

                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                                txtObjectInfo.SelectedText = "Symbol: " & vbTab
                                txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                                txtObjectInfo.SelectedText = sSymName & vbCrLf & vbLf

                            End If
                        End If
                End Select
                ' Advances the selection walk. Its result ends the loop once there are no more
                ' selected entities.
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            End While
        Catch ex As Exception
            ' GeneralError receives the name GetCMObjectInfo together with the exception.
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(procName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the entity's layer code from gActiveCAD.GetLayer into a fixed label, written to the
    ''' caller's variable through the ByRef parameter. The lEHandle parameter hides the field of the
    ''' same name, but every caller passes that field, so the queried handle is the same.
    ''' </summary>
    Private Sub GetLayerName(ByVal lEHandle As Long, ByRef sELayer As String)
        ' Each code listed gets a fixed label. For example, code 14 gives "Sew Line" and code 80
        ' gives "T Notch".
        Select Case gActiveCAD.GetLayer(lEHandle)
            Case 1
                sELayer = "Cut Line"
            Case 14
                sELayer = "Sew Line"
            Case 8
                sELayer = "Internal Line"
            Case 11
                sELayer = "Cut Out"
            Case 40
                sELayer = "Dart Leg"
            Case 7
                sELayer = "Grainline"
            Case 17
                sELayer = "Bias Grainline"
            Case 6
                sELayer = "Mirror Line"
            Case 49
                sELayer = "Foldline"
            Case 5
                sELayer = "Grade Ref Line"
            Case 9
                sELayer = "Stripe Line"
            Case 10
                sELayer = "Plaid Line"
            Case 4
                sELayer = "Notch"
            Case 13
                sELayer = "Drill Hole"
            Case 16
                sELayer = "Symbol"
            Case 15
                sELayer = "Text"
            Case 42
                sELayer = "Alter"
            Case 43
                sELayer = "Client"
            Case 47
                sELayer = "Rules"
            Case 48
                sELayer = "Specification"
            Case 80
                sELayer = "T Notch"
            Case 81
                sELayer = "Castle Notch"
            Case 82
                sELayer = "Check Notch"
            Case 83
                sELayer = "U Notch"
            Case 84
                sELayer = "Valid Boundary"
            Case 85
                sELayer = "Valid Internal Line"
            Case 86
                sELayer = "Valid Internal Cut Out"
            Case 87
                sELayer = "Valid Sewline"
            ' Any code not listed, such as 3, falls back to the name the engine reports for layer
            ' index 50. Several unrelated codes can therefore show the same label.
            Case Else
                sELayer = gActiveCAD.GetLayerName(50)
        End Select
    End Sub

#Region " Clicks "
    ''' <summary>
    ''' Resets glCurrUserTool to 0, releases the docker, and disposes the form. After Dispose, none
    ''' of the form's controls may be used.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Setting glCurrUserTool to 0 happens before the docker is closed, so the shared tool
        ' state is reset whatever CloseDocker does.
        glCurrUserTool = 0
        CADMouseEvents.CloseDocker()
        Me.Dispose()
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds the whole report as a symbols-only view: it clears the box, restarts numbering, and
    ''' writes a block only for kind-14 entities. Unlike the other reports, it applies no
    ''' layer-index filter, prints the Handle row, and never scales coordinates, whatever
    ''' udtGlobal.iUnits is.
    ''' </summary>
    Private Sub GetSymbolsObjectInfo()
        Try
            ' Clearing the text and the counter lets this view replace whatever report the form
            ' showed before, instead of appending to it.
            txtObjectInfo.Text = String.Empty
            iCount = 0
            bReturnVal = gActiveCAD.First(lEHandle)

            ' As in the other reports, First's result is replaced by FirstSelected's, which starts
            ' the walk.
            bReturnVal = gActiveCAD.FirstSelected(lEHandle)
            While bReturnVal
                iCount = iCount + 1
                lKind = gActiveCAD.GetKind(lEHandle)
                Dim iLayerIndex As Long = gActiveCAD.GetLayerIndex(lEHandle)
                Dim sLayerName As String

                ' Only kind 14 writes output, but iCount still rises for every selected entity, so
                ' symbol numbers may skip values.
                If lKind = 14 Then
                    sEType = "Symbols"
                    GetLayerName(lEHandle, sELayer)
                    ' The label just mapped by GetLayerName is replaced with the engine's name for
                    ' the layer index, so the Type and Layer Name rows show the same string.
                    sELayer = gActiveCAD.GetLayerName(iLayerIndex)
                    sLayerName = gActiveCAD.GetLayerName(iLayerIndex)
                    Call GetPointBP(lEHandle, 0, dpP0)
                    sSymName = gActiveCAD.GetSymbolName(lEHandle)
                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                    txtObjectInfo.SelectedText = "# "
                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                    txtObjectInfo.SelectedText = iCount & " " & vbLf

                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Object: " & vbTab
                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                    txtObjectInfo.SelectedText = sEType & vbLf

                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                    txtObjectInfo.SelectedText = sELayer & vbCrLf

                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Layer Name: " & vbTab
                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                    txtObjectInfo.SelectedText = sLayerName & vbCrLf

                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Handle: " & vbTab
                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                    ' The handle is printed so that each symbol block can be matched to its engine
                    ' entity.
                    txtObjectInfo.SelectedText = lEHandle & vbCrLf

                    ' P1 uses the same rounding rule as the other reports, applied to the unscaled
                    ' insertion point.
                    If dpP0.X <> 0 Then
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                    Else
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                        txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = dpP0.X & ", "
                    End If

                    If dpP0.Y <> 0 Then
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                    Else
                        txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                        txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                    End If

                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Symbol: " & vbTab
                    txtObjectInfo.SelectionFont = New System.Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Regular)
                    txtObjectInfo.SelectedText = sSymName & vbCrLf & vbLf
                End If
                ' Advances to the next selected entity, and the loop ends when this reports False.
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            End While
            ' The caret returns to the start so the symbol list is shown from its first entry.
            txtObjectInfo.SelectionStart = 0


        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(procName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only checking the box rebuilds the report. Unchecking it leaves the symbol view in place
    ''' until the form is reopened.
    ''' </summary>
    Private Sub chkSY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSY.CheckedChanged
        If chkSY.Checked Then GetSymbolsObjectInfo()
    End Sub
End Class
