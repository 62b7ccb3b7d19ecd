import re,sys,os
# appends to 010's own module the routines it lacks that the same-named 005 module holds and the build asks for
errs=open('/tmp/p010.err').read()
names=set(re.findall(r"BC30451: '([^']+)'",errs))
force=set(os.environ.get('NAMES','').split(',')) - {''}
if force: names=force
dst=sys.argv[1]; srcs=sys.argv[2:]
d=open(dst,encoding='utf-8-sig').read()
nl='\r\n' if '\r\n' in d else '\n'
have=set(re.findall(r'^\s*(?:(?:Public|Friend|Private)\s+)*(?:Sub|Function)\s+(\w+)',d,re.M))
blocks=[];added=[]
for f in srcs:
    lines=open(f,encoding='utf-8-sig',errors='replace').read().replace('\r\n','\n').split('\n')
    i=0
    while i<len(lines):
        m=re.match(r'^\s*(?:(?:Public|Friend|Private)\s+)*(Sub|Function)\s+(\w+)',lines[i])
        if m and m.group(2) in names and (m.group(2) not in have or m.group(2) in force) and m.group(2) not in added:
            s=i
            while s>0 and re.match(r"^\s*('|<)",lines[s-1]): s-=1
            j=i
            while not re.match(r'^\s*End\s+%s\b'%m.group(1),lines[j]): j+=1
            blocks.append(["    ' (taken from %s, which 010's version lacks)"%f.split("/")[0][:3]+" "+os.path.basename(f)]+lines[s:j+1]+[''])
            have.add(m.group(2)); added.append(m.group(2)); i=j+1; continue
        i+=1
if blocks:
    k=d.rstrip().rfind('End Module')
    ins=nl.join(nl.join(b) for b in blocks)
    d=d[:k]+ins+nl+d[k:]
    open(dst,'w',encoding='utf-8').write(d)
print(dst,added)
