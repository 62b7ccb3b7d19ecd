// Writes the placeholder symbol libraries Patterns\Symbols\<name>.sym (LAS files holding one
// small symbol definition named after the docker's symbol list entry).
using System;
class S { [STAThread] static void Main(string[] a) {
  string dir = a[0];
  string[] names = { "Vertical Buttonhole", "Horizontal Buttonhole", "Circle", "Drill Hole", "One-way Grain", "Two-way Grain", "Place on Fold" };
  var cad = new CADEngine.NET.CADControl(); cad.CreateControl();
  foreach (var n in names) {
    cad.ClearDrawing();
    cad.AddCircle(0, 0, 0.125, 0);
    cad.SelectAll();
    bool ok = cad.SymbolCreateAutoRefPoint(n);
    string f = System.IO.Path.Combine(dir, n + ".sym");
    Console.WriteLine(f + " " + ok + " " + cad.SaveLAS(f));
  }
} }
