import re,sys
dst,src=sys.argv[1],sys.argv[2]
s=open(src,encoding='utf-8-sig',errors='replace').read().replace('\r\n','\n').split('\n')
decl=[];depth=0;inmod=False
for l in s:
    if re.match(r'^\s*(?:(?:Public|Friend)\s+)?(?:Partial\s+)?Module\s',l,re.I): inmod=True; continue
    if not inmod: continue
    if re.match(r'^\s*(?:(?:Public|Friend|Private|Shared)\s+)*(?:Sub|Function|Property|Structure|Enum)\s',l,re.I): depth+=1; continue
    if re.match(r'^\s*End\s+(Sub|Function|Property|Structure|Enum)\b',l,re.I): depth-=1; continue
    if depth==0 and re.match(r'^\s*(Private|Dim|Friend|Public)\s+(?!Sub|Function)',l,re.I):
        decl.append(l)
d=open(dst,encoding='utf-8').read()
k=d.find('\n',d.find('Module '))+1
d=d[:k]+'\r\n'.join(decl)+'\r\n'+d[k:]
open(dst,'w',encoding='utf-8').write(d)
print(dst,len(decl))
