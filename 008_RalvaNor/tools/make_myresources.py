#!/usr/bin/env python3
"""Writes src/My Project/Resources.resx and src/My Project/Resources.Designer.vb from strings.tsv
(the short prompts the editor's command line and messages show)."""
import os
from xml.sax.saxutils import escape
here = os.path.dirname(os.path.abspath(__file__))
out = os.path.join(here, '..', 'src', 'My Project')
os.makedirs(out, exist_ok=True)
rows = [l.rstrip('\n').split('\t') for l in open(os.path.join(here, 'strings.tsv')) if '\t' in l]
rows.sort(key=lambda r: r[0])
resx = ['<?xml version="1.0" encoding="utf-8"?>', '<root>',
        '  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>',
        '  <resheader name="version"><value>2.0</value></resheader>',
        '  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>',
        '  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>']
for name, text in rows:
    resx.append('  <data name="%s" xml:space="preserve"><value>%s</value></data>' % (name, escape(text)))
resx.append('</root>')
open(os.path.join(out, 'Resources.resx'), 'w').write('\n'.join(resx) + '\n')
vb = ['Option Strict On', 'Option Explicit On', '', 'Namespace My.Resources', '',
      '    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),',
      '     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>',
      '    Friend Module Resources', '',
      '        Private resourceMan As Global.System.Resources.ResourceManager',
      '        Private resourceCulture As Global.System.Globalization.CultureInfo', '',
      '        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager',
      '            Get',
      '                If Object.ReferenceEquals(resourceMan, Nothing) Then',
      '                    resourceMan = New Global.System.Resources.ResourceManager("RalvaNor.Resources", GetType(Resources).Assembly)',
      '                End If',
      '                Return resourceMan',
      '            End Get',
      '        End Property', '',
      '        Friend Property Culture() As Global.System.Globalization.CultureInfo',
      '            Get',
      '                Return resourceCulture',
      '            End Get',
      '            Set(ByVal value As Global.System.Globalization.CultureInfo)',
      '                resourceCulture = value',
      '            End Set',
      '        End Property', '']
for name, text in rows:
    vb += ['        \'\'\' <summary>%s</summary>' % escape(text),
           '        Friend ReadOnly Property %s() As String' % name,
           '            Get',
           '                Return ResourceManager.GetString("%s", resourceCulture)' % name,
           '            End Get',
           '        End Property', '']
vb += ['    End Module', 'End Namespace']
open(os.path.join(out, 'Resources.Designer.vb'), 'w').write('\n'.join(vb) + '\n')
print(len(rows), 'strings')
