#!/usr/bin/env python3
"""Writes the Line for Line designer databases as SQL scripts (data/sql/CameoLFL*Designer.sql):
 - CameoLFL{W,M,C}Designer: Styles, one row per style slot: for each garment (its save name) the
   caption column, <garment>Images and <garment>Tags, and the design-step flags of udtCount
   (a step is offered for the style when its flag is 1).
 - CameoLFLVDesigner (women's and men's steps) and CameoLFLCDesigner (children's steps): one table
   per garment, three columns per design step: <Step> caption, <Step>Image, <Step>Tag.
and the blank placeholder gallery images under data/Drawings/Designer/<body>/."""
import os, zlib, struct
root = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', '..', 'data')
FLAGS = ['FNeck', 'BNeck', 'UClosure', 'SleeveStyle', 'CollarStyle', 'HemShape', 'HemlineSweep', 'PantLegStyle', 'LPocket']
# garment save name -> list of (style caption, flags)
WOMEN = {
    'Blouses': [('Basic', ['FNeck', 'SleeveStyle']), ('Shirt', ['FNeck', 'CollarStyle', 'UClosure']), ('Tunic', ['FNeck', 'HemShape'])],
    'Dresses': [('Sheath', ['FNeck', 'SleeveStyle']), ('Shift', ['FNeck'])],
    'Jackets': [('Blazer', ['CollarStyle', 'UClosure']), ('Cardigan', ['FNeck'])],
    'Jumpsuits': [('Basic', ['FNeck'])],
    'Pants': [('Trousers', ['PantLegStyle']), ('Jeans', ['LPocket'])],
    'Sheaths': [('Sheath', ['FNeck'])],
    'Skirts': [('A-Line', ['HemlineSweep']), ('Straight', ['LPocket'])],
    'Accessories': [('Scarf', [])],
    'Foundation': [('Bra', [])],
    'Activewear': [('Warm Up', [])],
    'Swimwear': [('Maillot', [])],
}
MEN = {
    'Shirts': [('Dress Shirt', ['CollarStyle', 'UClosure']), ('Polo', ['FNeck'])],
    'Jackets': [('Blazer', ['CollarStyle'])],
    'Jumpsuits': [('Coverall', ['FNeck'])],
    'Pants': [('Trousers', ['PantLegStyle'])],
    'Accessories': [('Tie', [])],
}
CHILD = {
    'Tops': [('Basic', ['FNeck', 'SleeveStyle']), ('Peasant', ['FNeck'])],
    'Dresses': [('Party', ['FNeck'])],
    'Jackets': [('Hoodie', ['UClosure'])],
    'Jumpsuits': [('Overalls', [])],
    'Pants': [('Leggings', ['PantLegStyle'])],
    'Skirts': [('Gathered', ['HemlineSweep'])],
    'Swimwear': [('One Piece', [])],
    'Infants': [('Romper', [])],
    'Toddlers': [('Sunsuit', [])],
    'Accessories': [('Hat', [])],
}
STEPS = {
    'Front Neckline': ['Jewel', 'Vee', 'Scoop', 'Square'],
    'Back Neckline': ['Jewel', 'Vee', 'Scoop'],
    'Sleeve Style': ['Set In', 'Raglan', 'Sleeveless'],
    'Collar Style': ['None', 'Shirt', 'Peter Pan', 'Mandarin'],
    'Front Closure': ['None', 'Buttons', 'Zipper'],
    'Hem Shape': ['Straight', 'Curved'],
    'Hemline Sweep': ['Straight', 'Flared'],
    'Pant Leg Style': ['Straight', 'Tapered', 'Wide'],
    'Integrated Pocket': ['None', 'Patch', 'Slash'],
    'Back Closure': ['None', 'Buttons', 'Zipper'],
}
def q(v):
    if v is None: return 'NULL'
    if isinstance(v, int): return str(v)
    return "'" + str(v).replace("'", "''") + "'"
SHORT = {'Front Neckline': 'FNeck', 'Back Neckline': 'BNeck', 'Front Closure': 'UClosure', 'Back Closure': 'BClosure',
         'Hemline Sweep': 'HemSweep', 'Center Back Style': 'CbStyle'}
