import re,os,glob,sys
sys.path.insert(0,'/tmp/p004')
from types_ import types
os.chdir('/work/main')
t004=set(x.lower() for x in open('/tmp/p004/t004.txt').read().split())
extra_excl=set(l.strip() for l in open('/tmp/p004/excl.txt') if l.strip()) if os.path.exists('/tmp/p004/excl.txt') else set()
exl={x.lower() for x in extra_excl}
proj=open('005_BriroRia/src/BriroRia.vbproj').read()
own=sorted(glob.glob('005_BriroRia/src/*.vb'))
links=re.findall(r'<Compile Include="([^"]+)" Link="([^"]+)"',proj)
out=[];excluded=[]
for f in own:
    name=os.path.basename(f)
    if name in extra_excl or any(t.lower() in t004 or t.lower() in exl for t in types(f)):
        excluded.append(name); continue
    out.append((f'..\\..\\005_BriroRia\\src\\{name}', f'from005\\{name}'))
for inc,link in links:
    p=inc.replace('\\','/').replace('../../','')
    if '004_SolsaNix' in p: continue
    if os.path.basename(p) in extra_excl or any(t.lower() in t004 or t.lower() in exl for t in types(p)):
        excluded.append(p); continue
    out.append((inc,link))
resx=[]
for f in sorted(glob.glob('005_BriroRia/src/*.resx')):
    n=os.path.basename(f)[:-5]
    if n.lower() in {x.lower() for x in t004}: continue
    resx.append((f'..\\..\\005_BriroRia\\src\\{n}.resx', f'from005\\{n}.resx', 'SolsaNix.'+n))
for inc,link,man in re.findall(r'<EmbeddedResource Include="([^"]+)" Link="([^"]+)" ManifestResourceName="BriroRia\.(\w+)"',proj):
    resx.append((inc,link,'SolsaNix.'+man))
imports=re.findall(r'<Import Include="([^"]+)"',proj)
imports=[i.replace('BriroRia','SolsaNix') for i in imports]
imports+= [l.strip() for l in open('/tmp/p004/imports.txt') if l.strip()] if os.path.exists('/tmp/p004/imports.txt') else []
own004=[l.strip() for l in open('/tmp/p004/own.txt') if l.strip()] if os.path.exists('/tmp/p004/own.txt') else []
s='''<Project Sdk="Microsoft.NET.Sdk">
  <PropertyGroup>
    <RootNamespace>SolsaNix</RootNamespace>
    <AssemblyName>SolsaNix</AssemblyName>
  </PropertyGroup>
  <ItemGroup>
    <PackageReference Include="System.Resources.Extensions" Version="8.0.0" />
  </ItemGroup>
  <ItemGroup>
'''
for i in imports: s+=f'    <Import Include="{i}" />\n'
s+='''  </ItemGroup>
  <!-- 005's shell, forms and modules (with the parts 005 links from 008/009/011/006), less the
       modules 004 holds its own versions of (same name, other version: 004 keeps its own) -->
  <ItemGroup>
    <Compile Include="..\\..\\005_BriroRia\\src\\My\\Resources.Designer.vb" Link="from005\\My\\Resources.Designer.vb" />
'''
for inc,link in out: s+=f'    <Compile Include="{inc}" Link="{link}" />\n'
s+='  </ItemGroup>\n'
if own004:
    s+='  <!-- modules other parts hold that 004 uses and 005 does not link -->\n  <ItemGroup>\n'
    for l in own004:
        inc=l; link='from'+l.split('\\')[2][:3]+'\\'+os.path.basename(l.replace('\\','/'))
        s+=f'    <Compile Include="{inc}" Link="{link}" />\n'
    s+='  </ItemGroup>\n'
s+='''  <ItemGroup>
    <EmbeddedResource Include="..\\..\\005_BriroRia\\src\\My\\Resources.resx" Link="from005\\My\\Resources.resx" ManifestResourceName="BriroRia.Resources" />
'''
for inc,link,man in resx: s+=f'    <EmbeddedResource Include="{inc}" Link="{link}" ManifestResourceName="{man}" />\n'
s+='  </ItemGroup>\n</Project>\n'
open('004_SolsaNix/src/SolsaNix.vbproj','w').write(s)
print('excluded:',len(excluded), excluded)
