#!/usr/bin/env python3
"""Writes modVELSANIAConstants.vb (enums, constants, modules Globals/Constants) and
modLayerConstants.2.vb (the layer numbers and colours 006's modLayerConstants lacks) from
consts.json (genconsts.py). Values: worked out from use where the code shows them
(layer numbers from AddSeams(<n>, col<Piece>) pairs, measurement slots from LoadMeasure arrays,
units 0 = inches / 1 = cm, engine kinds); otherwise members numbered in order of first use.
Written once to start the part's build: the constants files have been mended by hand since (values
worked out from their use), so rerunning this would undo those mends."""
import json, re, os, sys
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
EV = json.load(open(os.path.join(os.path.dirname(os.path.abspath(__file__)), 'enumvalues.json')))
d = json.load(open(os.path.join(os.path.dirname(os.path.abspath(__file__)), 'consts.json')))
RES = set('Long Short Integer String Double Single Date Object Boolean Byte Char Decimal End Next Set Get Let Loop Step Stop Error Erase Resume Return Select Case Else Each In Is Not Or And Xor Mod New Nothing Option Optional Property Module Class Enum Structure Sub Function Call Const Dim Do Exit For Friend Global GoTo Handles If Implements Imports Inherits Interface Lib Like Me Namespace Of On Operator Overloads Partial Private Protected Public ReadOnly ReDim REM Shadows Shared Static Then Throw To True False Try TypeOf Until Variant Wend When While With WithEvents Alias As ByRef ByVal Catch Declare Default Delegate Finally Using Event'.split())
RESL = {r.lower() for r in RES}
def esc(n): return '[%s]' % n if n.lower() in RESL else n
# layer numbers from AddSeams(<n>, col<Piece>) in the code
layer = {}
for f in os.listdir(src):
    if not f.endswith('.vb'): continue
    for m in re.finditer(r'AddSeams\((\d+),\s*(?:modLayerConstants\.)?col(\w+)', open(os.path.join(src, f), encoding='utf-8-sig', errors='replace').read()):
        layer.setdefault(m.group(2).lower(), int(m.group(1)))
def layer_of(name):
    n = name
    for p in ('LAYER_', 'LAY_', 'lyr', 'lay', 'glLayer', 'nL', 'conSew'):
        if n.startswith(p): n = n[len(p):]; break
    n = n.replace('_', '').lower()
    if n.isdigit(): return int(n)
    alias = {'facingsidefront': 'facingsidefront', 'facingfront': 'facingfront'}
    return layer.get(alias.get(n, n))
KIND = {'kline': 1, 'kpoint': 2, 'kcircle': 3, 'ktext': 7, 'karc': 8, 'ksymbol': 14, 'kpolyline': 19}
meas = ['iCHEST_CIR','iCB','iBWIDTH','iBSLOPE','iNECK_CIR','iWAIST_CIR','iHIP_CIR','iCROTCH_LENGTH','iSH_WRIST','iBICEP','iHEIGHT','iBUST_DEPTH','iBUST_POINT','iBRA_BUST_CIR','iBRA_BUST_PT','iBUST_MOUND','iBUST_CURVE','iBUST_RADIUS']
fixed = {'INCHES': 0, 'CENTIMETERS': 1, 'METRIC': 1, 'gciIN': 0, 'gciCM': 1, 'ACTIVE': -1, 'ANY': -1, 'NULL_ENTITY': 0,
         'KIND_LINE': 1, 'icOptionICAD': 0, 'SKIRT': 8, 'SHIRT': 2, 'accessories': 9, 'sloper': 1, 'blouse': 2, 'dress_body': 3, 'jacket': 4, 'jumpsuit': 5, 'pants': 6, 'skirt': 8, 'swimwear': 12, 'infants_': 13, 'toddlers': 14, 'UCollar': 116, 'FLYFRONT': 9, 'ROLLEDCUFF': 2, 'LCollar': 117, 'KIND_ARC': 8, 'KIND_CIRCLE': 3, 'KIND_SYMBOL': 14, 'ONE': 1, 'TWO': 2, 'NONE': 0, 'NONE_NUM': 0,
         'iPHOTO_1': 1, 'iPHOTO_2': 2, 'iPHOTO_3': 3, 'CHILD': 2, 'FEMALE': 1,
         'gciGT_Slopers': 1, 'gciGT_Tops': 2, 'gciGT_Dresses': 3, 'gciGT_Jackets': 4, 'gciGT_Jumpsuits': 5, 'gciGT_Pants': 6,
         'gciGT_Skirts': 7, 'gciGT_Swimsuits': 8, 'gciGT_Master': 9, 'gciGT_Infants': 10, 'gciGT_Toddlers': 11}
