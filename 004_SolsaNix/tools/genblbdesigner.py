#!/usr/bin/env python3
"""Writes data/sql/CameoBLBDesigner.sql: the Styles table of the Women's Bodywear Library (004), one
column per garment type as GetGarmentTypeName names it plus <column>Tags. The style names are the
Case names of 004's drafting dispatchers (modPatterns: DrawSlopers, DrawFoundation, DrawActivewear,
DrawPants, DrawSkirt, DrawSwimwear, DrawAccessories); tags follow GetPantsTag/GetSkirtTag
(modContantsTables) where they number a style, else the next free number in list order."""
import re, os
here = os.path.dirname(os.path.abspath(__file__))
L = open(os.path.join(here, '..', 'src', 'modPatterns.vb'), encoding='utf-8-sig').read().split('\n')
T = open(os.path.join(here, '..', 'src', 'modContantsTables.vb'), encoding='utf-8-sig').read()

def styles(sub, field, nth=1):
    i = [k for k, l in enumerate(L) if re.match(r'\s*Friend Sub ' + sub + r'\(', l)][0]
    cnt = 0
    while True:
        i += 1
        if re.match(r'\s*Select Case udtStyleText\.' + field + r'\s*$', L[i]):
            cnt += 1
            if cnt == nth: break
    ind = len(L[i]) - len(L[i].lstrip()); out = []; cind = None; j = i + 1
    while not (L[j].strip().startswith('End Select') and len(L[j]) - len(L[j].lstrip()) == ind):
        s = L[j].strip(); li = len(L[j]) - len(L[j].lstrip())
        if s.startswith('Case ') and li > ind and (cind is None or li == cind):
            cind = li
            out += [m for m in re.findall(r'"([^"]+)"', s.split("'")[0]) if not m.startswith('\\')]
        j += 1
    return out

def tags(names, sub):
    known = {}
    if sub:
        body = re.search(r'Sub ' + sub + r'\(\)(.*?)End Sub', T, re.S).group(1)
        known = {a: int(b) for a, b in re.findall(r'= "([^"]+)" Then udtStyle\.\w+ = (\d+)', body)}
    nxt = max(list(known.values()) + [0]) + 1; res = []
    for n in names:
        if n in known: res.append(known[n])
        else: res.append(nxt); nxt += 1
    return res

cols = [('FitGarments', styles('DrawSlopers', 'UStyle'), None),
        ('Foundation', styles('DrawFoundation', 'UStyle'), None),
        ('Activewear', styles('DrawActivewear', 'UStyle', 1) + styles('DrawActivewear', 'UStyle', 2), None),
        ('Pants', styles('DrawPants', 'LStyle'), 'GetPantsTag'),
        ('Skirts', styles('DrawSkirt', 'LStyle'), 'GetSkirtTag'),
        ('Accessories', styles('DrawAccessories', 'UStyle'), None),
        ('Swimwear', styles('DrawSwimwear', 'UStyle'), None)]
cols = [(c, n, tags(n, s)) for c, n, s in cols]
q = lambda s: "'" + s.replace("'", "''") + "'"
out = ["-- CameoBLBDesigner.sdf: the style names per garment type of the Women's Bodywear Library (004).",
       "-- One column per garment type as GetGarmentTypeName names it (LoadMainStylesListBox lists a column,",
       "-- GetMainStyleTag reads <column>Tags for the picked name); the names are those the drafting code knows.",
       "-- Written by 004_SolsaNix/tools/genblbdesigner.py; data/Data.proj builds it into bin/Databases/CameoBLBDesigner.sdf.",
       "", "CREATE TABLE [Styles] (", "  [ID] int PRIMARY KEY,"]
out += [",\n".join("  [%s] nvarchar(100) COLLATE NOCASE,\n  [%sTags] int" % (c, c) for c, _, _ in cols), ");"]
for r in range(max(len(n) for _, n, _ in cols)):
    vals = [str(r + 1)]
    for c, n, t in cols:
        vals += [q(n[r]), str(t[r])] if r < len(n) else ['NULL', 'NULL']
    out.append("INSERT INTO [Styles] VALUES (%s);" % ', '.join(vals))
open(os.path.join(here, '..', '..', 'data', 'sql', 'CameoBLBDesigner.sql'), 'w').write('\n'.join(out) + '\n')
