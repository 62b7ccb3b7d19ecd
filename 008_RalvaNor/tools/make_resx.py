#!/usr/bin/env python3
"""Lists the resources 008's designer files ask for (resources.GetObject) and writes the spec
that ResxGen.exe turns into blank placeholder .resx files next to each form."""
import glob, os, re, sys
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
spec = []
for f in sorted(glob.glob(os.path.join(src, '*.vb'))):
    text = open(f, encoding='utf-8-sig').read()
    m = re.search(r'ComponentResourceManager\(GetType\((\w+)\)\)', text)
    if not m:
        continue
    resx = os.path.join(src, m.group(1) + '.resx')
    seen = set()
    for g in re.finditer(r'CType\(resources\.GetObject\("([^"]+)"\),\s*([\w.]+)\)', text):
        name, typ = g.group(1), g.group(2)
        if name in seen:
            continue
        seen.add(name)
        if typ.endswith('Icon'):
            kind = 'icon'
        elif typ.endswith('ImageListStreamer'):
            lst = name.split('.')[0]
            kind = 'imagelist:%d' % len(re.findall(r'Me\.%s\.Images\.SetKeyName' % re.escape(lst), text))
        else:
            kind = 'image'
        spec.append('\t'.join([resx, name, kind]))
open(sys.argv[1], 'w').write('\n'.join(spec) + '\n')
print(len(spec), 'resources')