for i, n in enumerate(meas): fixed[n] = i + 1
skipnames = {'GetDressFrontDartsDrawing', 'GetStraplessNecklineDrawing', 'GetDressBackDartsDrawing', 'Units', 'Notch', 'colGrainline', 'frmReport', 'frmStyleName', 'frmReprint', 'frmChange', 'frmDecimal', 'modGlobals', 'bOpenPGons'}
def words(n):
    n = re.sub(r'^(STR_|gs_|gs|g)', '', n)
    return ' '.join(w.capitalize() for w in n.split('_') if w)
def const_line(n, counter):
    if n in fixed: return '    Friend Const %s As Integer = %d' % (n, fixed[n])
    if re.match(r'(STR_|gs_|gs[A-Z])', n) or n == 'gSWIRL':
        return '    Friend Const %s As String = "%s"' % (n, words(n))
    if re.match(r'(QTR|HALF|EIGHTH)_INCH', n):
        v = {'QTR': 0.25, 'HALF': 0.5, 'EIGHTH': 0.125}[n.split('_')[0]]
        return '    Friend Const %s As Double = %s' % (n, v)
    lv = layer_of(n) if re.match(r'(LAYER_|LAY_|lyr|lay|glLayer|nL[A-Z]|[UL]S?S?(FRONT|BACK)$|USIDEBACK|LSIDEBACK|u[LS]?S?(Front|Back)$|lU(Front|Back)$)', n) else None
    if lv is None and re.match(r'(LAYER_|LAY_|lyr|lay|[UL]S?S?(FRONT|BACK)$|USIDEBACK|LSIDEBACK|u[LS]?S?(Front|Back)$|lU(Front|Back)$)', n):
        nn = re.sub(r'^(LAYER_|LAY_|lyr|lay|u|l)', '', n).replace('_', '').lower()
        lv = layer.get(nn) or layer.get(nn.replace('side', 's'))
        if lv is None: counter[0] += 1; lv = 300 + counter[0]
    if lv is not None: return '    Friend Const %s As Integer = %d' % (n, lv)
    if n.startswith('NO_') or n.startswith('no_'): return '    Friend Const %s As Integer = 0' % n
    c = EV['captions'].get(re.sub(r'[^a-z0-9]', '', n.lower()))
    if c is not None: return '    Friend Const %s As Integer = %d' % (n, c)
    counter[1] += 1
    return '    Friend Const %s As Integer = %d' % (n, counter[1])
out = ['\' Enums and constants the 005 code uses and no part declares (values worked out from their use:',
       '\' layer numbers from the AddSeams(<layer>, col<piece>) pairs, measurement slots from the txtMeasure',
       '\' array, units 0 = inches and 1 = centimetres as udtGlobal.iUnits; enum members',
       '\' indexing option-button arrays take the slot of the button whose caption names them (enumvalues.py),',
       '\' other members are numbered in order of first use from the first slot of the arrays they index).', '']
counter = [0, 0]
lay_out = ['Partial Module modLayerConstants', '    \' layer numbers and colours the 005 code names that 006\'s modLayerConstants lacks']
palette = ['DarkBlue', 'DarkGreen', 'DarkRed', 'DarkOrchid', 'DarkGoldenrod', 'CornflowerBlue']
existing006 = set(re.findall(r'Friend (?:Const )?(\w+) As', open(os.path.join(src, '..', '..', '006_DrameTo', 'src', 'modLayerConstants.vb')).read()))
laynames = set(); pal = [0]
def add_lay(n):
    if n in skipnames or n in existing006 or n in laynames: return
    laynames.add(n)
    if n.startswith('col'):
        lay_out.append('    Friend %s As Color = System.Drawing.Color.%s' % (n, palette[pal[0] % 6])); pal[0] += 1
    else:
        lay_out.append(const_line(n, counter))
# garment types as giGarmentType numbers them (modDraw.UpdateStyle/GetDrawings: 1 slopers, 2 blouses,
# 3 dresses, 4 jackets, 5 jumpsuits, 6 pants, 8 skirts, 9 accessories, 12 swimwear, 13 infants, 14 toddlers)
GT = {'slopers': 1, 'sloper': 1, 'blouses': 2, 'blouse': 2, 'tops': 2, 'dresses': 3, 'dress': 3, 'jackets': 4, 'jacket': 4,
      'jumpsuits': 5, 'jumpsuit': 5, 'pmcjumpsuits': 5, 'pants': 6, 'pant': 6, 'skirts': 8, 'skirt': 8, 'classicskirts': 8,
      'accessories': 9, 'accessory': 9, 'sheaths': 7, 'swimwear': 12, 'pmcswimwear': 12, 'swimsuits': 12, 'infants': 13, 'toddlers': 14, 'toddler': 14}
