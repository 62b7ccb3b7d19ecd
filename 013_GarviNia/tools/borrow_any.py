# borrow_any.py NAME=PART/src/file.vb ... : copy the Sub/Function NAME from that file (another part's
# version of a module) into 013_GarviNia/src/<module>.from<PART>.vb (Partial Module), as it stands,
# with the module-level fields it may use that 013's same-named module does not declare.
import re,sys,os,glob
sys.path.insert(0,'/tmp/p013')
from types_ import types
os.chdir('/work/main')
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I)
def fields(lines):
    res=[];inside=False;cur=''
    for L in lines:
        t=L.split("'")[0].strip()
        if re.match(r'^(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function|Enum|Structure)\b',t,re.I): inside=True
        if inside:
            if re.match(r'^End\s+(Sub|Function|Enum|Structure)\b',t,re.I): inside=False
            continue
        if cur or re.match(r'^(Dim|Private|Friend|Public)\s+(?!Sub\b|Function\b|Enum\b|Structure\b|Module\b|Const\b|WithEvents\b)\w',t,re.I):
            cur+=' '+t.rstrip('_').strip()
            if not (t.endswith(',') or t.endswith(' _')):
                body=re.sub(r'^(Dim|Private|Friend|Public)\s+','',cur.strip(),flags=re.I); cur=''
                parts=[p.strip() for p in re.split(r',(?![^(]*\))',body)]
                pend=[]
                for p in parts:
                    m=re.match(r'(\w+(?:\(\))?)\s+As\s+(.+)',p)
                    if m:
                        for q in pend: res.append((q,m.group(2)))
                        pend=[]; res.append((m.group(1),m.group(2)))
                    else: pend.append(p)
                for q in pend: res.append((q,'Object'))
    return res
def declared013(mod):
    s=set()
    linked=[ '013_GarviNia/src/'+x.replace('\\','/') for x in re.findall(r'<Compile Include="([^"]+)"',open('013_GarviNia/src/GarviNia.vbproj').read())]
    linked=[os.path.normpath(x) for x in linked]
    for f in glob.glob('013_GarviNia/src/*.vb')+linked:
        if mod.lower() in [t.lower() for t in types(f)]:
            for n,_ in fields(open(f,encoding='utf-8-sig',errors='replace').read().split('\n')): s.add(n.split('(')[0].lower())
    return s
for arg in sys.argv[1:]:
    name,src=arg.split('=')
    part=src[:3]
    lines=open(src,encoding='utf-8-sig',errors='replace').read().split('\n')
    mod=types(src)[0]
    blk=None;i=0
    while i<len(lines):
        m=decl.match(lines[i])
        if m and m.group(2)==name:
            kind=m.group(1); s=i
            while s>0 and lines[s-1].strip().startswith("'"): s-=1
            j=i
            while not re.match(r'^\s*End\s+'+kind+r'\b',lines[j],re.I): j+=1
            blk='\n'.join(lines[s:j+1]); break
        i+=1
    if not blk: print('not found',arg); continue
    p=f'013_GarviNia/src/{mod}.from{part}.vb'
    if os.path.exists(p) and re.search(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(?:Sub|Function)\s+'+name+r'\b',open(p).read(),re.M|re.I):
        print('already',p,name); continue
    have=declared013(mod)
    used=set(re.findall(r'\b\w+\b',blk))
    fl=['    Dim %s As %s'%(n,t) for n,t in fields(lines) if n.split('(')[0].lower() not in have and n.split('(')[0] in used]
    old=open(p).read() if os.path.exists(p) else f"' Members of {part}'s {mod} that the code compiled into 013 calls and no module compiled into 013\n' holds: copied from {src} as they stand.\nPartial Module {mod}\n\nEnd Module\n"
    txt=old.replace('\nEnd Module','\n'+'\n'.join(fl)+('\n' if fl else '')+'\n'+blk+'\n\nEnd Module')
    open(p,'w').write(txt); print(p,name,len(fl))
