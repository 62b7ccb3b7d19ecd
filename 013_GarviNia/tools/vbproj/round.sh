cd /work/main
E=$1
grep -E "^/work/main/(005_BriroRia/src/|013_GarviNia/src/\w+\.from005).*(BC30455|BC30057|BC30272)" $E | grep -oE "(Sub|Function) \w+" | awk '{print $2}' | sort -u > /tmp/p013/ov.txt
python3 - <<'PY' > /tmp/p013/args2.txt
import re,glob,os
os.chdir('/work/main')
names=[l.strip() for l in open('/tmp/p013/ov.txt')]
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I|re.M)
defs={}
for f in sorted(glob.glob('005_BriroRia/src/*.vb')):
    t=open(f,encoding='utf-8-sig',errors='replace').read()
    for m in decl.finditer(t):
        if m.group(2) in names: defs.setdefault(m.group(2),f)
print(' '.join('%s=%s'%(k,v) for k,v in defs.items()))
PY
python3 013_GarviNia/tools/borrow_any.py $(cat /tmp/p013/args2.txt) | awk '{print $1,$2,$3}' | tr '\n' ';'
python3 013_GarviNia/tools/fixfields.py
