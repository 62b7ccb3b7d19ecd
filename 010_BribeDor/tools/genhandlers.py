#!/usr/bin/env python3
"""010 (Men's Library): adapted from 005_BriroRia/tools/genhandlers.py (modStructures is 005's, linked).
Writes <form>.Code.vb for the designer-only garment forms: the Load/Resize, selection, tab,
toolbar, style list and sort handlers as frmAccessories and frmSwimwear have them, plus one handler
per option group (opt<Field><n>: Tag -> udtStyle.<Field>, Text -> udtStyleText.<Field>, then
SetStyleOptions("<Field>")), for the style tabs (component flag, SetStyleOptions' tab keys), the
neckline, sleeve, cuff and collar lists (text, Get<List>Tag, SetStyleOptions) and the pocket combos
(slot, default size), per check box of CHK (Checked -> udtStyle.<Field>, then its SetStyleOptions key), and one for all the measurement combos (cmb<Field> -> udtSetting.<Field> in stored units,
then EnableSettingsByStyle), for the fields modStructures and SetStyleOptions know (a group the
drafting reads that SetStyleOptions has no Case for only redraws).
The option groups named after their field share one handler (StyleOptions_Click) and the measurement
combos another (MeasureCombos_SelectedIndexChanged); modStyleControls sets the field a control is named after."""
import re, os
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
st = open(os.path.join(src, '..', '..', '005_BriroRia', 'src', 'modStructures.vb'), encoding='utf-8-sig').read()
def fields(struct):
    m = re.search(r'Structure %s\b(.*?)End Structure' % struct, st, re.S)
    return {f.group(1): f.group(2) for f in re.finditer(r'^\s*(?:Dim|Public)\s+(\w+)\s+As\s+(\w+)', m.group(1), re.M)}
style, styletext, setting = fields('NewStyle'), fields('NewStyleText'), fields('NewStyleSetting')
nav = set(k for case in re.findall(r'Case (".*)', open(os.path.join(src, 'modClassicNavigation.vb'), encoding='utf-8-sig').read())
          for k in re.findall(r'"([^"]+)"', case))
def handles(name, events):  # one handler for many controls, six to a line
    rows = [', '.join(events[i:i + 6]) for i in range(0, len(events), 6)]
    return '    Private Sub %s(sender As Object, e As EventArgs) Handles %s' % (name, (',\r\n' + ' ' * 12).join(rows))
FORMS = {  # form: (title, garment type, combo loader, style list column)
    'frmShirts': ('Shirts - Men', 2, 'LoadBlouseComboBoxes', 'Shirts'),
    'frmJackets': ('Jackets - Men', 4, 'LoadJacketComboBoxes', None),
    'frmJumpsuits': ('Jumpsuits - Men', 5, 'LoadJumpsuitComboBoxes', None),
    'frmPants': ('Pants - Men', 6, 'LoadPantsComboBoxes', None),
}
# option groups whose buttons are named otherwise than their udtStyle field: (field, SetStyleOptions group),
# as the control arrays (modCYVERAControlArrays) and the navigation (modClassicNavigation) pair them
ALIAS = {'SlvLength': ('SleeveLenOption', 'SleeveLength'), 'Closure': ('UClosure', 'UClosure'),
         'BNeck': ('BNeckline', 'BNeck'), 'PantLength': ('PantLenOption', 'Length'),
         'LegCut': ('PantLegStyle', 'PantLegStyle'), 'Hem': ('HemlineTreatment', 'HemTreatment'), 'UnderarmSeam': ('SleeveSeam', 'SleeveSeam'),
         ('frmPants', 'Closure'): ('LClosure', 'LClosure'), ('frmPants', 'Hem'): ('PantsHemline', 'PantHem'), ('frmJumpsuits', 'Hem'): ('PantsHemline', 'PantHem'),
         'FTorsoDarts': ('NumFTorsoDarts', 'NumFTorsoDarts'), 'BTorsoDarts': ('NumBTorsoDarts', 'NumBTorsoDarts'),
         'FWaistDarts': ('NumFWaistDarts', 'NumFWaistDarts'), 'BWaistDarts': ('NumBWaistDarts', 'NumBWaistDarts'),
         'HemSweep': ('HemlineSweep', 'HemSweep'), 'YokeSeam': ('YokeSeam', 'YokeSeams'), 'YokeStyle': ('YokeStyle', 'YokeSeamStyles'),
         'Lapel': ('LapelStyle', 'LapelStyle'), 'Peplum': ('PeplumStyle', 'PeplumStyle'),
         'ShawlNotchType': ('NotchShape', 'ShawlNotchShape'), 'CollarLine': ('CollarStyleLine', 'CollarStyle'),
         # groups the drafting reads that SetStyleOptions has no Case for (None: no key, so only the redraw)
         'Placket': ('SleevePlacket', None), 'RollType': ('CollarRollType', None), 'LapelShape': ('LapelShape', None),
         'Lining': ('Lining', None), 'CbBack': ('CbBackStyle', None), 'LeotardLegCut': ('LeotardLegStyle', None),
         'PantCut': ('CrotchCut', None), 'SheathLength': ('SheathLenOption', None)}
