cd /work/main
python3 /tmp/p004/findb.py > /tmp/p004/args.txt 2>/dev/null
grep -E "^/work/main/(005_BriroRia/src/|004_SolsaNix/src/\w+\.from005).*(BC30455|BC30057|BC30272)" /tmp/p004/e.txt | grep -oE "(Sub|Function) \w+" | awk '{print $2}' | sort -u | grep -vxFf /tmp/p004/skip.txt > /tmp/p004/ov.txt
python3 - <<'PY' > /tmp/p004/args2.txt
import re,glob,os
os.chdir('/work/main')
names=[l.strip() for l in open('/tmp/p004/ov.txt')]
proj=open('004_SolsaNix/src/SolsaNix.vbproj').read()
decl=re.compile(r'^\s*(?:(?:Friend|Public|Private|Shared|Overloads)\s+)*(Sub|Function)\s+(\w+)\b',re.I|re.M)
defs={}
for f in sorted(glob.glob('005_BriroRia/src/*.vb')):
    if '\\'+os.path.basename(f)+'"' in proj: continue
    t=open(f,encoding='utf-8-sig',errors='replace').read()
    for m in decl.finditer(t):
        if m.group(2) in names: defs.setdefault(m.group(2),f)
print(' '.join('%s=%s'%(k,v) for k,v in defs.items()))
PY
A="$(cat /tmp/p004/args.txt /tmp/p004/args2.txt)"
[ -n "$(echo $A | tr -d ' ')" ] && python3 004_SolsaNix/tools/borrow_any.py $A | awk '{print $1,$2}' | tr '\n' ';'
python3 004_SolsaNix/tools/fixfields.py > /dev/null
bash /tmp/p004/round.sh
grep -oE "error BC[0-9]+" /tmp/p004/e.txt | sort | uniq -c | sort -rn | tr '\n' ' '
