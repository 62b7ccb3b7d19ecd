#!/usr/bin/env python3
"""Collects the enums/constants the 005 code uses and nobody declares (from the compiler's
BC30451/BC30456 list) and writes their declarations: enums with members in order of first use,
constants typed by their naming family (STR_/gs -> String, col -> Color, layer names -> Integer)."""
import re, sys, os, collections, json
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
errfile = sys.argv[1]
skip = set(sys.argv[2].split(',')) if len(sys.argv) > 2 else set()
RES = set('''Long Short Integer String Double Single Date Object Boolean Byte Char Decimal End Next Set Get Let Loop Step Stop Error Erase Resume Return Select Case Else Each In Is Not Or And Xor Mod New Nothing Option Optional Property Module Class Enum Structure Sub Function Call Const Dim Do Exit For Friend Global GoTo Handles If Implements Imports Inherits Interface Let Lib Like Me MyBase MyClass Namespace Narrowing Of On Operator Overloads Overridable Overrides ParamArray Partial Private Protected Public RaiseEvent ReadOnly ReDim REM RemoveHandler Shadows Shared Static Structure Then Throw To True False Try TypeOf Until Variant Wend When While Widening With WithEvents WriteOnly Alias As ByRef ByVal Catch CBool CByte CChar CDate CDbl CDec CInt CLng CObj CSByte CShort CSng CStr CType CUInt CULng CUShort Declare Default Delegate DirectCast Finally GetType GetXMLNamespace Global Goto IsNot Key Nothing NotInheritable NotOverridable Of TryCast UInteger ULong UShort Using SByte AddressOf AddHandler AndAlso OrElse Event'''.split())
def esc(n): return '[%s]' % n if n in RES else n
lines_cache = {}
def line(f, n):
    if f not in lines_cache:
        lines_cache[f] = open(f, encoding='utf-8-sig', errors='replace').read().split('\n')
    return lines_cache[f][n-1]
try:
    old = json.load(open(os.path.join(os.path.dirname(os.path.abspath(__file__)), 'consts.json')))
except Exception:
    old = {'roots': {}, 'bare': []}
roots = collections.OrderedDict()   # root -> OrderedDict(member -> OrderedDict(sub))
bare = collections.OrderedDict()
for L in open(errfile):
    m = re.match(r"(\S+?)\((\d+),(\d+)\): error BC30451: '(\w+)' is not declared", L)
    if m:
        f, ln, col, name = m.group(1), int(m.group(2)), int(m.group(3)), m.group(4)
        if name in skip: continue
        s = line(f, ln).expandtabs(4)[col-1:]
        c = re.match(r'(\w+(?:\.\w+)*)\s*(\(?)', s)
        if not c or c.group(1).split('.')[0] != name: continue
        parts = c.group(1).split('.')
        if len(parts) == 1:
            if c.group(2): continue   # a call: not a constant
            bare.setdefault(name, []).append(s[:60])
        else:
            if c.group(2) and len(parts) >= 2 and not parts[0][0] in 'eE' and False: continue
            d = roots.setdefault(name, collections.OrderedDict())
            d2 = d.setdefault(parts[1], collections.OrderedDict())
            if len(parts) > 2: d2.setdefault(parts[2], None)
        continue
    m = re.match(r"(\S+?)\((\d+),(\d+)\): error BC30456: '(\w+)' is not a member of '(\w+)\.(\w+)'", L)
    if m and m.group(5) in old['roots'] and m.group(6) in old['roots'][m.group(5)]:
        roots.setdefault(m.group(5), collections.OrderedDict()).setdefault(m.group(6), collections.OrderedDict()).setdefault(m.group(4), None)
        continue
    m = re.match(r"(\S+?)\((\d+),(\d+)\): error BC30456: '(\w+)' is not a member of '(\w+)'", L)
    if m and m.group(5) in old['roots']:
        roots.setdefault(m.group(5), collections.OrderedDict()).setdefault(m.group(4), collections.OrderedDict())
        continue
    m = re.match(r"(\S+?)\((\d+),(\d+)\): error BC30456: '(\w+)' is not a member of '(Constants|Globals|modLayerConstants)'", L)
    if m:
        mods = roots.setdefault('#' + m.group(5), collections.OrderedDict())
        mods.setdefault(m.group(4), collections.OrderedDict())
try:
    old = json.load(open(os.path.join(os.path.dirname(os.path.abspath(__file__)), 'consts.json')))
except Exception:
    old = {'roots': {}, 'bare': []}
import json
json_out = {'roots': {k: {m: list(v.keys()) for m, v in d.items()} for k, d in roots.items()}, 'bare': list(bare.keys())}
for k, v in old['roots'].items():
    cur = json_out['roots'].setdefault(k, {})
    for m, subs in v.items():
        cur[m] = list(dict.fromkeys(subs + cur.get(m, [])))
json_out['bare'] = list(dict.fromkeys(old['bare'] + json_out['bare']))
json.dump(json_out, open(os.path.join(os.path.dirname(os.path.abspath(__file__)), 'consts.json'), 'w'), indent=1)
print(len(roots), len(bare))
