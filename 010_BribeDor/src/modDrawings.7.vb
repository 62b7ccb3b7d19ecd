' Places the upper and lower pocket symbols for the current style onto the drawing, reading pocket
' choices from the shared udtStyle record (numeric codes) and the udtStyleText record (display
' text). The upper pocket comes from the first of eight pocket slots with a positive value. Its
' text is mapped to a symbol name through one of two tables, depending on whether that slot is
' among 1–4 or 5–8. The lower pocket then depends on the garment style: some styles draw it only
' when no upper slot was set, while Peplum and all remaining styles draw it regardless. Every
' symbol goes through PlaceDrawingSymbolBP at the same point dpP0, and the shared SymbolName is
' left holding the last name placed.
Imports System.Drawing
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.Utils.RichEdit
Imports DevExpress.XtraRichEdit.Import.Doc
Imports DevExpress.Utils.Controls
Imports DevExpress.XtraRichEdit.Layout
Imports CADEngineCameo.NET
Imports PLUSManaged
Imports DevExpress.Office.Utils
Imports DevExpress.XtraPrintingLinks
Imports System.Windows.Forms
Imports DevExpress.XtraPrinting
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Export
Imports DevExpress.Drawing
Imports DevExpress.XtraRichEdit.Layout.Engine
Imports DevExpress.XtraRichEdit.Utils
Imports DevExpress.Data.Extensions
Imports DevExpress.XtraRichEdit.Internal
Imports DevExpress.Office.Drawing

Partial Module modDrawings



#Region "Variables"

#End Region

#Region "Structures"

#End Region

#Region "Enumerations"

#End Region

