# extract.py FILE NAME [NAME...]: print each routine whole (with its ''' doc comment) as it stands
import re,sys
f=sys.argv[1]; lines=open(f,encoding='utf-8-sig').read().replace('\r\n','\n').split('\n')
for name in sys.argv[2:]:
    pat=re.compile(r'^\s*(Friend|Public|Private)?\s*(Sub|Function)\s+'+re.escape(name)+r'\s*\(',re.I)
    idx=[i for i,l in enumerate(lines) if pat.match(l)]
    assert len(idx)==1,(name,idx)
    i=idx[0]; kind=pat.match(lines[i]).group(2)
    s=i
    while s>0 and lines[s-1].strip().startswith("'''"): s-=1
    e=i
    while not re.match(r'^\s*End\s+'+kind+r'\b',lines[e],re.I): e+=1
    print('\n'.join(lines[s:e+1])); print()
