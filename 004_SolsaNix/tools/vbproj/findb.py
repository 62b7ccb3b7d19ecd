import re,glob,os,sys
sys.path.insert(0,'/tmp/p004')
from types_ import types
proj=open('004_SolsaNix/src/SolsaNix.vbproj').read()
names=set(l.strip() for l in open('/tmp/p004/names.txt'))
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I|re.M)
found={}
for f in sorted(glob.glob('005_BriroRia/src/*.vb')):
    b=os.path.basename(f)
    if '\\'+b+'"' in proj: continue
    t=open(f,encoding='utf-8-sig',errors='replace').read()
    for m in decl.finditer(t):
        if m.group(2) in names and m.group(2) not in found: found[m.group(2)]=f
mods={}
for n,f in found.items(): mods.setdefault(types(f)[0],[]).append(n)
for k,v in mods.items(): print('#',k,len(v),file=sys.stderr)
print(' '.join('%s=%s'%(k,v) for k,v in found.items()))
