Imports CADEngineCameo.NET.TYPE
Imports CADEngineCameo.NET.ACTION
Imports System.Math
Imports CADEngineCameo.NET.GTYPE
Imports PLUSManaged
Imports CADEngineCameo.NET.APP
Imports CADEngineCameo.NET.EVENT
Imports System.Data.Odbc
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Export
Imports System.Drawing.Printing
Imports DevExpress.Printing
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraPrinting.Native

Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

End Class
