# borrow.py NAMES... : copy the Subs/Functions of those names from 005's versions of modules that
# 013 leaves out (excl.txt) into 013_GarviNia/src/<module>.from005.vb (Partial Module), as they stand.
import re,sys,os,glob
os.chdir('/work/main')
names=set(sys.argv[1:])
excl=[l.strip() for l in open('/tmp/p013/excl.txt') if l.strip()]
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I)
for mod in excl:
    if mod.endswith('.vb'): continue
    for f in sorted(glob.glob(f'005_BriroRia/src/{mod}.vb')+glob.glob(f'005_BriroRia/src/{mod}.*.vb')):
        lines=open(f,encoding='utf-8-sig',errors='replace').read().split('\n')
        blocks=[];i=0
        while i<len(lines):
            m=decl.match(lines[i])
            if m and m.group(2) in names:
                kind=m.group(1); s=i
                while s>0 and lines[s-1].strip().startswith("'"): s-=1
                j=i
                while not re.match(r'^\s*End\s+'+kind+r'\b',lines[j],re.I): j+=1
                blocks.append('\n'.join(lines[s:j+1])); i=j
            i+=1
        if not blocks: continue
        # the module-level fields those routines share
        flds=[];inside=False;cont=False
        for L in lines:
            t=L.split("'")[0].strip()
            if re.match(r'^(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function|Enum|Structure)\b',t,re.I): inside=True
            if inside:
                if re.match(r'^End\s+(Sub|Function|Enum|Structure)\b',t,re.I): inside=False
                continue
            if cont or re.match(r'^(Dim|Private|Friend|Public)\s+(?!Sub|Function|Enum|Structure|Module)\w',t,re.I):
                flds.append(L); cont=t.endswith(',') or t.endswith(' _')
        blocks.insert(0,'\n'.join(flds))
        p=f'013_GarviNia/src/{mod}.from005.vb'
        old=open(p).read() if os.path.exists(p) else f"' Members of 005's {mod} that the code compiled into 013 calls and 013's own modules lack\n' (013 leaves 005's {mod} out: its other routines are other versions of 013's): copied as they stand.\nPartial Module {mod}\n\nEnd Module\n"
        txt=old.replace('\nEnd Module','\n'+'\n\n'.join(blocks)+'\n\nEnd Module')
        open(p,'w').write(txt); print(p,len(blocks))
