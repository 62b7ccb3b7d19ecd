# borrowfields.py : for each 006_DrameTo/src/<module>.from<PART>.vb, declare the donor module's
# module-level fields that the copied routines use and that 006's same-named module does not declare
# (as 013_GarviNia/tools/borrow_any.py does: "Dim name As Type", inserted after the Partial Module line).
import re,glob,os
os.chdir('/work/main')
donors={'005':'005_BriroRia/src','010':'010_BribeDor/src'}
def modname(f):
    for L in open(f,encoding='utf-8-sig',errors='replace'):
        m=re.match(r'^\s*(?:(?:Friend|Public)\s+)?(?:Partial\s+)?Module\s+(\w+)',L,re.I)
        if m: return m.group(1)
def fields(lines):
    res=[];inside=False;cur=''
    for L in lines:
        t=L.split("'")[0].strip()
        if re.match(r'^(?:(?:Friend|Public|Private|Shared|Overloads|Overridable)\s+)*(Sub|Function|Enum|Structure|Property)\b',t,re.I): inside=True
        if inside:
            if re.match(r'^End\s+(Sub|Function|Enum|Structure|Property)\b',t,re.I): inside=False
            continue
        if cur or re.match(r'^(Dim|Private|Friend|Public)\s+(?!Sub\b|Function\b|Enum\b|Structure\b|Module\b|Const\b|WithEvents\b|Property\b)\w',t,re.I):
            cur+=' '+t.rstrip('_').strip()
            if not (t.endswith(',') or t.endswith(' _')):
                body=re.sub(r'^(Dim|Private|Friend|Public)\s+','',cur.strip(),flags=re.I); cur=''
                parts=[p.strip() for p in re.split(r',(?![^(]*\))',body)]
                pend=[]
                for p in parts:
                    m=re.match(r'(\w+(?:\([^)]*\))?)\s+As\s+(.+)',p)
                    if m:
                        for q in pend: res.append((q,m.group(2)))
                        pend=[]; res.append((m.group(1),m.group(2)))
                    else: pend.append(p)
                for q in pend: res.append((q,'Object'))
    return res
for p in sorted(glob.glob('006_DrameTo/src/*.from*.vb')):
    mod=modname(p); part=re.search(r'\.from(\d+)\.vb$',p).group(1)
    txt=open(p,encoding='utf-8-sig').read()
    if '\n    Dim ' in txt.split('\n\n')[1] if len(txt.split('\n\n'))>1 else False: pass
    donorfiles=[f for f in glob.glob(donors[part]+'/*.vb') if modname(f)==mod]
    have=set()
    for f in glob.glob('006_DrameTo/src/*.vb'):
        if f!=p and modname(f)==mod:
            for n,_ in fields(open(f,encoding='utf-8-sig',errors='replace').read().split('\n')): have.add(n.split('(')[0].lower())
    for n,_ in fields(txt.split('\n')): have.add(n.split('(')[0].lower())
    used=set(w.lower() for w in re.findall(r'\b\w+\b',txt))
    add=[];seen=set()
    for f in donorfiles:
        for n,t in fields(open(f,encoding='utf-8-sig',errors='replace').read().split('\n')):
            k=n.split('(')[0].lower()
            if k in used and k not in have and k not in seen:
                seen.add(k); add.append('    Dim %s As %s'%(n,t))
    if add:
        txt=re.sub(r'(Partial Module \w+\n)',lambda m:m.group(1)+'\n'.join(add)+'\n',txt,count=1)
        open(p,'w',encoding='utf-8').write(txt)
    print(p,len(add))
