#!/usr/bin/env python3
"""Generates <form>.Fields.Designer.vb for the designer-only forms: one Friend WithEvents field per
control that InitializeComponent* creates (Me.x = New T), plus components, Sub New and Dispose."""
import re, glob, os, sys
src = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')
forms = sys.argv[1:] or ['frmDresses','frmJumpsuits','frmJackets','frmBlouses','frmToddlers','frmSkirts','frmPants','frmDefaults','frmInfants','frmSlopers']
for form in forms:
    files = []
    for f in sorted(glob.glob(os.path.join(src, '*.vb'))):
        if f.endswith('.Fields.Designer.vb'): continue
        t = open(f, encoding='utf-8-sig', errors='replace').read()
        if re.search(r'^\s*Partial (Public )?Class %s\b' % form, t, re.M | re.I):
            files.append((f, t))
    fields = {}; declared = set()
    for f, t in files:
        for m in re.finditer(r'^\s*(?:Friend|Private|Public|Dim)\s+(?:WithEvents\s+)?(\w+)\s+As\b', t, re.M):
            declared.add(m.group(1).lower())
        for m in re.finditer(r'^\s*(?:Me\.)?(\w+)\s*=\s*New\s+([\w.]+)', t, re.M):
            n, ty = m.group(1), m.group(2)
            if n.lower() == 'components' or ty.split('.')[-1] in ('Size','SizeF','Font','Point','Padding','Color'): continue
            fields.setdefault(n, ty)
    out = ['<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>',
           'Partial Public Class %s' % form,
           '    Inherits DevExpress.XtraEditors.XtraForm', '',
           '    Public Sub New()',
           '        InitializeComponent()',
           '    End Sub', '',
           '    \'Form overrides dispose to clean up the component list.',
           '    <System.Diagnostics.DebuggerNonUserCode()>',
           '    Protected Overrides Sub Dispose(ByVal disposing As Boolean)',
           '        If disposing AndAlso components IsNot Nothing Then',
           '            components.Dispose()',
           '        End If',
           '        MyBase.Dispose(disposing)',
           '    End Sub', '',
           '    \'Required by the Windows Form Designer',
           '    Private components As System.ComponentModel.IContainer', '']
    for n, ty in fields.items():
        if n.lower() in declared: continue
        out.append('    Friend WithEvents %s As %s' % (n, ty))
    out.append('End Class')
    open(os.path.join(src, form + '.Fields.Designer.vb'), 'w', encoding='utf-8').write('\r\n'.join(out) + '\r\n')
    print(form, len(files), len(fields))
