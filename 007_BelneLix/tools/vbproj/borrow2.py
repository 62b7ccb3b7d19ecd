# borrow2.py SRCFILE PART MODULE name1 name2 ... : copy those Subs/Functions from SRCFILE into
# 007_BelneLix/src/<MODULE>.from<PART>.vb (Partial Module), for overloads/members 007 calls.
import re,sys,os
src,part,mod=sys.argv[1:4]; names=sys.argv[4:]
lines=open(src,encoding='utf-8',errors='replace').read().split('\n')
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I)
blocks=[]
i=0
while i<len(lines):
    m=decl.match(lines[i])
    if m and m.group(2) in names:
        kind=m.group(1); s=i
        while s>0 and lines[s-1].strip().startswith("'"): s-=1
        j=i
        while not re.match(r'^\s*End\s+'+kind+r'\b',lines[j],re.I): j+=1
        blocks.append('\n'.join(lines[s:j+1])); i=j
    i+=1
p=f'/work/main/007_BelneLix/src/{mod}.from{part}.vb'
hdr=f"' Members 007's modules call with the parameters of {part}'s version of {mod}, which the\n' {mod} compiled into 007 lacks (overloads): copied from {part} as they stand.\nPartial Module {mod}\n"
open(p,'w').write(hdr+'\n'+'\n\n'.join(blocks)+'\n\nEnd Module\n')
print(p,len(blocks))
