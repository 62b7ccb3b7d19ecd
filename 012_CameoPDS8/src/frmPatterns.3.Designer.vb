Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnArc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCircle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnContLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnContinuousCurve As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCurve As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRectangle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPoint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCopyRadial As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLocateMid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLocatePt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMirror As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMovePoint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotateAngle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotateUnits As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnScale As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnScissors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSegment As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSquareLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStretch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDesign As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnDartTransfer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSlashSpread As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSlashPivot As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTrueDart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTruePleat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMoveDart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFoldOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMeasure As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnAlign As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAH As DevExpress.XtraBars.BarButtonItem
End Class
