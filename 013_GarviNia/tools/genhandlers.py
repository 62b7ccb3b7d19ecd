#!/usr/bin/env python3
"""(005's, for 013's five designer-only garment forms.) Writes <form>.Code.vb for the designer-only garment forms: the Load/Resize, selection, tab,
toolbar, style list and sort handlers as frmAccessories and frmSwimwear have them, plus one handler
per option group (opt<Field><n>: Tag -> udtStyle.<Field>, Text -> udtStyleText.<Field>, then
SetStyleOptions("<Field>")) and one for all the measurement combos (cmb<Field> -> udtSetting.<Field> in stored
units, then EnableSettingsByStyle), for the fields modStructures and SetStyleOptions know.
The option groups named after their field share one handler (StyleOptions_Click) and the measurement
combos another (MeasureCombos_SelectedIndexChanged); modStyleControls sets the field a control is named after."""
import re, os
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
# 013 takes modStructures and modClassicNavigation (SetStyleOptions) from 005
src005 = os.path.join(src, '..', '..', '005_BriroRia', 'src')
st = open(os.path.join(src005, 'modStructures.vb'), encoding='utf-8-sig').read()
def fields(struct):
    m = re.search(r'Structure %s\b(.*?)End Structure' % struct, st, re.S)
    return {f.group(1): f.group(2) for f in re.finditer(r'^\s*(?:Dim|Public)\s+(\w+)\s+As\s+(\w+)', m.group(1), re.M)}
style, styletext, setting = fields('NewStyle'), fields('NewStyleText'), fields('NewStyleSetting')
nav = set(re.findall(r'Case "([^"]+)"', open(os.path.join(src005, 'modClassicNavigation.vb'), encoding='utf-8-sig').read()))
def handles(name, events):  # one handler for many controls, six to a line
    rows = [', '.join(events[i:i + 6]) for i in range(0, len(events), 6)]
    return '    Private Sub %s(sender As Object, e As EventArgs) Handles %s' % (name, (',\r\n' + ' ' * 12).join(rows))
