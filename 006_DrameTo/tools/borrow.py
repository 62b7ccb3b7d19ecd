# borrow.py NAME=PART_dir/src/file.vb ... : copy the Sub/Function NAME (with its comment lines) from
# that file, as it stands, into 006_DrameTo/src/<module>.from<PART>.vb (Partial Module, 2-line header),
# the way 013_GarviNia/tools/borrow_any.py does. Module-level fields it needs are added by hand.
import re,sys,os
os.chdir('/work/main')
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I)
for arg in sys.argv[1:]:
    name,src=arg.split('=')
    part=src[:3]
    lines=open(src,encoding='utf-8-sig',errors='replace').read().split('\n')
    mod=None
    for L in lines:
        m=re.match(r'^\s*(?:(?:Friend|Public)\s+)?(?:Partial\s+)?Module\s+(\w+)',L,re.I)
        if m: mod=m.group(1); break
    blk=None
    for i,L in enumerate(lines):
        m=decl.match(L)
        if m and m.group(2).lower()==name.lower():
            kind=m.group(1); s=i
            while s>0 and lines[s-1].strip().startswith("'"): s-=1
            j=i
            while not re.match(r'^\s*End\s+'+kind+r'\b',lines[j],re.I): j+=1
            blk='\n'.join(lines[s:j+1]); break
    if not blk: print('not found',arg); continue
    p=f'006_DrameTo/src/{mod}.from{part}.vb'
    old=open(p,encoding='utf-8-sig').read() if os.path.exists(p) else f"' Routines of {part}'s {mod} that the code compiled into 006 calls and no module compiled into 006\n' holds: copied from {src} as they stand.\nPartial Module {mod}\n\nEnd Module\n"
    if re.search(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(?:Sub|Function)\s+'+name+r'\b',old,re.M|re.I):
        print('already',p,name); continue
    i=old.rfind('End Module')
    open(p,'w',encoding='utf-8').write(old[:i]+blk+'\n\n'+old[i:]); print(p,name)
