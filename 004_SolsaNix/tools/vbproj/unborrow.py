import re,sys
p,name=sys.argv[1],sys.argv[2]
L=open(p).read().split('\n')
for i,l in enumerate(L):
    m=re.match(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+'+name+r'\b',l,re.I)
    if m:
        s=i
        while s>0 and L[s-1].strip().startswith("'"): s-=1
        j=i
        while not re.match(r'^\s*End\s+'+m.group(1)+r'\b',L[j],re.I): j+=1
        del L[s:j+1]; break
open(p,'w').write('\n'.join(L))
if sum(1 for l in L if re.match(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s',l,re.I))==0:
    import os; os.remove(p); print('removed file')
