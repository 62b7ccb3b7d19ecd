import re,glob,sys,collections
src=sys.argv[1]; out=sys.argv[2]
forms=collections.OrderedDict()
alltext=collections.defaultdict(str)
for f in sorted(glob.glob(src+'/*.vb')):
    t=open(f,encoding='utf-8',errors='replace').read()
    m=re.search(r'Partial (?:Public )?Class (\w+)',t) or re.search(r'ComponentResourceManager\(GetType\((\w+)\)\)',t)
    if m: alltext[m.group(1)]+=t
for f in sorted(glob.glob(src+'/*.vb')):
    t=open(f,encoding='utf-8',errors='replace').read()
    m=re.search(r'ComponentResourceManager\(GetType\((\w+)\)\)',t)
    if not m: continue
    cls=m.group(1)
    d=forms.setdefault(cls,collections.OrderedDict())
    for km in re.finditer(r'(?:Me\.)?(\w+)\.(\w+)\s*=\s*CType\(resources\.GetObject\("([^"]+)"\),\s*([\w.]+)\)',t):
        ctl,prop,key,typ=km.groups()
        cnt=0
        if typ.endswith('Streamer'):
            idx=[int(x) for x in re.findall(r'(?:Me\.)?'+re.escape(ctl)+r'\.Images\.SetKeyName\((\d+),',alltext.get(cls,'')+t)]
            cnt=max(idx)+1 if idx else 1
        d[key]=(typ,max(cnt,d.get(key,(0,0))[1]))
    for km in re.finditer(r'resources\.GetObject\("([^"]+)"\)',t):
        if km.group(1) not in d: print('unparsed',f,km.group(1),file=sys.stderr)
with open(out,'w') as o:
    for cls,d in forms.items():
        for k,(t,c) in d.items(): o.write(f'{cls}\t{k}\t{t}\t{c}\n')
