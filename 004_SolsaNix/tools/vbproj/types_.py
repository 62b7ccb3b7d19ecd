import re,sys,os,glob
pat=re.compile(r'^\s*(?:(?:Public|Friend|Private|Partial|Protected|NotInheritable|MustInherit|Shadows)\s+)*(Module|Class|Structure|Enum|Interface)\s+(\w+)',re.I|re.M)
def types(f):
    s=open(f,encoding='utf-8',errors='replace').read()
    # top-level only: approximate by nesting depth
    res=[];depth=0
    for line in s.splitlines():
        l=line.split("'")[0].strip()
        m=re.match(r'^(?:(?:Public|Friend|Private|Partial|Protected|NotInheritable|MustInherit|Shadows)\s+)*(Module|Class|Structure|Enum|Interface)\s+(\w+)',l,re.I)
        if m:
            if depth==0: res.append(m.group(2))
            depth+=1
        elif re.match(r'^End\s+(Module|Class|Structure|Enum|Interface)\b',l,re.I):
            depth-=1
    return res
if __name__=='__main__':
    for f in sys.argv[1:]:
        print(f, ' '.join(types(f)))
