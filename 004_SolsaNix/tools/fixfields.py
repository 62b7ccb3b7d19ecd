# fixfields.py : for each <module>.fromNNN.vb, declare the module-level fields its copied routines use
# that neither 013's same-named module nor the file declares, as NNN's module (all its files) declares them.
import re,sys,os,glob
sys.path.insert(0,'/work/main/004_SolsaNix/tools'); sys.path.insert(0,'/tmp/p004')
os.chdir('/work/main')
from types_ import types
import importlib.util
spec=importlib.util.spec_from_file_location('ba','/work/main/004_SolsaNix/tools/borrow_any.py')
src=open('/work/main/004_SolsaNix/tools/borrow_any.py').read()
ns={}; exec(src.split('for arg in sys.argv[1:]:')[0],ns)
fields,declared013=ns['fields'],ns['declared013']
partdir={'013':'013_GarviNia','005':'005_BriroRia','007':'007_BelneLix','006':'006_DrameTo','010':'010_BribeDor'}
for p in glob.glob('004_SolsaNix/src/*.from0*.vb'):
    m=re.match(r'.*/(\w+)\.from(\d{3})\.vb$',p)
    if not m: continue
    mod,part=m.groups()
    txt=open(p).read()
    have=declared013(mod)|{n.split('(')[0].lower() for n,_ in fields(txt.split('\n'))}
    allf=[]
    for f in glob.glob(partdir[part]+'/src/*.vb'):
        if mod.lower() in [t.lower() for t in types(f)]: allf+=fields(open(f,encoding='utf-8-sig',errors='replace').read().split('\n'))
    used=set(re.findall(r'\b\w+\b',txt))
    add=[];seen=set()
    for n,t in allf:
        b=n.split('(')[0]
        if b.lower() in have or b not in used or b.lower() in seen: continue
        seen.add(b.lower()); add.append('    Dim %s As %s'%(n,t))
    if add:
        i=txt.index('Partial Module %s'%mod)+len('Partial Module %s'%mod)
        txt=txt[:i]+'\n'+'\n'.join(add)+txt[i:]
        open(p,'w').write(txt); print(p,len(add))
