#!/usr/bin/env python3
"""frmPants has no root InitializeComponent: writes frmPants.Fields.Designer.vb with the fields, New, Dispose
and an InitializeComponent that creates each control its parts use (types as the same-named controls have in
010's other forms or 005's frmPants) and then calls the parts."""
import re, glob, os
here = os.path.dirname(os.path.abspath(__file__)); src = os.path.join(here, '..', 'src')
types = {}
for f in glob.glob(os.path.join(here, '..', '..', '005_BriroRia', 'src', 'frmPants*.vb')) + glob.glob(os.path.join(src, 'frm*.Fields.Designer.vb')):
    for m in re.finditer(r'Friend WithEvents (\w+) As ([\w.]+)', open(f, encoding='utf-8-sig', errors='replace').read()):
        types.setdefault(m.group(1).lower(), m.group(2))
names = []; parts = []; seen = set()
for f in sorted(glob.glob(os.path.join(src, 'frmPants*.vb'))):
    if 'Fields' in f: continue
    t = open(f, encoding='utf-8-sig', errors='replace').read()
    parts += re.findall(r'Private Sub (InitializeComponentPart\d+)\(', t)
    for m in re.finditer(r'\bMe\.(\w+)\b', t):
        n = m.group(1)
        if n.lower() in seen or n.lower() in ('controls','components','name','text','suspendlayout','resumelayout','performlayout','autoscaledimensions','autoscalemode','clientsize','icon','startposition','windowstate','font','appearance','formborderstyle','backcolor','iconoptions','maximizebox','minimizebox','keypreview','look','lookandfeel','margin','padding','size','showicon','location','menu'): continue
        seen.add(n.lower()); names.append(n)
for n in names:
    if n.lower() not in types:
        for pre, like in (('optbwaistdarts','optbwaistdarts1'),('optclosure','optclosure1'),('optbikinistyle','optclosure1'),('grp','grpclosures')):
            if n.lower().startswith(pre):
                for k in sorted(types):
                    if k.startswith(pre if pre != 'optbikinistyle' else 'optclosure'): types[n.lower()] = types[k]; break
                break
# controls the rest of the code reaches as frmPants.<name> (the parts never set them up)
for f in glob.glob(os.path.join(src, '*.vb')) + glob.glob(os.path.join(here, '..', '..', '005_BriroRia', 'src', '*.vb')):
    if os.path.basename(f).startswith('frmPants'): continue
    for m in re.finditer(r'\bfrmPants\.(\w+)\b', open(f, encoding='utf-8-sig', errors='replace').read()):
        n = m.group(1)
        if n.lower() not in seen and n.lower() in types: seen.add(n.lower()); names.append(n)
unknown = [n for n in names if n.lower() not in types]
print('unknown', unknown)
out = ['<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>', 'Partial Public Class frmPants',
       '    Inherits DevExpress.XtraEditors.XtraForm', '', '    Public Sub New()', '        InitializeComponent()', '    End Sub', '',
       '    <System.Diagnostics.DebuggerNonUserCode()>', '    Protected Overrides Sub Dispose(ByVal disposing As Boolean)',
       '        If disposing AndAlso components IsNot Nothing Then', '            components.Dispose()', '        End If',
       '        MyBase.Dispose(disposing)', '    End Sub', '', '    Private components As System.ComponentModel.IContainer', '',
       '    <System.Diagnostics.DebuggerStepThrough()>', '    Private Sub InitializeComponent()',
       '        Me.components = New System.ComponentModel.Container()']
known = [n for n in names if n.lower() in types]
for n in known:
    ty = types[n.lower()]
    arg = 'Me.components' if ty.split('.')[-1] in ('BarManager','ImageCollection','ImageList','Timer','ToolTip','DefaultLookAndFeel','ToolTipController','DockManager','BarAndDockingController','TransitionManager','WorkspaceManager','PopupMenu','SplashScreenManager') else ''
    out.append('        Me.%s = New %s(%s)' % (n, ty, arg))
for p in sorted(set(parts), key=lambda s: int(s[len('InitializeComponentPart'):])):
    out.append('        %s()' % p)
out += ['    End Sub', '']
for n in known:
    out.append('    Friend WithEvents %s As %s' % (n, types[n.lower()]))
out.append('End Class')
open(os.path.join(src, 'frmPants.Fields.Designer.vb'), 'w', encoding='utf-8').write('\r\n'.join(out) + '\r\n')
print(len(known), parts)
