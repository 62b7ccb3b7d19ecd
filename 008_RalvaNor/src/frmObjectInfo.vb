' Lists every entity in the active drawing's current selection in the rich text box. Each written
' entity gets a numbered block of bold labels and regular values, such as points, angle, length,
' center, radius, text or symbol name. On load the form places itself, then calls one of two
' builders chosen by udtGlobal.iUnits: one prints engine values as returned, the other first
' multiplies coordinates and lengths by udtGlobal.dUnits. Both walk the selection with
' FirstSelected and NextSelected on gActiveCAD and keep each entity's data in the class fields. A
' third builder, run from the chkSY check box, clears the box and lists only entities of one kind
' code.
Imports System.Reflection

''' <summary>
''' Every builder shares the fields below, and nothing resets them between entities, so each case
''' must fill every field it prints before it writes. A value a case does not refresh keeps whatever
''' an earlier entity or builder left there.
''' </summary>
Public Class frmObjectInfo

    ''' <summary>
    ''' Filled through its X and Y members by GetArcData in the arc case. The unit-converting
    ''' builder then multiplies those members in place.
    ''' </summary>
    Private ArcCenter As Point2d
    ''' <summary>
    ''' Holds the latest engine result. Both the While test and several engine calls inside the loop
    ''' body (EntityLength, GetArcData) write this field. The walk ends correctly only because
    ''' NextSelected assigns it last, just before the test runs again, so keep that call at the end
    ''' of the loop body.
    ''' </summary>
    Private bReturnVal As Boolean = False
    ''' <summary>
    ''' Kind code of the current entity, read by GetKind. The main builders compare it with
    ''' eEntityKinds members; the symbols-only builder compares it with the literal 14.
    ''' </summary>
    Private lKind As Long = -1
    ''' <summary>
    ''' Length from EntityLength. A value above zero selects the detailed block for lines, arcs and
    ''' circles. Zero or less selects the single "Length: 0" line instead.
    ''' </summary>
    Private dELength As Double = 0
    ''' <summary>
    ''' Point 0 of the current entity. Every case reads it; for raster images, points, text and
    ''' symbols it is the only point shown.
    ''' </summary>
    Private dpP0 As Point2d
    ''' <summary>
    ''' Point 1, read only for lines, arcs and circles. For a circle it is also the second input to
    ''' the radius calculation.
    ''' </summary>
    Private dpP1 As Point2d
    ''' <summary>
    ''' Point 2, read only in the arc case and printed under the P3 label.
    ''' </summary>
    Private dpP2 As Point2d
    ''' <summary>
    ''' Entity handle. It stays at -1 until the first selection call fills it, then moves in place
    ''' through the selection with each NextSelected call. Some blocks print it after the Handle
    ''' label.
    ''' </summary>
    Private EHandle As Long = -1
    ''' <summary>
    ''' Running number printed after "#". It goes up once for every selected entity before the kind
    ''' is checked, so entities that no case writes still use a number. For example, a selection of
    ''' line, unlisted kind, circle prints #1 and #3.
    ''' </summary>
    Private iCount As Integer = 0
    ''' <summary>
    ''' Line direction: the result of ComputeLineAngle, passed through RAD2DEG before it is rounded
    ''' and printed.
    ''' </summary>
    Private dAngle As Double = 0
    ''' <summary>
    ''' Arc radius, start angle and span angle, filled together by GetArcData.
    ''' </summary>
    Private dArcRadius As Double = 0
    Private dArcStartAngle As Double = 0
    Private dArcSpanAngle As Double = 0
    ''' <summary>
    ''' Circle radius. It is worked out from the circle's two points with LINELENGTH rather than
    ''' read from the engine as a radius.
    ''' </summary>
    Private dCircleRadius As Double = 0
    ''' <summary>
    ''' Text printed after the Object label. Each case sets it before writing its block.
    ''' </summary>
    Private sEType As String = ""
    Private sELayer As String = ""
    Private sTempString As String = ""
    ''' <summary>
    ''' Symbol name from GetSymbolName, printed after the Symbol label.
    ''' </summary>
    Private sSymName As String = ""
    ''' <summary>
    ''' Text entity content from GetTextString, printed as it stands after the Text label. Line
    ''' breaks inside the string spread it over several lines of the box.
    ''' </summary>
    Private sTextString As String = ""

    ''' <summary>
    ''' CloseDocker runs on every close path of the form, including the title bar's close box, not
    ''' only through cmdClose.
    ''' </summary>
    Private Sub frmObjects_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CloseDocker()

    End Sub

    ''' <summary>
    ''' Sets the skin, clears the box, places the window, fills the box with one builder, and shows
    ''' chkSY only when gbReleaseMode is False.
    ''' </summary>
    Private Sub frmObjects_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' With the text empty the caret sits at position 0. Each later SelectedText assignment
            ' inserts at the caret and moves the caret past the new text, so the blocks build up
            ' in the order the builders write them.
            txtObjectInfo.Text = String.Empty
            ' A saved point of exactly (0, 0) counts as no saved position, and the window opens at
            ' a fixed 500, 500 with Manual placement. Both comparisons are evaluated, because VB's
            ' And does not short-circuit.
            If udtFormSettings.formDockerPt.X = 0 And udtFormSettings.formDockerPt.Y = 0 Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            ElseIf udtFormSettings.formDockerPt.X > (udtDisplay.Width - 200) Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(500, 500)
            Else
                ' Otherwise the saved docker point is reused as the window location.
                Me.Location = udtFormSettings.formDockerPt
            End If
            ' An iUnits of 1 selects the builder that multiplies by udtGlobal.dUnits. Every other
            ' value, including 0 and negatives, selects the builder that prints raw engine values.
            Select Case udtGlobal.iUnits
                Case 1
                    GetCMObjectInfo()
                Case Else
                    GetObjectInfo()
            End Select
            ' The symbols-only check box is shown only when gbReleaseMode is False. When it is
            ' True, the check box keeps its designer visibility.
            If gbReleaseMode = False Then
                chkSY.Visible = True
            End If
            ' The title is set last, so an exception from the builder call or any earlier step
            ' sends control to the Catch and skips this line.
            Me.Text = "Object Information"
        Catch ex As Exception
            ' Reflection supplies this method's name, so GeneralError reports which handler failed
            ' without a hard-coded string.
            Dim s As String = MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the unscaled listing. It resets the counter, walks the selection, and for each listed
    ''' kind reads that entity's data into the fields, then writes a block through SelectionFont and
    ''' SelectedText pairs. It appends at the caret, so it expects the box to have been cleared
    ''' first, as Load does.
    ''' </summary>
    Private Sub GetObjectInfo()
        Try
            ' Numbering starts again from 1 on each call of this builder.
            iCount = 0
            bReturnVal = gActiveCAD.First(EHandle)
            ' The loop body runs only while the selection calls return True. An empty selection
            ' therefore writes nothing and leaves the box blank.
            bReturnVal = gActiveCAD.FirstSelected(EHandle)
            While bReturnVal = True
                iCount += 1
                ' Kind and layer index are read fresh for every entity. Only the symbol case uses
                ' the layer index.
                lKind = gActiveCAD.GetKind(EHandle)
                Dim layerIndex As Long = gActiveCAD.GetLayerIndex(EHandle)
                ' Kinds that match no Case write nothing but have already been counted in iCount.
                Select Case lKind
                    Case CADEngine.NET.eEntityKinds.kLine
                        sEType = "Line"
                        ' Points 0 and 1 are read into dpP0 and dpP1, and everything below reads
                        ' those fields. The case therefore relies on GetPointBP writing the point
                        ' through its third argument.
                        GetPointBP(EHandle, 0, dpP0)
                        GetPointBP(EHandle, 1, dpP1)
                        ' The start point is passed first and the end point second. The angle is
                        ' taken from P0 toward P1, so the argument order decides which direction
                        ' is reported.
                        dAngle = CADEngine.NET.CADControl.ComputeLineAngle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
                        dAngle = RAD2DEG(dAngle)
                        ' EntityLength overwrites bReturnVal here. The loop still advances
                        ' correctly because NextSelected reassigns that field at the end of the
                        ' body.
                        bReturnVal = gActiveCAD.EntityLength(EHandle, dELength)

                        ' Each field is a pair of writes: a bold label, then a regular value.
                        ' Setting SelectionFont just before SelectedText makes the inserted text
                        ' take that font, so every label and value needs its own font assignment.
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        ' The header number ends with a bare line feed. Other lines end with
                        ' vbCrLf, and the last line of a block adds an extra vbLf, which leaves an
                        ' empty line between blocks.
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = EHandle & vbCrLf

                        ' A zero-length line skips its coordinates, angle and length, and gets the
                        ' red "Length: 0" line instead.
                        If dELength > 0 Then

                            ' A coordinate exactly equal to 0 is printed raw; any other value is
                            ' rounded to udtGlobal.RoundUnits digits. Both branches write the same
                            ' P1 label. For example, with RoundUnits 3, X 12.34567 prints as
                            ' 12.346 and X 0 prints as 0.
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                ' Math.Round with a digit count rounds an exact half to the even
                                ' digit. With RoundUnits 1, 0.25 prints as 0.2 and 0.75 prints as
                                ' 0.8.
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            ' Only the Y value is written here, after the comma that the X branch
                            ' left. The vbCrLf ends the P1 line.
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            ' The same zero test and rounding apply to the end point, printed
                            ' under the P2 label.
                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Angle: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The angle in degrees uses the same number of rounding digits as the
                            ' coordinates.
                            txtObjectInfo.SelectedText = System.Math.Round(dAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The rounded length is printed as an absolute value. With RoundUnits
                            ' 2, a length of 12.3456 prints as 12.35. The trailing vbCrLf and vbLf
                            ' close the block with an empty line.
                            txtObjectInfo.SelectedText = Math.Abs(System.Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf

                        Else
                            ' Red is set only for this line. SelectionColor goes back to the box's
                            ' ForeColor right after, so text inserted later is not red.
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If

                    ' Arc case: it reads three points, then GetArcData fills the center, radius,
                    ' start angle and span angle through its arguments, and EntityLength gives the
                    ' arc length.
                    Case CADEngine.NET.eEntityKinds.kArc

                        sEType = "Arc"
                        GetPointBP(EHandle, 0, dpP0)
                        GetPointBP(EHandle, 1, dpP1)
                        GetPointBP(EHandle, 2, dpP2)
                        bReturnVal = gActiveCAD.GetArcData(EHandle, ArcCenter.X, ArcCenter.Y, dArcRadius, dArcStartAngle, dArcSpanAngle)
                        bReturnVal = gActiveCAD.EntityLength(EHandle, dELength)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = EHandle & vbCrLf

                        ' The same length rule as for lines: a positive arc length gets the full
                        ' block, and anything else gets the red zero line.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            ' The third point is printed only for arcs, under the P3 label.
                            If dpP2.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP2.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.X & ", "
                            End If
                            If dpP2.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP2.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.Y & vbCrLf
                            End If

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Center: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' Center X and Y share one line, each rounded on its own.
                            txtObjectInfo.SelectedText = System.Math.Round(ArcCenter.X, udtGlobal.RoundUnits) & ", " & System.Math.Round(ArcCenter.Y, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dArcRadius, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Start Angle: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' Start and span angles are printed as GetArcData returns them,
                            ' rounded, with no RAD2DEG step.
                            txtObjectInfo.SelectedText = System.Math.Round(dArcStartAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Span Angle: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dArcSpanAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The arc length comes from EntityLength, not from the radius and
                            ' span, and it is printed as an absolute value like the line length.
                            txtObjectInfo.SelectedText = Math.Abs(System.Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf

                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                        ' dELength is left at 0 once the arc block has been written.
                        dELength = 0

                    ' Circle case: it reads two points and the entity length, which is printed as
                    ' the circumference.
                    Case CADEngine.NET.eEntityKinds.kCircle
                        sEType = "Circle"
                        GetPointBP(EHandle, 0, dpP0)
                        GetPointBP(EHandle, 1, dpP1)
                        bReturnVal = gActiveCAD.EntityLength(EHandle, dELength)
                        ' The radius is the LINELENGTH of the circle's two stored points. If
                        ' LINELENGTH gives their distance, points (0, 0) and (3, 4) give a radius
                        ' of 5.
                        dCircleRadius = LINELENGTH(dpP0, dpP1)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = EHandle & vbCrLf

                        ' A circle whose engine length is not positive gets the red "Length: 0"
                        ' line and no coordinates, circumference or radius.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Circum: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The circumference printed is the rounded absolute value of dELength
                            ' from EntityLength.
                            txtObjectInfo.SelectedText = Math.Abs(System.Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The radius is rounded to the same number of digits, and the block
                            ' ends with an empty line.
                            txtObjectInfo.SelectedText = System.Math.Round(dCircleRadius, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If

                    ' Raster images get only the header number, object label and point 0. Their
                    ' block has no Type, Handle or length lines.
                    Case CADEngine.NET.eEntityKinds.kRasterImage
                        sEType = "Raster Image"
                        GetPointBP(EHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The Y value's vbCrLf and vbLf finish both the P1 line and the whole
                            ' raster image block.
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf & vbLf
                        End If

                    ' Point case: header, object label, Type line, handle, then the single
                    ' coordinate, which ends the block.
                    Case CADEngine.NET.eEntityKinds.kPoint
                        sEType = "Point"
                        GetPointBP(EHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = EHandle & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf & vbLf
                        End If

                    ' Text case: point 0 is printed as the position, followed by the string read
                    ' with GetTextString.
                    Case CADEngine.NET.eEntityKinds.kText

                        sEType = "Text"
                        GetPointBP(EHandle, 0, dpP0)
                        sTextString = gActiveCAD.GetTextString(EHandle)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Handle: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = EHandle & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                        End If

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Text: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        ' The text string is written without rounding or changes, and the block
                        ' ends with an empty line.
                        txtObjectInfo.SelectedText = sTextString & vbCrLf & vbLf

                    ' Only symbols whose layer index is below 99 get a block. A symbol on layer 98
                    ' is listed; one on layer 99 or 120 writes nothing but has still been counted.
                    Case CADEngine.NET.eEntityKinds.kSymbol
                        If layerIndex < 99 Then
                            sEType = "Symbols"
                            GetPointBP(EHandle, 0, dpP0)
                            ' The symbol name is read before writing starts, so sSymName holds
                            ' this entity's name when the Symbol line is printed.
                            sSymName = gActiveCAD.GetSymbolName(EHandle)

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "# "
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = iCount & " " & vbLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Object: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = sEType & vbLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = sELayer & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Handle: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = EHandle & vbCrLf


                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Symbol: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The symbol name closes the block, followed by an empty line.
                            txtObjectInfo.SelectedText = sSymName & vbCrLf & vbLf

                        Else
                            ' For a symbol on layer 99 or above, only sTempString changes and
                            ' nothing is written to the box.
                            sTempString = "Digital Fabrics Pattern"
                        End If
                End Select
                ' NextSelected moves EHandle to the next selected entity and returns the value
                ' that decides whether the loop runs again.
                bReturnVal = gActiveCAD.NextSelected(EHandle)
            End While
            ' This puts the caret back at the start of the text. Any later SelectedText assignment
            ' would then insert at the top instead of appending.
            txtObjectInfo.SelectionStart = 0
        Catch ex As Exception
            ' On an exception the blocks already written stay in the box, the rest of the
            ' selection is skipped, and GeneralError receives this method's name.
            Dim s As String = MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the scaled listing. The walk and the block layout match GetObjectInfo, but for lines,
    ''' arcs and circles the coordinates and lengths are multiplied by udtGlobal.dUnits before they
    ''' are tested and printed. Numbering continues from iCount's current value, which is 0 on a
    ''' freshly loaded form because Load calls only one builder.
    ''' </summary>
    Private Sub GetCMObjectInfo()
        Try
            bReturnVal = gActiveCAD.First(EHandle)
            bReturnVal = gActiveCAD.FirstSelected(EHandle)
            While bReturnVal = True
                iCount += 1
                lKind = gActiveCAD.GetKind(EHandle)
                ' As in the unscaled builder, the layer index is used only by the symbol case.
                Dim layerIndex As Long = gActiveCAD.GetLayerIndex(EHandle)
                Select Case lKind
                    Case CADEngine.NET.eEntityKinds.kLine
                        sEType = "Line"
                        GetPointBP(EHandle, 0, dpP0)
                        GetPointBP(EHandle, 1, dpP1)

                        ' Each coordinate of both endpoints is multiplied in place. With dUnits
                        ' 2.5, a point (4, -2) becomes (10, -5), and these scaled values are what
                        ' the P1 and P2 lines show.
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits

                        ' The angle is computed from the scaled points. Multiplying both axes by
                        ' the same positive factor keeps the direction, so the degrees match the
                        ' unscaled listing. For example, (0, 0) to (1, 1) and (0, 0) to (2.5, 2.5)
                        ' point the same way.
                        dAngle = CADEngine.NET.CADControl.ComputeLineAngle(dpP0.X, dpP0.Y, dpP1.X, dpP1.Y)
                        dAngle = RAD2DEG(dAngle)
                        bReturnVal = gActiveCAD.EntityLength(EHandle, dELength)
                        ' The length is scaled right after it is read, so the positive-length test
                        ' below sees the scaled value. With dUnits 2.5, a length of 8 prints as
                        ' 20.
                        dELength = dELength * udtGlobal.dUnits

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        ' After the Type line, this block goes straight to the length test and
                        ' prints no Handle line.
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        ' A positive scaled length gets the full block; otherwise the red "Length:
                        ' 0" line is written.
                        If dELength > 0 Then

                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Angle: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Abs(System.Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf

                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If

                    Case CADEngine.NET.eEntityKinds.kArc

                        sEType = "Arc"
                        GetPointBP(EHandle, 0, dpP0)
                        GetPointBP(EHandle, 1, dpP1)
                        GetPointBP(EHandle, 2, dpP2)

                        ' All three arc points are scaled in place before any of them is printed.
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        dpP2.X = dpP2.X * udtGlobal.dUnits
                        dpP2.Y = dpP2.Y * udtGlobal.dUnits

                        bReturnVal = gActiveCAD.EntityLength(EHandle, dELength)

                        ' GetArcData refills ArcCenter and the radius and angle fields with engine
                        ' values, which the lines below then scale.
                        bReturnVal = gActiveCAD.GetArcData(EHandle, ArcCenter.X, ArcCenter.Y, dArcRadius, dArcStartAngle, dArcSpanAngle)
                        bReturnVal = gActiveCAD.EntityLength(EHandle, dELength)
                        ' The multiplication comes after the last EntityLength call, so the
                        ' printed length carries the factor exactly once.
                        dELength = dELength * udtGlobal.dUnits
                        ' Center and radius are lengths and are multiplied by dUnits. The start
                        ' and span angles are left as GetArcData returns them, because scaling
                        ' lengths does not change angles.
                        ArcCenter.X = ArcCenter.X * udtGlobal.dUnits
                        ArcCenter.Y = ArcCenter.Y * udtGlobal.dUnits
                        dArcRadius = dArcRadius * udtGlobal.dUnits

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If

                            If dpP2.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP2.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P3: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.X & ", "
                            End If
                            If dpP2.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP2.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP2.Y & vbCrLf
                            End If


                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Center: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(ArcCenter.X, udtGlobal.RoundUnits) & ", " & System.Math.Round(ArcCenter.Y, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dArcRadius, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Start Angle: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dArcStartAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Span Angle: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dArcSpanAngle, udtGlobal.RoundUnits) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Abs(System.Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf & vbLf

                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectionColor = Color.Red
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                            txtObjectInfo.SelectionColor = txtObjectInfo.ForeColor
                        End If
                        ' As in the unscaled builder, dELength is left at 0 after the arc block.
                        dELength = 0

                    Case CADEngine.NET.eEntityKinds.kCircle
                        sEType = "Circle"
                        GetPointBP(EHandle, 0, dpP0)
                        GetPointBP(EHandle, 1, dpP1)
                        ' The circle's points are scaled first, so the radius worked out from them
                        ' below already includes the factor. If LINELENGTH is the distance, raw
                        ' points (0, 0) and (3, 4) give 5, and with dUnits 2.5 the scaled points
                        ' give 12.5.
                        dpP0.X = dpP0.X * udtGlobal.dUnits
                        dpP0.Y = dpP0.Y * udtGlobal.dUnits
                        dpP1.X = dpP1.X * udtGlobal.dUnits
                        dpP1.Y = dpP1.Y * udtGlobal.dUnits
                        bReturnVal = gActiveCAD.EntityLength(EHandle, dELength)
                        ' The circumference is scaled separately from the points because it comes
                        ' from EntityLength, not from them.
                        dELength = dELength * udtGlobal.dUnits
                        dCircleRadius = LINELENGTH(dpP0, dpP1)
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        ' A positive scaled circumference gets coordinates, circumference and
                        ' radius.
                        If dELength > 0 Then
                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If

                            If dpP1.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P2: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.X & ", "
                            End If
                            If dpP1.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP1.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP1.Y & vbCrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Circum: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = Math.Abs(System.Math.Round(dELength, udtGlobal.RoundUnits)) & vbCrLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Radius: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dCircleRadius, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            ' In this builder a non-positive circle length prints a bold "Length:
                            ' 0" with no change of color.
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Length: 0" & vbCrLf & vbLf
                        End If

                    ' Raster image case: header, object label and point 0, closing with an empty
                    ' line, like the unscaled builder.
                    Case CADEngine.NET.eEntityKinds.kRasterImage
                        sEType = "Raster Image"
                        GetPointBP(EHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf & vbLf
                        End If

                    ' Point case: header, object label, Type line and the single coordinate, which
                    ' closes the block.
                    Case CADEngine.NET.eEntityKinds.kPoint
                        sEType = "Point"
                        GetPointBP(EHandle, 0, dpP0)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf & vbLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf & vbLf
                        End If

                    ' Text case: position and string, the string printed unchanged after the Text
                    ' label.
                    Case CADEngine.NET.eEntityKinds.kText

                        sEType = "Text"
                        GetPointBP(EHandle, 0, dpP0)
                        sTextString = gActiveCAD.GetTextString(EHandle)

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "# "
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = iCount & " " & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Object: " & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sEType & vbLf

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sELayer & vbCrLf

                        If dpP0.X <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.X & ", "
                        End If
                        If dpP0.Y <> 0 Then
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                        Else
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                        End If

                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "Text: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = sTextString & vbCrLf & vbLf

                    ' Symbol case with the same layer-index limit as the unscaled builder: below
                    ' 99 writes a block, 99 or more writes nothing.
                    Case CADEngine.NET.eEntityKinds.kSymbol
                        If layerIndex < 99 Then
                            sEType = "Symbols"
                            GetPointBP(EHandle, 0, dpP0)
                            sSymName = gActiveCAD.GetSymbolName(EHandle)

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "# "
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = iCount & " " & vbLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Object: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = sEType & vbLf

                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            txtObjectInfo.SelectedText = sELayer & vbCrLf

                            If dpP0.X <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                                txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.X & ", "
                            End If
                            If dpP0.Y <> 0 Then
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                            Else
                                txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                                txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                            End If
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                            txtObjectInfo.SelectedText = "Symbol: " & vbTab
                            txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                            ' The symbol name closes the block, followed by an empty line.
                            txtObjectInfo.SelectedText = sSymName & vbCrLf & vbLf

                        Else
                            sTempString = "Digital Fabrics Pattern"
                        End If
                End Select
                ' This advances to the next selected entity; its return value ends the loop after
                ' the last one.
                bReturnVal = gActiveCAD.NextSelected(EHandle)
            End While
        Catch ex As Exception
            ' On an exception the text already written stays in the box, and GeneralError gets
            ' this method's name.
            Dim s As String = MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This resets glCurrUserTool to 0, closes the docker and disposes the form. After Dispose this
    ''' instance cannot be shown again, so reopening needs a new frmObjectInfo.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        glCurrUserTool = 0
        CloseDocker()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the box with symbol blocks only. It clears the text, restarts numbering, and walks
    ''' the whole selection, writing only entities whose kind code equals 14. It checks no layer
    ''' index, so symbols on any layer are listed.
    ''' </summary>
    Private Sub GetSymbolsObjectInfo()

        Try

            ' Clearing drops whatever the Load builder wrote and returns the caret to position 0,
            ' so the new blocks append from the top.
            txtObjectInfo.Text = ""
            iCount = 0
            bReturnVal = gActiveCAD.First(EHandle)
            bReturnVal = gActiveCAD.FirstSelected(EHandle)
            While bReturnVal = True
                ' The counter goes up for every selected entity before the kind test. Skipped
                ' entities therefore still use numbers, as in the other builders.
                iCount += 1
                lKind = gActiveCAD.GetKind(EHandle)
                ' Only kind code 14 passes. Every other entity is counted but writes nothing.
                If lKind = 14 Then
                    sEType = "Symbols"
                    GetPointBP(EHandle, 0, dpP0)
                    sSymName = gActiveCAD.GetSymbolName(EHandle)

                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                    txtObjectInfo.SelectedText = "# "
                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                    txtObjectInfo.SelectedText = iCount & " " & vbLf

                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Object: " & vbTab
                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                    txtObjectInfo.SelectedText = sEType & vbLf

                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Type: " & vbTab & vbTab
                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                    txtObjectInfo.SelectedText = sELayer & vbCrLf

                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Handle: " & vbTab
                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                    ' Unlike the symbol case in the unit-converting builder, this block includes
                    ' the Handle line.
                    txtObjectInfo.SelectedText = EHandle & vbCrLf

                    If dpP0.X <> 0 Then
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = System.Math.Round(dpP0.X, udtGlobal.RoundUnits) & ", "
                    Else
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                        txtObjectInfo.SelectedText = "P1: " & vbTab & vbTab
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = dpP0.X & ", "
                    End If
                    If dpP0.Y <> 0 Then
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = System.Math.Round(dpP0.Y, udtGlobal.RoundUnits) & vbCrLf
                    Else
                        txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                        txtObjectInfo.SelectedText = dpP0.Y & vbCrLf
                    End If

                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Bold)
                    txtObjectInfo.SelectedText = "Symbol: " & vbTab
                    txtObjectInfo.SelectionFont = New Font("Verdana", 9, FontStyle.Regular)
                    ' The symbol name and an empty line close each block.
                    txtObjectInfo.SelectedText = sSymName & vbCrLf & vbLf

                End If
                ' NextSelected advances EHandle and supplies the loop's next test value.
                bReturnVal = gActiveCAD.NextSelected(EHandle)
            End While
            ' The caret goes back to the start once all symbol blocks are written.
            txtObjectInfo.SelectionStart = 0
        Catch ex As Exception
            Dim s As String = MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The listing is rebuilt only when the box becomes checked. Unchecking runs nothing, so the
    ''' symbols-only listing stays until the form is reopened.
    ''' </summary>
    Private Sub chkSY_CheckedChanged(sender As Object, e As EventArgs) Handles chkSY.CheckedChanged
        If chkSY.Checked Then
            GetSymbolsObjectInfo()
        End If
    End Sub

End Class
