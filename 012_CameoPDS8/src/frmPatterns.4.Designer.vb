Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnAV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUnalign As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMeasure As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMeasureAngle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMeasureXY As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTapeMeasure As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnIntersect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOffset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeams As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSymbols As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnPlaceSymbol As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveSymbol As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNotches As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuZooms As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomWindow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomPrevious As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomSelected As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuObjects As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnObjectManager As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnObjectSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnChange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCHQuick As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMatch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnObjectInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnResetObjects As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUngroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNameGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUngroupOverride As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuUtilities As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnConstPt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCalculator As DevExpress.XtraBars.BarButtonItem
End Class