# option fields the drafting reads only through a garment-length routine, which runs before the redraw
LENGTHS = {'SheathLenOption': 'GetSheathLength'}
# check boxes: control -> (udtStyle field, SetStyleOptions key; None: no key of its own, so only the redraw)
CHK = {'chkCollarBand': ('CollarBand', None), 'chkDetachable': ('SleeveDetachable', 'SleeveConvertible'),
       'chkFYoke': ('FYoke', 'FYokes'), 'chkBYoke': ('BYoke', 'BYokes'), 'chkSleeveGusset': ('SleeveGusset', None),
       'chkBKickPleat': ('BKickPleat', 'BKickPleat'), 'chkFKickPleat': ('FKickPleat', 'FKickPleat'),
       'chkCbBoxPleat': ('CbBoxPleat', 'CbPleat'), 'chkCfBoxPleat': ('CFBoxPleat', 'CfPleat'),
       'chkBeltBack': ('BeltedBack', 'BeltBack'), 'chkBeltFront': ('BeltedFront', 'BeltFront'),
       'chkShoulderPlacket': ('ShoulderPlacket', None), 'chkCasing': ('Casing', None),
       'chkPantGusset': ('PantGusset', None), 'chkSFPleat': ('SsBoxPleat', None)}
# lines after the reset, where a screen's drafts take other values than ResetStructures gives every garment
RESET = {
    'frmPants': ["                    ' the reset's Single Breasted is no pants button: with none, the style's rules give a fresh style its Front Zipper",
                 '                    udtStyle.LClosure = enumClosures.NoClosure'],
    'frmJumpsuits': ["                    ' the men's jumpsuit is drafted in one piece, its pants on from the bodice (the Waistline button is hidden),",
                     "                    ' so its bodice takes the No Waistline length, not the reset's Waist Length",
                     '                    udtStyle.ULength = CInt(optBodLength0.Tag)',
                     '                    udtStyleText.ULength = optBodLength0.Text']}
