' Builds numbered or bulleted lists at the end of the shared document in three steps that must run
' in order. SetListCounter records where the list begins. Each AppendListItem or
' AppendListItemBold call adds one paragraph and counts it. CreateNumbers or CreateBullets then
' defines a one-level list, attaches the counted paragraphs and clears the counters. Because the
' counters are module-wide, only one list can be under construction at a time. Exceptions are
' passed to GeneralError with the routine's name.
Imports DevExpress.Office.Utils
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraRichEdit.API.Native
Module modWordLists

    'Module wideVariables
    Friend giListStepStart As Integer, giListStepEnd As Integer, giListStepCounter As Integer
    Friend Sub SetListCounter()
        giListStepCounter = 0 : giListStepStart = 0 : giListStepEnd = 0
        ' Start is the paragraph count plus one. The create routines subtract 2 from it, so
        ' attaching begins at zero-based index count - 1, the last paragraph that exists at this
        ' call.
        giListStepStart = doc.Paragraphs.Count + 1
    End Sub

    Friend Sub CreateNumbers()
        Try
            Dim NumberedList As NumberingList = CType(Nothing, NumberingList)
            ' End is counter + start. For example, 5 paragraphs at SetListCounter give start 6,
            ' and three appended items give end 9. The loop then runs from i = 4 to 6, which
            ' covers three paragraphs. With a counter of 0 the bounds are 4 to 3, so nothing is
            ' attached.
            giListStepEnd = giListStepCounter + giListStepStart
            doc.BeginUpdate()
            Dim numList = doc.AbstractNumberingLists.Add()
            numList.NumberingType = NumberingType.Simple
            Dim lvl As ListLevel = numList.Levels(0)
            lvl.ParagraphProperties.LeftIndent = 150
            lvl.ParagraphProperties.FirstLineIndentType = ParagraphFirstLineIndent.Hanging
            lvl.ParagraphProperties.FirstLineIndent = 100
            lvl.Start = 1
            lvl.NumberingFormat = NumberingFormat.Decimal
            lvl.DisplayFormatString = "{0}."
            lvl.CharacterProperties.FontName = udtGuideText.sBulletFont
            lvl.CharacterProperties.ForeColor = udtGuideText.cBulletColor
            ' Numbers are drawn bold in the bullet font and colour, but at the body font size.
            lvl.CharacterProperties.FontSize = udtGuideText.BodyFontSize
            lvl.CharacterProperties.Bold = True
            Dim listIndex = doc.NumberingLists.Count
            NumberedList = doc.NumberingLists.Add(listIndex)
            doc.EndUpdate()

            doc.BeginUpdate()
            ' Attaching has its own update block inside Try/Finally, so EndUpdate still runs if
            ' AddParagraphsToList throws.
            Try
                With doc.Paragraphs
                    For i = giListStepStart - 2 To giListStepEnd - 3
                        .AddParagraphsToList(doc.Paragraphs(i).Range, NumberedList, 0)
                    Next
                End With
            Finally
                doc.EndUpdate()
            End Try
            ' This line runs only on success. After an exception the counters keep their values
            ' until SetListCounter is called again.
            giListStepCounter = 0 : giListStepStart = 0 : giListStepEnd = 0
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub CreateBullets(iBulletSymbol As Integer)
        'iBulletSymbol=42 then Green Asterisk, otherwise use the bullet color
        Dim cColor As Color = udtGuideText.cBulletColor
        If iBulletSymbol = 42 Then cColor = Color.DarkOliveGreen
        Try
            giListStepEnd = giListStepCounter + giListStepStart
            doc.BeginUpdate()
            Dim NumberedList As DevExpress.XtraRichEdit.API.Native.NumberingList = CType(Nothing, NumberingList)
            Dim numList = doc.AbstractNumberingLists.Add()
            numList.NumberingType = NumberingType.Bullet
            Dim lvl As DevExpress.XtraRichEdit.API.Native.ListLevel = numList.Levels(0)
            lvl.ParagraphProperties.LeftIndent = 150
            lvl.ParagraphProperties.FirstLineIndentType = ParagraphFirstLineIndent.Hanging
            lvl.ParagraphProperties.FirstLineIndent = 100
            ' The code becomes a single character in the Symbol font set below, sized by
            ' BulletFontSize rather than the body size that numbers use.
            lvl.DisplayFormatString = New String(ChrW(iBulletSymbol), 1)

            lvl.CharacterProperties.FontName = "Symbol"
            lvl.CharacterProperties.ForeColor = cColor
            lvl.CharacterProperties.FontSize = udtGuideText.BulletFontSize
            lvl.CharacterProperties.Bold = True
            Dim listIndex = doc.NumberingLists.Count
            NumberedList = doc.NumberingLists.Add(listIndex)
            doc.EndUpdate()

            doc.BeginUpdate()
            Try
                With doc.Paragraphs
                    For i = giListStepStart - 2 To giListStepEnd - 3
                        .AddParagraphsToList(doc.Paragraphs(i).Range, NumberedList, 0)
                    Next
                End With
            Finally
                doc.EndUpdate()
            End Try
            giListStepCounter = 0 : giListStepStart = 0 : giListStepEnd = 0
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub AppendListItem(ByVal iIndent As Integer, ByVal text As String)
        Dim par As ParagraphCollection = doc.Paragraphs
        Try
            doc.BeginUpdate()
            Dim r As DocumentRange = doc.AppendText(text)
            doc.Paragraphs.Append()
            SetParagraphStyles(r, "ParStyle")
            SetCharacterStyles(r, "BodyStyle")

            ParagraphAlignmentStyle(r, 1, iIndent)
            doc.EndUpdate()
            ' The counter advances only after the append completes without error, so a failed item
            ' is not counted.
            giListStepCounter = giListStepCounter + 1
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Friend Sub AppendListItemBold(ByVal text As String, colColor As Color)
        Dim par As ParagraphCollection = doc.Paragraphs
        Try
            doc.BeginUpdate()
            Dim r As DocumentRange = doc.AppendText(text)
            doc.Paragraphs.Append()
            SetParagraphStyles(r, "ParStyle")
            ' Unlike AppendListItem, this version always uses indent 0 and the bold body style,
            ' and it also passes the text and colour to SetHighlightedText.
            SetCharacterStyles(r, "BodyStyleBold")
            SetHighlightedText(text, colColor)
            ParagraphAlignmentStyle(r, 1, 0)
            doc.EndUpdate()
            giListStepCounter = giListStepCounter + 1
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
End Module
