''' <summary>
''' Places the bodywear controls 004's code uses on 005's screens (frm*.BLB.vb) and that 005's layout does
''' not hold: a "Bodywear" page (two where one can't hold them) of the screen's tab control with one group
''' per control family, captioned as on 004's own screens (frmFoundation, frmActivewear), each combo with
''' its label, each option button with its caption and its Tag (the value its handler stores). Groups run
''' down a column as far as the tab control's height, then on to the next column.
''' </summary>
Friend Module modBLBFormLayout
    Friend Function AddBodywearPage(tabAll As DevExpress.XtraTab.XtraTabControl, Optional sText As String = "Bodywear") As DevExpress.XtraTab.XtraTabPage
        Dim page As DevExpress.XtraTab.XtraTabPage = tabAll.TabPages.Add(sText)
        page.Name = "tab" & sText.Replace(" ", "")
        page.Tag = New Point(10, 10)
        Return page
    End Function

    ''' <summary>Adds a group to the page holding the controls one under another. sTexts(i): a combo's
    ''' label (none for a combo of words) or an option's or check box's caption; sNames: the controls' names, comma-separated (the
    ''' option buttons' Tag is the number their name ends in, as on 005's screens).</summary>
    Friend Sub AddBodywearGroup(page As DevExpress.XtraTab.XtraTabPage, sCaption As String, controls() As Control, sTexts() As String, sNames As String)
        Dim pos As Point = CType(page.Tag, Point)
        Dim grp As New DevExpress.XtraEditors.GroupControl With {.Text = sCaption, .Name = "grpBLB" & page.Controls.Count}
        Dim y As Integer = 28
        Dim i As Integer
        For i = 0 To controls.Length - 1
            Dim c As Control = controls(i)
            c.Name = sNames.Split(","c)(i)
            If TypeOf c Is DevExpress.XtraEditors.CheckEdit Then
                Dim opt As DevExpress.XtraEditors.CheckEdit = CType(c, DevExpress.XtraEditors.CheckEdit)
                opt.Properties.Caption = sTexts(i)
                If c.Name.StartsWith("opt") Then
                    opt.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
                    opt.Properties.RadioGroupIndex = 1
                    If c.Tag Is Nothing Then c.Tag = System.Text.RegularExpressions.Regex.Match(c.Name, "\d+$").Value
                End If
                c.SetBounds(12, y, 180, 20)
                y += 25
            ElseIf TypeOf c Is DevExpress.XtraEditors.ImageListBoxControl Then
                c.SetBounds(6, y, 180, 100)
                y += 106
            ElseIf sTexts(i) = "" Then
                ' a combo of words (stretch types) fills its group, as 005's Stretch Type combo does
                c.SetBounds(12, y, 226, 22)
                y += 27
            Else
                grp.Controls.Add(New DevExpress.XtraEditors.LabelControl With {.Text = sTexts(i), .AutoSize = True, .Location = New Point(12, y + 3)})
                c.SetBounds(175, y, 63, 22)
                y += 27
            End If
            grp.Controls.Add(c)
        Next
        If pos.Y > 10 AndAlso pos.Y + y + 6 > page.Parent.Height - 40 Then pos = New Point(pos.X + 262, 10)
        grp.SetBounds(pos.X, pos.Y, 250, y + 6)
        page.Controls.Add(grp)
        pos.Y += grp.Height + 10
        page.Tag = pos
    End Sub

    ''' <summary>Puts an option button under the last of its siblings in their group (one radio group),
    ''' the group growing by a row; it starts enabled as they stand.</summary>
    Friend Sub AddToOptionGroup(opt As DevExpress.XtraEditors.CheckEdit, sName As String, sCaption As String, last As DevExpress.XtraEditors.CheckEdit)
        opt.Name = sName
        opt.Properties.Caption = sCaption
        opt.Properties.CheckStyle = last.Properties.CheckStyle
        opt.Properties.RadioGroupIndex = last.Properties.RadioGroupIndex
        opt.Properties.Appearance.Font = last.Properties.Appearance.Font
        opt.Enabled = last.Enabled
        opt.Tag = System.Text.RegularExpressions.Regex.Match(sName, "\d+$").Value
        Dim iRow As Integer = last.Height + 7
        last.Parent.Height += iRow
        last.Parent.Parent.Height += iRow
        opt.SetBounds(last.Left, last.Top + iRow, last.Width, last.Height)
        last.Parent.Controls.Add(opt)
    End Sub
End Module
