# addtoolbar.py: adds to the three sloper screens' designers (frmW/M/CSlopers.Designer.vb) the style
# list (lstMainStyles, as 005's garment screens) and the tool bar whose buttons' Tags are the names
# modMenuItems.GarmentToolbars handles. Run once.
import os,re
os.chdir('/work/main/006_DrameTo/src')
tbs=[('tbHome','Home'),('tbCharts','Charts'),('tbDefaults','Defaults'),('tbSave','Save'),('tbPrint','Print'),
     ('tbSloper','Hide Overlay'),('tbZoomAll','Zoom All'),('tbZoomWin','Zoom Window'),('tbFullScreen','Full Screen'),
     ('tbDecimal','Decimal'),('tbEase','Ease'),('tbHelp','Help')]
for f in ['frmWSlopers','frmMSlopers','frmCSlopers']:
    p=f+'.Designer.vb'; s=open(p,encoding='utf-8-sig').read()
    if 'barTools' in s: print('done already',p); continue
    new=['        Me.components = New System.ComponentModel.Container()',
         '        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)',
         '        Me.Bar1 = New DevExpress.XtraBars.Bar()']
    for n,_ in tbs: new.append(f'        Me.{n} = New DevExpress.XtraBars.BarButtonItem()')
    for d in ['Top','Bottom','Left','Right']: new.append(f'        Me.barDockControl{d} = New DevExpress.XtraBars.BarDockControl()')
    new.append('        Me.lstMainStyles = New DevExpress.XtraEditors.ImageListBoxControl()')
    new.append('        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()')
    s=s.replace('        Me.SuspendLayout()\n','\n'.join(new)+'\n        Me.SuspendLayout()\n',1)
    body=['        Me.lstMainStyles.Name = "lstMainStyles"','        Me.lstMainStyles.Width = 230','        Me.lstMainStyles.Height = 240',
          '        Me.pnlOptions.Controls.Add(Me.lstMainStyles)','        Me.pnlOptions.Controls.SetChildIndex(Me.lstMainStyles, 0)',
          '        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})']
    for d in ['Top','Bottom','Left','Right']: body.append(f'        Me.barTools.DockControls.Add(Me.barDockControl{d})')
    body.append('        Me.barTools.Form = Me')
    body.append('        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {'+', '.join('Me.'+n for n,_ in tbs)+'})')
    body.append(f'        Me.barTools.MaxItemId = {len(tbs)}')
    body+=['        Me.Bar1.BarName = "barTools"','        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top','        Me.Bar1.OptionsBar.UseWholeRow = True','        Me.Bar1.Text = "Tools"']
    body.append('        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {'+', '.join(f'New DevExpress.XtraBars.LinkPersistInfo(Me.{n})' for n,_ in tbs)+'})')
    for i,(n,c) in enumerate(tbs):
        body+=[f'        Me.{n}.Caption = "{c}"',f'        Me.{n}.Id = {i}',f'        Me.{n}.Name = "{n}"',f'        Me.{n}.Tag = "{n}"']
    for d in ['Top','Bottom','Left','Right']:
        body+=[f'        Me.barDockControl{d}.CausesValidation = False',f'        Me.barDockControl{d}.Dock = System.Windows.Forms.DockStyle.{d}',f'        Me.barDockControl{d}.Manager = Me.barTools']
    s=s.replace('        Me.AutoScaleDimensions','\n'.join(body)+'\n        Me.AutoScaleDimensions',1)
    s=s.replace('        Me.Controls.Add(Me.pnlOptions)\n','        Me.Controls.Add(Me.pnlOptions)\n'+''.join(f'        Me.Controls.Add(Me.barDockControl{d})\n' for d in ['Left','Right','Bottom','Top'])+'        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()\n',1)
    decl=['    Friend WithEvents barTools As DevExpress.XtraBars.BarManager','    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar']
    decl+=[f'    Friend WithEvents {n} As DevExpress.XtraBars.BarButtonItem' for n,_ in tbs]
    decl+=[f'    Friend WithEvents barDockControl{d} As DevExpress.XtraBars.BarDockControl' for d in ['Top','Bottom','Left','Right']]
    decl.append('    Friend WithEvents lstMainStyles As DevExpress.XtraEditors.ImageListBoxControl')
    i=s.rfind('End Class'); s=s[:i]+'\n'.join(decl)+'\n'+s[i:]
    open(p,'w',encoding='utf-8').write(s); print('patched',p)
