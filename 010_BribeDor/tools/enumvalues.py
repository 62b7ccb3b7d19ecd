#!/usr/bin/env python3
"""Works out enum member values from the option buttons they index: a use XBtns(Enum.Member)
takes the slot n of the control-array assignment XBtns(n) = frmY.ctl whose button caption names the
member (captions and member names compared without spaces/punctuation); members of an enum that
indexes only arrays filled from slot 1 start at 1. Writes enumvalues.json for writeconsts.py."""
import re, os, glob, json
here = os.path.dirname(os.path.abspath(__file__)); src = os.path.join(here, '..', 'src')
texts = {f: open(f, encoding='utf-8-sig', errors='replace').read() for f in glob.glob(os.path.join(src, '*.vb'))}
alltext = '\n'.join(texts.values())
norm = lambda s: re.sub(r'[^a-z0-9]', '', s.lower())
# captions of every control: Me.ctl.Properties.Caption = "..." / Me.ctl.Text = "..."
cap = {}
for m in re.finditer(r'^\s*(?:Me\.)?(\w+)\.(?:Properties\.Caption|Text)\s*=\s*"([^"]*)"', alltext, re.M):
    cap.setdefault(m.group(1), m.group(2))
# array slots: XBtns(n) = frmY.ctl
slots = {}
for m in re.finditer(r'^\s*(\w+)\((\d+)\)\s*=\s*(?:My\.Forms\.)?\w+\.(\w+)\s*$', alltext, re.M):
    slots.setdefault(m.group(1), {}).setdefault(norm(cap.get(m.group(3), m.group(3))), int(m.group(2)))
    slots[m.group(1)].setdefault('#min', int(m.group(2)))
    slots[m.group(1)]['#min'] = min(slots[m.group(1)]['#min'], int(m.group(2)))
vals, onebased = {}, {}
for m in re.finditer(r'\b(\w+)\((\w+)\.(\w+)\)', alltext):
    arr, en, mem = m.groups()
    if arr not in slots: continue
    s = slots[arr]
    n = s.get(norm(mem))
    if n is None:
        for k, v in s.items():
            if k != '#min' and (k.startswith(norm(mem)) or norm(mem).startswith(k)) and k: n = v; break
    if n is not None: vals.setdefault(en, {}).setdefault(mem, n)
    onebased.setdefault(en, True)
    if s['#min'] == 0: onebased[en] = False
capslots = {}
for arr, s2 in slots.items():
    for k, v in s2.items():
        if k != '#min': capslots.setdefault(k, set()).add(v)
json.dump({'values': vals, 'onebased': [e for e, b in onebased.items() if b],
           'captions': {k: sorted(v)[0] for k, v in capslots.items() if len(v) == 1}}, open(os.path.join(here, 'enumvalues.json'), 'w'), indent=1)
print(len(vals), sum(len(v) for v in vals.values()), len([1 for b in onebased.values() if b]))