#Region "Subroutines/Functions"

    ''' <summary>
    ''' Reads only udtStyle and udtStyleText and writes SymbolName, so both records must already
    ''' describe the same style when this is called. When no slot is positive and no lower-pocket
    ''' case matches, nothing is placed at all.
    ''' </summary>
    Friend Sub GetUpperPocketDrawing()
        ' Stays empty when no slot 1–8 is positive, so neither upper table matches and no upper
        ' symbol is drawn.
        Dim sUpperPocket As String = ""
        ' Set whenever any slot 1–8 is positive, even if its text matches no case and nothing is
        ' placed; several style cases below use it to suppress the lower pocket.
        Dim blnPocket As Boolean = False

        ' Earlier slots win: with Pocket1 = 0, Pocket2 = 0 and Pocket3 = 2, the text comes from
        ' Pocket3 and later slots are ignored. Zero or negative values count as no pocket.
        If udtStyle.Pocket1 > 0 Then
            sUpperPocket = udtStyleText.Pocket1
        ElseIf udtStyle.Pocket2 > 0 Then
            sUpperPocket = udtStyleText.Pocket2
        ElseIf udtStyle.Pocket3 > 0 Then
            sUpperPocket = udtStyleText.Pocket3
        ElseIf udtStyle.Pocket4 > 0 Then
            sUpperPocket = udtStyleText.Pocket4
        ElseIf udtStyle.Pocket5 > 0 Then
            sUpperPocket = udtStyleText.Pocket5
        ElseIf udtStyle.Pocket6 > 0 Then
            sUpperPocket = udtStyleText.Pocket6
        ElseIf udtStyle.Pocket7 > 0 Then
            sUpperPocket = udtStyleText.Pocket7
        ElseIf udtStyle.Pocket8 > 0 Then
            sUpperPocket = udtStyleText.Pocket8
        End If

        ' Because the chain above stops at the first positive slot, this branch runs exactly when
        ' the chosen text came from slots 1–4, and the ElseIf below exactly when it came from
        ' slots 5–8.
        If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Then
            blnPocket = True
            ' Matching is exact and case-sensitive; text not listed here places nothing but still
            ' leaves blnPocket True, which hides the lower pocket for some styles.
            Select Case sUpperPocket
                Case "Accordion"
                    SymbolName = "UAccordion"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Angled"
                    SymbolName = "USlant"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Banded"
                    SymbolName = "UBanded"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Baseball"
                    SymbolName = "UBaseball"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Bellows"
                    SymbolName = "UBellows"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Box"
                    SymbolName = "UBox"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "UChevron"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Cargo"
                    SymbolName = "UCargo"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Diamond"
                    SymbolName = "UDiamond"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Display names and symbol names differ in several cases, such as Gathered to
                ' UPouch and Jeans to UJeansPatch, so the symbol cannot be built from the text by
                ' a prefix alone.
                Case "Gathered"
                    SymbolName = "UPouch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Gusset"
                    SymbolName = "UGusset"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Hoodie"
                    SymbolName = "UHoodie"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Jeans"
                    SymbolName = "UJeansPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Patch"
                    SymbolName = "UPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pleated"
                    SymbolName = "UPleated"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pointed"
                    SymbolName = "UPointed"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Round"
                    SymbolName = "URound"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Scalloped"
                    SymbolName = "UScalloped"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tab"
                    SymbolName = "UTab"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tulip"
                    SymbolName = "UTulip"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' In this table Tucked draws UTucked, whereas the slot 5–8 table draws UTuckedFlap
                ' for the same text.
                Case "Tucked"
                    SymbolName = "UTucked"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Zip Patch"
                    SymbolName = "UZipPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        ElseIf udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Then
            blnPocket = True
            ' Second table for slots 5–8; it adds Rectangle and Triangle but lacks many names of
            ' the first table, so for example Hoodie chosen from slot 6 places nothing.
            Select Case sUpperPocket
                ' Rectangle reuses the UPatch symbol that Patch draws in the first table.
                Case "Rectangle"
                    SymbolName = "UPatch"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Triangle"
                    SymbolName = "UTriangle"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Chevron"
                    SymbolName = "UChevron"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pleated"
                    SymbolName = "UPleated"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tucked"
                    SymbolName = "UTuckedFlap"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Round"
                    SymbolName = "URound"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Bellows"
                    SymbolName = "UBellows"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tulip"
                    SymbolName = "UTulip"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Angled"
                    SymbolName = "USlant"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Scalloped"
                    SymbolName = "UScalloped"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Pointed"
                    SymbolName = "UPointed"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Diamond"
                    SymbolName = "UDiamond"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case "Tab"
                    SymbolName = "UTab"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

        ' Lower pocket, chosen by the style text; it runs after the upper pocket so that cases
        ' which ignore blnPocket can put both on the drawing.
        Select Case udtStyleText.UStyle
            Case "Formal Vest"
                ' For this and the next two style groups the lower pocket is drawn only when no
                ' upper slot was positive, so the two never appear together. Only Welt and Zip
                ' Pouch are handled; any other lower text places nothing.
                If blnPocket = False Then
                    Select Case udtStyleText.LPocket
                        Case "Welt"
                            ' Formal Vest uses a vest-specific welt symbol, while the other
                            ' guarded groups use UWelt.
                            SymbolName = "UWeltForVest"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Zip Pouch"
                            SymbolName = "UZipPouch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            Case "Jeans", "Cropped", "Classic Vest", "Crop Top"
                If blnPocket = False Then
                    Select Case udtStyleText.LPocket
                        Case "Welt"
                            SymbolName = "UWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Zip Pouch"
                            SymbolName = "UZipPouch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            ' Same rule as the group above, except that Zip Pouch draws UpperZipPouch instead of
            ' UZipPouch.
            Case "Wrap Shirt", "Tail Coat", "Bolero Vest", "Bolero", "Poncho"
                If blnPocket = False Then
                    Select Case udtStyleText.LPocket
                        Case "Welt"
                            SymbolName = "UWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Zip Pouch"
                            SymbolName = "UpperZipPouch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
            ' Peplum never checks blnPocket, so its lower pocket is drawn even when an upper
            ' pocket was placed.
            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Waistband"
                        ' Waistband peplums switch on the numeric LPocket code rather than its
                        ' text: 2 draws UWelt, 1 draws ZipPouchForBolero, and any other value,
                        ' including 0, draws nothing.
                        Select Case udtStyle.LPocket
                            Case 2
                                SymbolName = "UWelt"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case 1
                                SymbolName = "ZipPouchForBolero"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case Else
                        ' Other peplums first require a positive numeric LPocket and then choose
                        ' by its text, so lower text paired with a zero code draws nothing.
                        If udtStyle.LPocket > 0 Then
                            Select Case udtStyleText.LPocket
                                Case "Zip Pouch"
                                    SymbolName = "LZipPouch"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case "Welt"
                                    SymbolName = "LWelt"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case "Slash"
                                    SymbolName = "SlashPocket"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' Inseam and Control share symbols chosen by WaistFit 1, 2 or 3
                                ' and, for some fits, HemlineSweep; a WaistFit outside 1–3 places
                                ' nothing.
                                Case "Inseam", "Control"
                                    Select Case udtStyle.WaistFit
                                        Case 1
                                            ' With WaistFit 1 only sweeps 1 and 2 are drawn; for
                                            ' example HemlineSweep 3 places no inseam pocket here.
                                            Select Case udtStyle.HemlineSweep
                                                Case 1
                                                    SymbolName = "InseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case 2
                                                    SymbolName = "FlaredInseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                        Case 2
                                            SymbolName = "SemiFittedInseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            ' For WaistFit 3, sweep 2 draws the flared variant and
                                            ' every other sweep, including 0, falls back to the
                                            ' plain unfitted symbol.
                                            Select Case udtStyle.HemlineSweep
                                                Case 2
                                                    SymbolName = "UnfittedFlaredInseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                Case Else
                                                    SymbolName = "UnfittedInseamPocket"
                                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                    End Select
                            End Select
                        End If
                End Select
            ' Every style not named above; handled like the non-waistband peplum, with its own
            ' inseam symbols, and like Peplum it ignores blnPocket.
            Case Else
                If udtStyle.LPocket > 0 Then
                    Select Case udtStyleText.LPocket
                        Case "Zip Pouch"
                            SymbolName = "LZipPouch"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Welt"
                            SymbolName = "LWelt"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Slash"
                            SymbolName = "SlashPocket"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case "Inseam", "Control"
                            Select Case udtStyle.WaistFit
                                ' Unlike the peplum branch, WaistFit 1 here ignores HemlineSweep
                                ' and always draws JmpInseamPocket.
                                Case 1
                                    SymbolName = "JmpInseamPocket"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "JmpSemiFittedInseamPocket"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    ' WaistFit 3 with HemlineSweep 2 shares
                                    ' UnfittedFlaredInseamPocket with the peplum branch; other
                                    ' sweeps draw the Jmp-prefixed unfitted symbol.
                                    Select Case udtStyle.HemlineSweep
                                        Case 2
                                            SymbolName = "UnfittedFlaredInseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "JmpUnfittedInseamPocket"
                                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                End If
        End Select
    End Sub
#End Region

End Module
