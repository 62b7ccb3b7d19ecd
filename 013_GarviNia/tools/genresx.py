#!/usr/bin/env python3
"""Writes src/<form>.resx for each 005 form whose designer calls resources.GetObject("key"): blank
placeholder art under each key the designer asks for (a 1x1 PNG as System.Drawing.Bitmap for
images, a 16x16 icon for IconOptions.Icon, an ImageListStreamer / DevExpress ImageCollectionStreamer of 16 blank 16x16 images for ImageStream)."""
import re, os, glob, base64
here = os.path.dirname(os.path.abspath(__file__))
src = os.path.join(here, '..', 'src')
png = base64.b64encode(open(os.path.join(here, 'blank.png'), 'rb').read()).decode()
ico = base64.b64encode(open(os.path.join(here, 'blank.ico'), 'rb').read()).decode()
stream = open(os.path.join(here, 'imagestream.b64')).read().strip()
collection = open(os.path.join(here, 'imagecollection.b64')).read().strip()
# 013's designers are split over several files of one class (frmX.vb, frmX.2.Designer.vb ...):
# the keys of every file of a class that makes a ComponentResourceManager go into its .resx.
forms = {}
byclass = {}
for f in glob.glob(os.path.join(src, '*.vb')):
    t = open(f, encoding='utf-8-sig', errors='replace').read()
    m = re.search(r'^\s*(?:Partial\s+)?(?:Public\s+|Friend\s+)?(?:Partial\s+)?Class\s+(\w+)', t, re.M)
    if m: byclass.setdefault(m.group(1), []).append(t)
    for m in re.finditer(r'ComponentResourceManager\(GetType\((\w+)\)\)', t):
        forms.setdefault(m.group(1), {})
alltext = {c: '\n'.join(v) for c, v in byclass.items()}
for form, keys in forms.items():
    for t in byclass.get(form, []):
        for k in re.finditer(r'CType\(resources\.GetObject\("([^"]+)"\),\s*([\w.]+)\)', t):
            keys[k.group(1)] = k.group(2).split('.')[-1]
head = '''<?xml version="1.0" encoding="utf-8"?>
<root>
  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>
  <resheader name="version"><value>2.0</value></resheader>
  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
'''
for form, keys in sorted(forms.items()):
    if not keys: continue
    out = [head]
    for k, ty in sorted(keys.items()):
        if ty == 'ImageCollectionStreamer':
            out.append('  <data name="%s" mimetype="application/x-microsoft.net.object.binary.base64"><value>%s</value></data>\n' % (k, collection))
        elif ty == 'ImageListStreamer':
            # an image list whose designer names more than 16 keys gets a stream of as many images
            # (imagestreamN.b64, made by imagestream.cs: mono imagestream.exe N)
            ctl = k.split('.')[0]
            n = 1 + max([int(x) for x in re.findall(r'Me\.%s\.Images\.SetKeyName\((\d+)' % ctl, alltext.get(form, ''))] or [0])
            s = stream if n <= 16 else open(os.path.join(here, 'imagestream%d.b64' % n)).read().strip()
            out.append('  <data name="%s" mimetype="application/x-microsoft.net.object.binary.base64"><value>%s</value></data>\n' % (k, s))
        elif ty == 'Icon':
            out.append('  <data name="%s" type="System.Drawing.Icon, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" mimetype="application/x-microsoft.net.object.bytearray.base64"><value>%s</value></data>\n' % (k, ico))
        else:
            out.append('  <data name="%s" type="System.Drawing.Bitmap, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" mimetype="application/x-microsoft.net.object.bytearray.base64"><value>%s</value></data>\n' % (k, png))
    out.append('</root>\n')
    open(os.path.join(src, form + '.resx'), 'w').write(''.join(out))
    print(form, len(keys))