TB = ['tbHome', 'tbCharts', 'tbDefaults', 'tbGuideSheet', 'tbSloper', 'tbZoomAll', 'tbZoomWin', 'tbFullScreen', 'tbDecimal', 'tbEase', 'tbSave', 'tbPrint', 'tbHelp']
for form, (title, gt, loader, col) in FORMS.items():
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
           ('                udtStyle.sGarmentType = "%s"' % col) if col else '                udtStyle.sGarmentType = GetGarmentTypeName(giGarmentType)',
           '                giComponentFlag = %d' % (5 if gt in (6, 8) else 1),
           '                LoadMainStylesListBox(udtStyle.sGarmentType)',
           '                If gbLoadStyle = False Then',
           '                    udtDefault.GarmentType = %d' % gt,
           '                    ResetStructures()'] + RESET.get(form, []) + [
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
    # the style tabs set the component UpdateStyle drafts (1 body, 2 collar, 3 sleeve, 4 pockets,
    # 5 pants) and open their lists through SetStyleOptions' tab keys
    if 'tabAll' in ctl:
        pages = re.search(r'tabAll\.TabPages\.AddRange\(.*?\{(.*?)\}', ''.join(
            open(os.path.join(src, f), encoding='utf-8-sig').read() for f in sorted(os.listdir(src)) if f.startswith(form + '.') and 'esigner' in f)).group(1)
        pages = [p.strip().replace('Me.', '') for p in pages.split(',')]
        body = 5 if gt == 6 else 1
        out += ['    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged',
                '        If bIsLoading Then Return']
        first = True
        for p in pages:
            flag, key = {'tabSleeve': (3, 'SleeveTab'), 'tabCollar': (2, 'CollarTab'), 'tabPocket': (4, 'PocketTab'),
                         'XtraTabPage4': (4, 'PocketTab'), 'tabPants': (5, '')}.get(p, (body, ''))
            out += ['        %s e.Page Is %s Then' % ('If' if first else 'ElseIf', p),
                    '            giComponentFlag = %d' % flag,
                    '            SetStyleOptions(%s)' % ('"%s"' % key if key else 'String.Empty')]
            first = False
        out += ['        End If', '    End Sub', '']
    # the style lists: the chosen text, its tag (modContantsTables), then SetStyleOptions
    for lst, fld, tag, key in (('lstFNeckStyles', 'FNeckline', 'GetFrontNeckTag', 'FNeck'),
                               ('lstSleeveStyles', 'SleeveStyle', 'GetSleeveTag', 'SleeveStyle'),
                               ('lstSleeveCuffs', 'SleeveCuff', 'GetSleeveCuffTag', 'SleeveCuffs'),
                               ('lstCollarStyles', 'CollarStyle', 'GetCollarTag', 'CollarStyle')):
        if lst not in ctl: continue
        out += ['    Private Sub %s_Click(sender As Object, e As EventArgs) Handles %s.Click' % (lst, lst),
                '        If bIsLoading Then Return',
                '        udtStyleText.%s = %s.Text' % (fld, lst),
                '        %s()' % tag,
                '        SetStyleOptions("%s")' % key,
                '    End Sub', '']
    # the pocket lists: 1-4 pockets, 5-8 flaps (Tag = slot); modPocketNavigation.SetPocketsFromCombos sets them
    pk = ['cmbPocket%d' % i for i in range(1, 9) if 'cmbPocket%d' % i in ctl]
    if pk:
        out += ['    Private Sub cmbPocket_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ' + ', '.join(c + '.SelectedIndexChanged' for c in pk),
                '        If bIsLoading Then Return',
                '        SetPocketsFromCombos(CInt(CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Tag))',
                '    End Sub', '']
    groups = {}
    for n, t in ctl.items():
        m = re.match(r'opt([A-Za-z]+?)(\d+)$', n)
        if m and t.endswith('CheckEdit'): groups.setdefault(m.group(1), []).append(n)
    opts = []
    for g, names in sorted(groups.items()):
        fld, grp = ALIAS.get((form, g), ALIAS.get(g, (g, g)))   # buttons named otherwise than their field
        if fld not in style or (grp is not None and grp not in nav): continue
        names.sort(key=lambda x: int(re.search(r'\d+$', x).group()))
        if fld == g and grp in (g, None):
            opts += [x + '.Click' for x in names]
            continue
        out += ['    Private Sub opt%s_Click(sender As Object, e As EventArgs) Handles %s' % (g, ', '.join(x + '.Click' for x in names)),
                '        If bIsLoading Then Return',
                '        udtStyle.%s = CInt(CType(sender, DevExpress.XtraEditors.CheckEdit).Tag)' % fld]
        if fld in styletext: out.append('        udtStyleText.%s = CType(sender, DevExpress.XtraEditors.CheckEdit).Text' % fld)
        if fld in LENGTHS: out.append('        %s()' % LENGTHS[fld])
        out += ['        SetStyleOptions(%s)' % ('"%s"' % grp if grp else 'String.Empty'), '    End Sub', '']
    for n, (f, key) in sorted(CHK.items()):
        if n not in ctl or f not in style or (key and key not in nav): continue
        # the collar routine (SetCollarStyles, under gbSetCollars) clears and sets the band box itself: no pick of the user's,
        # and the band is no collar style (SetCollarStyles would clear the band ticked)
        out += ['    Private Sub %s_CheckedChanged(sender As Object, e As EventArgs) Handles %s.CheckedChanged' % (n, n),
                '        If bIsLoading%s Then Return' % (' OrElse gbSetCollars' if n == 'chkCollarBand' else ''),
                '        udtStyle.%s = %s.Checked' % (f, n),
                '        SetStyleOptions(%s)' % ('"%s"' % key if key else 'String.Empty'), '    End Sub', '']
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