# module numbers as udtGlobal.CameoModule holds them (GetDataSources: 4 VELROVEX, 5 CYVERA, 6 VELSANIA,
# 7 BLB, 8 FENTEVEX, 11 FG) and body types as udtGlobal.BodyType (1 women, 2 children, 3 men)
ENUMFIX = {'eUnits': {'ecount': 1, 'etime': 3}, 'enumGarmentType': {'nogarmenttype': 0}, 'eGarmentType': {'basicblock': 20, 'hipblock1': 21, 'hipblock2': 22, 'top': 23, 'trumpetskirt': 24}, 'enumMsgBoxStyle': {'onebutton': 1, 'twobutton': 2, 'threebutton': 3}, 'DialogTypeNum': {'open': 0, 'save': 1},
           'enuModule': {'camoet': 6, 'cameot': 6, 'cameoepantst': 8, 'cameos': 5, 'cameob': 4},
           'CameoModules': {'cameofit': 11, 'brirori a': 6, 'briroria': 6, 'cameo': 1, 'velsania': 6, 'cameow': 4},
           'enuBodyType': {'women': 1, 'children': 2, 'men': 3},
           'enumPatternBodyType': {'women': 1, 'children': 2, 'men': 3},
           'enumGarmentSex': {'enuwomens': 1, 'enuchildrens': 2, 'enumens': 3}}
GTENUMS = {'SectionID', 'enumGarmentType', 'GarmentTypeEnum', 'eGarmentType'}
mods = []
for root, mem in d['roots'].items():
    if root in skipnames: continue
    if root == '#modLayerConstants':
        for n in mem: add_lay(n)
        continue
    if root.startswith('#'):
        mods.append('Module %s' % root[1:])
        for n in mem:
            c = EV['captions'].get(re.sub(r'[^a-z0-9]', '', n.lower()))
            if c is not None and n not in fixed: mods.append('    Friend Const %s As Integer = %d' % (n, c))
            else: mods.append(const_line(n, counter))
        mods.append('End Module'); continue
    if any(mem.values()):   # module holding enums
        mods.append('Module %s' % root)
        for sub, members in mem.items():
            mods.append('    Friend Enum %s' % esc(sub))
            for i, m in enumerate(members): mods.append('        %s = %d' % (esc(m), i))
            mods.append('    End Enum')
        mods.append('End Module'); continue
    out.append('Friend Enum %s' % esc(root))
    seenm = set()
    for i, m in enumerate(mem):
        if m.lower() in seenm: continue
        seenm.add(m.lower())
        if root in ENUMFIX and m.lower() in ENUMFIX[root]: v = ENUMFIX[root][m.lower()]; out.append('    %s = %d' % (esc(m), v)); continue
        if m in EV['values'].get(root, {}): out.append('    %s = %d' % (esc(m), EV['values'][root][m])); continue
        if root in GTENUMS and m.lower() in GT: out.append('    %s = %d' % (esc(m), GT[m.lower()])); continue
        v = KIND.get(m.lower(), i) if root == 'geKind' else (0 if m.lower() in ('none', 'no_collar', 'nocollar', 'nodarts', 'nopocket', 'noclosure', 'nosleeve', 'closurenone') else (i + 1 if root in EV['onebased'] else i))
        out.append('    %s = %d' % (esc(m), v))
    out.append('End Enum')
out.append('')
out += mods
out.append('')
out.append('Module modVELSANIAConstants')
seenb = {m.lower() for r in ('#Constants', '#Globals') for m in d['roots'].get(r, {})}
for n in d['bare']:
    if n in skipnames or n in existing006 or n in laynames or n.lower() in seenb: continue
    seenb.add(n.lower())
    if n.startswith('col') or re.match(r'(lyr|lay[A-Z]|LAY_)', n): add_lay(n); continue
    out.append(const_line(n, counter))
out.append("    ' Mitre argument of AddSeams for the skirt pieces of modSkirtStyles (seam corners mitred)")
out.append('    Friend Const bOpenPGons As Boolean = True')
out.append('End Module')
out += ['', '\' udtStyle.LClosure / udtStyle.PantsHemline values modSlackStyles tests; a class, not a module, because',
        '\' the names would otherwise clash with the routines FlyFront and RolledCuff.',
        'Friend NotInheritable Class SlackConstants', '    Friend Const FLYFRONT As Integer = 9', '    Friend Const ROLLEDCUFF As Integer = 2', 'End Class']
lay_out.append('End Module')
open(os.path.join(src, 'modVELSANIAConstants.vb'), 'w').write('\r\n'.join(out) + '\r\n')
open(os.path.join(src, 'modLayerConstants.2.vb'), 'w').write('\r\n'.join(lay_out) + '\r\n')
print('ok')
