#!/usr/bin/env python3
"""Writes src/My/Resources/Resources.resx: the two stripe-toggle glyphs (LightOn gold, LightOff gray,
16x16, made with ImageMagick) and the prompt str1001 that frmYardage's Back button shows."""
import os, base64
here = os.path.dirname(os.path.abspath(__file__))
b = lambda n: base64.b64encode(open(os.path.join(here, n), 'rb').read()).decode()
bmp = '  <data name="%s" type="System.Drawing.Bitmap, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" mimetype="application/x-microsoft.net.object.bytearray.base64"><value>%s</value></data>\n'
out = ['''<?xml version="1.0" encoding="utf-8"?>
<root>
  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>
  <resheader name="version"><value>2.0</value></resheader>
  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
''', bmp % ('LightOn', b('lighton.png')), bmp % ('LightOff', b('lightoff.png')),
 '  <data name="str1001" xml:space="preserve"><value>This layout has not been saved.  Save it before leaving?</value></data>\n', '</root>\n']
open(os.path.join(here, '..', 'src', 'My', 'Resources', 'Resources.resx'), 'w').write(''.join(out))
