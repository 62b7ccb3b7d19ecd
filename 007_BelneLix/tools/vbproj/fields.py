# fields.py SRCFILE DSTFILE : insert the module-level field declarations of SRCFILE after the
# Partial Module line of DSTFILE (for routines copied out of that module, which use them).
import re,sys
src,dst=sys.argv[1:3]
lines=open(src,encoding='utf-8',errors='replace').read().split('\n')
depth=0; fields=[]
for l in lines:
    t=l.split("'")[0].strip()
    if re.match(r'^(?:(?:Friend|Public|Private|Shared|Overloads|Protected)\s+)*(Sub|Function|Property)\b',t,re.I) and not re.match(r'^(Private|Friend|Public)?\s*Declare',t): depth+=1; continue
    if re.match(r'^End\s+(Sub|Function|Property)\b',t,re.I): depth-=1; continue
    if depth==0 and re.match(r'^(Dim|Private|Friend|Public)\s+(?!Sub|Function|Module|Enum|Structure|Class|Const\b)\w+(\s*\(.*\))?\s+As\s',t,re.I):
        fields.append(l)
s=open(dst).read()
i=s.index('\n',s.index('Partial Module'))
s=s[:i+1]+'\n'+'\n'.join(fields)+'\n'+s[i+1:]
open(dst,'w').write(s)
print(len(fields),'fields')
