#!/usr/bin/env python3
"""Writes src/My/Resources/Resources.resx and Resources.Designer.vb for the My.Resources.strNNN prompts
012's code (and 011's linked frmTapeMeas) uses: the text 012's callers fit (prompts012.txt), else the
same-numbered prompt of 011's or 008's Resources.resx. Run from 012_CameoPDS8/src."""
import os
here = os.path.dirname(os.path.abspath(__file__))
import re,glob,html
used=set()
for f in glob.glob('*.vb')+['../../011_BelneVo/src/frmTapeMeas.vb']:
    used|=set(re.findall(r'My\.Resources\.(str\d+)',open(f,errors='replace').read()))
vals={}
for rx in ['../../011_BelneVo/src/My/Resources/Resources.resx','../../008_RalvaNor/src/My Project/Resources.resx']:
    t=open(rx).read()
    for n,v in re.findall(r'<data name="(str\d+)"[^>]*>\s*<value>(.*?)</value>',t,re.S):
        vals[n]=html.unescape(v)
mine=eval(open(os.path.join(here, 'prompts012.txt')).read())
missing=[n for n in sorted(used,key=lambda s:int(s[3:])) if n not in vals and n not in mine]
print('still missing',missing)
out=['<?xml version="1.0" encoding="utf-8"?>','<root>',
'  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>',
'  <resheader name="version"><value>2.0</value></resheader>',
'  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>',
'  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>']
props=[]
for n in sorted(used,key=lambda s:int(s[3:])):
    v=mine.get(n,vals.get(n,''))
    out.append('  <data name="%s" xml:space="preserve"><value>%s</value></data>'%(n,html.escape(v,quote=False)))
    props.append('        Friend ReadOnly Property %s() As String\n            Get\n                Return ResourceManager.GetString("%s", resourceCulture)\n            End Get\n        End Property\n'%(n,n))
out.append('</root>')
open('My/Resources/Resources.resx','w').write('\n'.join(out)+'\n')
open('My/Resources/Resources.Designer.vb','w').write(open(os.path.join(here, 'resources_head.vb.txt')).read()+'\n'.join(props)+'\n    End Module\nEnd Namespace\n')
print(len(used))
