// Writes the empty measurement summary documents Contents\Summary\Chart.docx and Blank_Chart.docx
using System;
class D { [STAThread] static void Main(string[] a) { foreach (var f in a) { var r = new DevExpress.XtraRichEdit.RichEditControl(); r.CreateNewDocument(); r.SaveDocument(f, DevExpress.XtraRichEdit.DocumentFormat.OpenXml); Console.WriteLine(f + " " + new System.IO.FileInfo(f).Length); } } }
