#!/usr/bin/env python3
"""(004: after 005_BriroRia/tools/genhandlers.py) Writes <form>.Code.vb for the designer-only garment forms: the Load/Resize, selection, tab,
toolbar, style list and sort handlers as frmAccessories and frmSwimwear have them, plus one handler
per option group (opt<Field><n>: Tag -> udtStyle.<Field>, Text -> udtStyleText.<Field>, then
SetStyleOptions("<Field>")) and one for all the measurement combos (cmb<Field> -> udtSetting.<Field> in stored
units, then EnableSettingsByStyle), for the fields modStructures and SetStyleOptions know.
The option groups named after their field share one handler (StyleOptions_Click) and the measurement
combos another (MeasureCombos_SelectedIndexChanged); modStyleControls sets the field a control is named after."""
import re, os
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
st = open(os.path.join(src, '..', '..', '005_BriroRia', 'src', 'modStructures.vb'), encoding='utf-8-sig').read()  # 005's, linked into 004
def fields(struct):
    m = re.search(r'Structure %s\b(.*?)End Structure' % struct, st, re.S)
    return {f.group(1): f.group(2) for f in re.finditer(r'^\s*(?:Dim|Public)\s+(\w+)\s+As\s+(\w+)', m.group(1), re.M)}
style, styletext, setting = fields('NewStyle'), fields('NewStyleText'), fields('NewStyleSetting')
nav = set(re.findall(r'Case "([^"]+)"', open(os.path.join(src, 'modClassicNavigation.vb'), encoding='utf-8-sig').read()))
def handles(name, events):  # one handler for many controls, six to a line
    rows = [', '.join(events[i:i + 6]) for i in range(0, len(events), 6)]
    return '    Private Sub %s(sender As Object, e As EventArgs) Handles %s' % (name, (',\r\n' + ' ' * 12).join(rows))
FORMS = {  # form: (title, garment type, combo loader) - 004's two designer-only garment forms
    'frmFoundation': ('Foundation - Classic', 10, 'LoadFoundationComboBoxes'),
    'frmActivewear': ('Activewear - Classic', 11, 'LoadActivewearComboBoxes'),
}
# 004: option groups whose udtStyle field or SetStyleOptions key is named otherwise than the group
# (the fields the drafting code reads through the control arrays of modBLBControlArrays)
OPT = {'UpperCup': ('BraUpperCupStyle', 'UpperCup'), 'NumCupSeams': ('BraNumCupSeams', 'NumCupSeams'),
       'BraSeam': ('BraCupSeam', 'BraSeam'), 'BraBack': ('BraBackStyle', 'BraBack'),
       'LowerBraBand': ('BraLowerBand', 'LowerBraBand'), 'BraShape': ('BraCupShape', 'BraCupShape'),
       'BraStyleline': ('Styleline', 'BraStyleline'), 'StrapStyle': ('StrapStyle', 'StrapStyle'),
       'BNeck': ('BNeckline', 'BNeck'), 'BodLength': ('ULength', 'ULength'), 'CbBack': ('CbBackStyle', 'CbBack'),
       'Circle': ('CircleType', 'CircleType'), 'CollarLine': ('CollarStyleLine', 'CollarStyle'),
       'GodetStyle': ('GodetStyle', 'GodetStyle'), 'Hem': ('HemlineTreatment', 'HemTreatment'),
       'HemSweep': ('HemlineSweep', 'HemSweep'), 'LDarts': ('LDarts', 'LDarts'), 'LegCut': ('PantLegStyle', 'PantLegStyle'),
       'LeotardLegCut': ('LeotardLegStyle', 'LeotardLegStyle'), 'PantLength': ('PantLenOption', 'PantLength'),
       'SheathLength': ('SheathLenOption', 'SheathLength'), 'SkirtLength': ('SkirtLenOption', 'SkirtLength'),
       'SleeveGodet': ('SleeveGodetStyle', 'SleeveGodet'), 'SlvLength': ('SleeveLenOption', 'SleeveLength'),
       'UnderarmSeam': ('SleeveSeam', 'SleeveSeam')}
# Closure is the bra closure on frmFoundation, the front closure on frmActivewear
CLOSURE = {'frmFoundation': ('BraClosure', 'BraClosure'), 'frmActivewear': ('UClosure', 'UClosure')}
# check boxes: control -> (udtStyle field, key, SetStyleOptions or EnableSettingsByStyle)
CHK = {'chkNursing': ('NursingStyle', 'Nursing', 'EnableSettingsByStyle'), 'chkMastectomy': ('Mastectomy', 'Mastectomy', 'EnableSettingsByStyle'),
       'chkCrotchPanel': ('CrotchPanel', 'CrotchPanel', 'SetStyleOptions'), 'chkCasing': ('Casing', 'Casing', 'SetStyleOptions'),
       'chkCollarBand': ('CollarBand', 'CollarStyle', 'SetStyleOptions'), 'chkDetachable': ('SleeveDetachable', 'SleeveConvertible', 'SetStyleOptions'),
       'chkPantGusset': ('PantGusset', 'PantGusset', 'SetStyleOptions'), 'chkSleeveGusset': ('SleeveGusset', 'SleeveGusset', 'SetStyleOptions')}
TB = ['tbHome', 'tbCharts', 'tbDefaults', 'tbGuideSheet', 'tbSloper', 'tbZoomAll', 'tbZoomWin', 'tbFullScreen', 'tbDecimal', 'tbEase', 'tbSave', 'tbPrint', 'tbHelp']
for form, (title, gt, loader) in FORMS.items():
    OPT['Closure'] = CLOSURE[form]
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
           '                    LoadBodywearDefaultsRecord(udtDefault.GarmentType)',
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
    out += ['    \'\'\' <summary>The option value of a clicked button: its Tag where the designer sets one, else the',
            '    \'\'\' number its name ends in (the slot of its control array, modBLBControlArrays).</summary>',
            '    Private Function OptionValue(sender As Object) As Integer',
            '        Dim c As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)',
            '        If c.Tag IsNot Nothing AndAlso IsNumeric(c.Tag) Then Return CInt(c.Tag)',
            '        Return CInt(Val(System.Text.RegularExpressions.Regex.Match(c.Name, "\\d+$").Value))',
            '    End Function', '']
    for g, names in sorted(groups.items()):
        f, key = OPT.get(g, (g, g))
        if f not in style or (g not in OPT and g not in nav): continue
        names.sort(key=lambda x: int(re.search(r'\d+$', x).group()))
        out += ['    Private Sub opt%s_Click(sender As Object, e As EventArgs) Handles %s' % (g, ', '.join(x + '.Click' for x in names)),
                '        If bIsLoading Then Return',
                '        udtStyle.%s = OptionValue(sender)' % f]
        if f in styletext: out.append('        udtStyleText.%s = CType(sender, DevExpress.XtraEditors.CheckEdit).Text' % f)
        out += ['        SetStyleOptions("%s")' % key, '    End Sub', '']
    for n, (f, key, how) in sorted(CHK.items()):
        if n not in ctl: continue
        out += ['    Private Sub %s_CheckedChanged(sender As Object, e As EventArgs) Handles %s.CheckedChanged' % (n, n),
                '        If bIsLoading Then Return',
                '        udtStyle.%s = %s.Checked' % (f, n),
                '        %s("%s")' % (how, key), '    End Sub', '']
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