def col(step): return SHORT.get(step) or ''.join(c for c in step if c.isalnum())  # as frmDesigner.StepColumn
def styles_sql(garments):
    cols = []
    for g in garments: cols += ['[%s] TEXT' % g, '[%sImages] TEXT' % g, '[%sTags] INTEGER' % g]
    cols += ['[%s] INTEGER' % f for f in FLAGS]
    out = ['DROP TABLE IF EXISTS Styles;', 'CREATE TABLE Styles (ID INTEGER PRIMARY KEY, %s);' % ', '.join(cols)]
    n = max(len(v) for v in garments.values())
    for i in range(n):
        names, vals = ['ID'], [i + 1]
        flags = set()
        for g, lst in garments.items():
            if i < len(lst):
                cap, fl = lst[i]
                names += ['[%s]' % g, '[%sImages]' % g, '[%sTags]' % g]
                vals += [cap, ''.join(c for c in cap if c.isalnum()), i + 1]
                flags |= set(fl)
        names += ['[%s]' % f for f in FLAGS]
        vals += [1 if f in flags else 0 for f in FLAGS]
        out.append('INSERT INTO Styles (%s) VALUES (%s);' % (', '.join(names), ', '.join(q(v) for v in vals)))
    return out
def steps_sql(garments):
    out = []
    for g in garments:
        cols = []
        for s in STEPS: cols += ['[%s] TEXT' % col(s), '[%sImage] TEXT' % col(s), '[%sTag] INTEGER' % col(s)]
        out += ['DROP TABLE IF EXISTS [%s];' % g, 'CREATE TABLE [%s] (ID INTEGER PRIMARY KEY, %s);' % (g, ', '.join(cols))]
        n = max(len(v) for v in STEPS.values())
        for i in range(n):
            names, vals = ['ID'], [i + 1]
            for s, opts in STEPS.items():
                if i < len(opts):
                    names += ['[%s]' % col(s), '[%sImage]' % col(s), '[%sTag]' % col(s)]
                    vals += [opts[i], col(s) + col(opts[i]), i + 1]
            out.append('INSERT INTO [%s] (%s) VALUES (%s);' % (g, ', '.join(names), ', '.join(q(v) for v in vals)))
    return out
def write(name, lines):
    os.makedirs(os.path.join(root, 'sql'), exist_ok=True)
    head = ['-- %s.sdf: Line for Line designer data (008); written by 008_RalvaNor/tools/make_lfl_data.py' % name]
    open(os.path.join(root, 'sql', name + '.sql'), 'w').write('\n'.join(head + lines) + '\n')
write('CameoLFLWDesigner', styles_sql(WOMEN))
write('CameoLFLMDesigner', styles_sql(MEN))
write('CameoLFLCDesigner', styles_sql(CHILD) + steps_sql(CHILD))
vg = dict(WOMEN); vg.update(MEN)
write('CameoLFLVDesigner', steps_sql(vg))
# blank 1x1 png placeholders: Blank.png in each gallery folder
def png():
    raw = b'\x00\xff\xff\xff'
    def chunk(t, d): return struct.pack('>I', len(d)) + t + d + struct.pack('>I', zlib.crc32(t + d) & 0xffffffff)
    return b'\x89PNG\r\n\x1a\n' + chunk(b'IHDR', struct.pack('>IIBBBBB', 1, 1, 8, 2, 0, 0, 0)) + chunk(b'IDAT', zlib.compress(raw)) + chunk(b'IEND', b'')
# the step galleries' folders (modBLBDesignerDB.BLBGetImageSubPath, modVELSANIADesignerDB.VELSANIAGetImageSubPath)
BLB_SUB = 'Activewear Bodysuits Closures Collars Components Darts DartsJumpsuits DartsLeotards Foundation Hemlines Lengths Necklines Panties Pants Pockets Sleeves Swimwear'.split()
VELSANIA_SUB = 'Closures Collars Components Darts DartsJumpsuits DartsLeotards Dresses Hemlines Jackets Jumpsuits Lengths Necklines Panties Pants Pockets Skirts Sleeves Swimwear Yokes'.split()
for body, garments, sub in (('Women', vg, BLB_SUB), ('Men', MEN, []), ('Children', CHILD, VELSANIA_SUB)):
    for d in [''] + list(garments) + sub:
        p = os.path.join(root, 'Drawings', 'Designer', body, d)
        os.makedirs(p, exist_ok=True)
        open(os.path.join(p, 'Blank.png'), 'wb').write(png())
print('ok')
