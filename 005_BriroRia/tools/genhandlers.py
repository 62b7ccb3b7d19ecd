#!/usr/bin/env python3
"""Writes <form>.Code.vb for the designer-only garment forms: the Load/Resize, selection, tab,
toolbar, style list and sort handlers as frmAccessories and frmSwimwear have them, plus one handler
per option group (opt<Field><n>: Tag -> udtStyle.<Field>, Text -> udtStyleText.<Field>, then
SetStyleOptions("<Field>")) and one for all the measurement combos (cmb<Field> -> udtSetting.<Field> in stored
units, then EnableSettingsByStyle), for the fields modStructures and SetStyleOptions know.
The option groups named after their field share one handler (StyleOptions_Click) and the measurement
combos another (MeasureCombos_SelectedIndexChanged); modStyleControls sets the field a control is named after.
Option groups and check boxes named otherwise share that handler too: modStyleControls' StyleFieldsByControl names
the field their screen's control array is read under and the SetStyleOptions group that takes it."""
import re, os
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
st = open(os.path.join(src, 'modStructures.vb'), encoding='utf-8-sig').read()
def fields(struct):
    m = re.search(r'Structure %s\b(.*?)End Structure' % struct, st, re.S)
    return {f.group(1): f.group(2) for f in re.finditer(r'^\s*(?:Dim|Public)\s+(\w+)\s+As\s+(\w+)', m.group(1), re.M)}
style, styletext, setting = fields('NewStyle'), fields('NewStyleText'), fields('NewStyleSetting')
def handles(name, events):  # one handler for many controls, six to a line
    rows = [', '.join(events[i:i + 6]) for i in range(0, len(events), 6)]
    return '    Private Sub %s(sender As Object, e As EventArgs) Handles %s' % (name, (',\r\n' + ' ' * 12).join(rows))
FORMS = {  # form: (title, garment type, combo loader)
    'frmSlopers': ('Fitting Garments - Classic', 1, 'LoadSloperComboBoxes'),
    'frmBlouses': ('Tops - Classic', 2, 'LoadBlouseComboBoxes'),
    'frmDresses': ('Dresses - Classic', 3, 'LoadDressComboBoxes'),
    'frmJackets': ('Jackets - Classic', 4, 'LoadJacketComboBoxes'),
    'frmJumpsuits': ('Jumpsuits - Classic', 5, 'LoadJumpsuitComboBoxes'),
    'frmPants': ('Pants - Classic', 6, 'LoadPantsComboBoxes'),
    'frmSkirts': ('Skirts - Classic', 8, 'LoadSkirtComboBoxes'),
    'frmInfants': ('Infants - Classic', 13, 'LoadInfantComboBoxes'),
    'frmToddlers': ('Toddlers - Classic', 14, 'LoadToddlerComboBoxes'),
}
# option groups and check boxes named otherwise than their field: the keys of modStyleControls' StyleFieldsByControl
# (a garment type before the name: that screen's own)
NAMED = re.findall(r'\{"(\d*)((?:opt|chk)\w+)", \{', open(os.path.join(src, 'modStyleControls.vb'), encoding='utf-8-sig').read())
FORM_SKIP = {  # groups whose SetStyleOptions routine still fails on the screen (an unbound button) in a program linking it: no handler yet
    'frmSkirts': {'HemSweep'},  # 004's HemSweep routine (SetActivewearHemSweepOptions) reads buttons 004 loads only for frmActivewear
}
FORM_UNNAMED = ('frmSlopers', 'frmToddlers', 'frmInfants')  # not yet tried: only the groups named after their field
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
    comp = os.path.join(src, form + '.Components.vb')  # controls the screen's component handlers take
    taken = set(re.findall(r'(\w+)\.(?:Click|CheckedChanged)', open(comp, encoding='utf-8').read())) if os.path.exists(comp) else set()
    named = {k for t, k in NAMED if t in ('', str(gt)) and form not in FORM_UNNAMED}
    groups = {}
    for n, t in ctl.items():
        m = re.match(r'opt([A-Za-z]+?)(\d+)$', n)
        if m and t.endswith('CheckEdit') and n not in taken: groups.setdefault(m.group(1), []).append(n)
    opts = []
    for g, names in sorted(groups.items()):
        if 'opt' + g not in named and g not in style or g in FORM_SKIP.get(form, ()): continue
        names.sort(key=lambda x: int(re.search(r'\d+$', x).group()))
        opts += [x + '.Click' for x in names]
    opts += [n + '.CheckedChanged' for n in sorted(ctl) if n in named and n not in taken]
    if opts:  # modStyleControls sets the field each control stands for
        out += [handles('StyleOptions_Click', opts), '        If bIsLoading Then Return',
                '        SetStyleFromControl(CType(sender, DevExpress.XtraEditors.CheckEdit))', '    End Sub', '']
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