FORMS = {  # form: (title, garment type, combo loader): 013's designer-only garment forms
    'frmBlouses': ('Tops - Classic', 2, 'LoadBlouseComboBoxes'),
    'frmDresses': ('Dresses - Classic', 3, 'LoadDressComboBoxes'),
    'frmJackets': ('Jackets - Classic', 4, 'LoadJacketComboBoxes'),
    'frmJumpsuits': ('Jumpsuits - Classic', 5, 'LoadJumpsuitComboBoxes'),
    'frmSheaths': ('Sheaths - Classic', 7, 'LoadSheathComboBoxes'),
}
TB = ['tbHome', 'tbCharts', 'tbDefaults', 'tbGuideSheet', 'tbSloper', 'tbZoomAll', 'tbZoomWin', 'tbFullScreen', 'tbDecimal', 'tbEase', 'tbSave', 'tbPrint', 'tbHelp']
for form, (title, gt, loader) in FORMS.items():
    sf = 'LStyle' if gt in (6, 8) else 'UStyle'   # pants and skirts pick the lower style
    decl = open(os.path.join(src, form + '.Fields.Designer.vb'), encoding='utf-8').read()
    ctl = dict(re.findall(r'Friend WithEvents (\w+) As ([\w.]+)', decl))
    out = ['Partial Public Class %s' % form,
           '    Private bIsLoading As Boolean = True', '',
           '    Private Sub %s_Load(sender As Object, e As EventArgs) Handles Me.Load' % form,
           '        Try',
           '            If gbHideForm = False Then',
           '                bIsLoading = True',
           '                Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)',
           '                udtGlobal.InterfaceStyle = 0',
           '                gsFormFlag = Me.Name',
           '                gsHelpFlag = Me.Name',
           '                Me.Text = "%s"' % title,
           '                gActiveCAD = CAD1',
           '                gsDrawFrontCAD = CAD2',
           '                gsDrawBackCAD = CAD3',
           '                giGarmentType = %d' % gt,
           '                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)',
           '                giComponentFlag = %d' % (5 if gt in (6, 8) else 1),
           '                LoadMainStylesListBox(udtStyle.sGarmentType)',
           '                If gbLoadStyle = False Then',
           '                    udtDefault.GarmentType = %d' % gt,
           '                    ResetStructures()',
           '                    LoadFitDefaultsRecord(udtDefault.GarmentType)',
           '                    LoadDesignDefaultsRecord(udtDefault.GarmentType)',
           '                    If lstMainStyles.ItemCount > 0 Then',
           '                        udtStyleText.%s = lstMainStyles.GetItemText(0)' % sf,
           '                        GetMainStyleTag(udtStyleText.%s, udtStyle.%s)' % (sf, sf),
           '                    End If',
           '                End If',
           '                %s()' % loader,
           '                LoadDrawingSymbolFiles()',
           '                SetStyleOptions("Style")',
           '            End If',
           '            If udtGlobal.ShowSloper = False Then',
           '                tbSloper.Caption = "Show Overlay"',
           '                tbSloper.Glyph = My.Resources.ShowSloper',
           '            Else',
           '                tbSloper.Caption = "Hide Overlay"',
           '                tbSloper.Glyph = My.Resources.HideSloper',
           '            End If',
           '        Catch ex As Exception',
           '            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)',
           '        Finally',
           '            Me.Cursor = Cursors.Default',
           '            frmMain.Cursor = Cursors.Default',
           '            CAD1.DelayZoomAllTool(50)',
           '            CAD2.DelayZoomAllTool(50)',
           '            CAD3.DelayZoomAllTool(50)',
           '            gbLoadStyle = False',
           '            gbHideForm = False',
           '            bIsLoading = False',
           '        End Try',
           '    End Sub', '',
           '    Private Sub %s_Resize(sender As Object, e As EventArgs) Handles Me.Resize' % form,
           '        CAD1.DelayZoomAllTool(50)',
           '        CAD2.DelayZoomAllTool(50)',
           '        CAD3.DelayZoomAllTool(50)',
           '    End Sub', '',
           '    Private Sub CAD1_SelectObjectEvent() Handles CAD1.SelectObjectEvent',
           '        If gbSaveClickedFlag Then GetSelectedLengths()',
           '    End Sub', '',
           '    Private Sub tabPatterns_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabPatterns.SelectedPageChanged',
           '        Try',
           '            If e.Page.TabIndex > 0 Then DisplaySummaries(e.Page.TabIndex)',
           '        Catch ex As Exception',
           '            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)',
           '        End Try',
           '    End Sub', '']
    tbs = [t for t in TB if t in ctl]
    out += ['    Private Sub ToolbarButtons(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ' + ', '.join(t + '.ItemClick' for t in tbs),
            '        GarmentToolbars(CStr(e.Item.Tag))',
            '    End Sub', '',
            '    Private Sub lstMainStyles_Click(sender As Object, e As EventArgs) Handles lstMainStyles.Click',
            '        If bIsLoading Then Return',
            '        Application.DoEvents()',
            '        gActiveCAD.Visible = False',
            '        udtStyleText.%s = lstMainStyles.Text' % sf,
            '        GetMainStyleTag(udtStyleText.%s, udtStyle.%s)' % (sf, sf),
            '        SetStyleOptions("Style")',
            '        frmMain.sbStyleName.Caption = "Style Name: " & udtStyleText.%s' % sf,
            '        gActiveCAD.Visible = True',
            '    End Sub', '']
    if 'chkSort' in ctl:
        out += ['    Private Sub chkSort_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles chkSort.ItemClick',
                '        If bIsLoading Then Return',
                '        gbSortAlphabet = chkSort.Checked',
                '        LoadMainStylesListBox(udtStyle.sGarmentType)',
                '    End Sub', '']
    groups = {}
    for n, t in ctl.items():
        m = re.match(r'opt([A-Za-z]+?)(\d+)$', n)
        if m and t.endswith('CheckEdit'): groups.setdefault(m.group(1), []).append(n)
    opts = []
    for g, names in sorted(groups.items()):
        if g not in style or g not in nav: continue
        names.sort(key=lambda x: int(re.search(r'\d+$', x).group()))
        if True:
            opts += [x + '.Click' for x in names]
            continue
        out += ['    Private Sub opt%s_Click(sender As Object, e As EventArgs) Handles %s' % (g, ', '.join(x + '.Click' for x in names)),
                '        If bIsLoading Then Return',
                '        udtStyle.%s = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)' % g]
        if g in styletext: out.append('        udtStyleText.%s = CType(sender, DevExpress.XtraEditors.CheckEdit).Text' % g)
        out += ['        SetStyleOptions("%s")' % g, '    End Sub', '']
    if opts:  # option groups named after their field: modStyleControls sets it from the button
        out += [handles('StyleOptions_Click', opts),
                '        If bIsLoading Then Return',
                '        SetStyleOptions(SetStyleFromOption(CType(sender, DevExpress.XtraEditors.CheckEdit)))',
                '    End Sub', '']
    cmbs = []
    for n, t in sorted(ctl.items()):
        m = re.match(r'cmb(\w+)$', n)
        if not m or not t.endswith('ComboBoxEdit'): continue
        f = m.group(1)
        if setting.get(f) not in ('Double', 'Single'): continue
        cmbs.append(n + '.SelectedIndexChanged')
    if cmbs:  # measurement combos: modStyleControls sets the udtSetting field each is named after
        out += [handles('MeasureCombos_SelectedIndexChanged', cmbs),
                '        If bIsLoading Or Not IsNumeric(CType(sender, Control).Text) Then Return',
                '        SetSettingFromCombo(CType(sender, Control))',
                '        EnableSettingsByStyle(String.Empty)',
                '    End Sub', '']
    if 'cmbSeams' in ctl and not any('cmbSeams.SelectedIndexChanged' in l for l in out):
        out += ['    Private Sub cmbSeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeams.SelectedIndexChanged',
                '        If bIsLoading Or Not IsNumeric(cmbSeams.Text) Then Return',
                '        udtSetting.SeamAll = CDbl(cmbSeams.Text)',
                '        EnableSettingsByStyle("Seams")',
                '    End Sub', '']
    out.append('End Class')
    open(os.path.join(src, form + '.Code.vb'), 'w').write('\r\n'.join(out) + '\r\n')
    print(form, len(tbs), len([l for l in out if 'Private Sub' in l]))
