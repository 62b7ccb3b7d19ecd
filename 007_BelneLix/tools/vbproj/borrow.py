# Copy members the 005 shell calls, and 007's version of a same-named module lacks, from 005's
# version of that module into a Partial Module file in 007 (<module>.from005.vb).
import re,sys,os,glob
sys.path.insert(0,'/tmp/p007')
from types_ import types
os.chdir('/work/main')
names=[l.strip() for l in open('/tmp/p007/borrow_names.txt') if l.strip()]
# 005 files of modules 007 holds
t007=set(x.lower() for x in open('/tmp/p007/t007.txt').read().split())
files=[f for f in glob.glob('005_BriroRia/src/*.vb') if any(t.lower() in t007 for t in types(f))]
out={}
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I)
for f in files:
    lines=open(f,encoding='utf-8',errors='replace').read().split('\n')
    mod=types(f)[0]
    i=0
    while i<len(lines):
        m=decl.match(lines[i])
        if m and m.group(2) in names:
            kind=m.group(1)
            # include preceding comment lines
            s=i
            while s>0 and lines[s-1].strip().startswith("'"): s-=1
            j=i
            while not re.match(r'^\s*End\s+'+kind+r'\b',lines[j],re.I): j+=1
            out.setdefault(mod,[]).append('\n'.join(lines[s:j+1]))
            names.remove(m.group(2))
            i=j
        i+=1
for mod,blocks in out.items():
    p=f'007_BelneLix/src/{mod}.from005.vb'
    old=open(p).read() if os.path.exists(p) else None
    body='\n\n'.join(blocks)
    if old:
        txt=old.replace('\nEnd Module',"\n\n"+body+'\n\nEnd Module')
    else:
        txt=f"' Members of 005's {mod} that 005's shell (linked into 007) calls and 007's own\n' {mod} lacks: copied from 005_BriroRia as they stand.\nPartial Module {mod}\n\n{body}\n\nEnd Module\n"
    open(p,'w').write(txt)
    print(p,len(blocks))
print('not found:',names)
