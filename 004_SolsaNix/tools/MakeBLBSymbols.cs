// Writes a placeholder sketch library for 004's garment screens: LAS file <out> holding, for each style
// name given, a front and a back symbol named <prefix><style without spaces or hyphens> and ...Back (the
// names DrawStyleSketch places on CAD2/CAD3): an outline 4 wide and 6 high labelled with the style name.
// Build: mcs MakeBLBSymbols.cs -r:<bin>/lorrira.dll -r:System.Windows.Forms -r:System.Drawing
// Run:   MONO_IOMAP=all xvfb-run -a mono MakeBLBSymbols.exe <out.las> <prefix> <style> [<style> ...]
using System;
class M {
  [STAThread] static void Main(string[] a) {
    var cad = new CADEngine.NET.CADControl(); cad.CreateControl();
    cad.ClearDrawing();
    int i = 0;
    for (int k = 2; k < a.Length; k++) {
      string name = a[1] + a[k].Replace(" ", "").Replace("-", "");
      foreach (string view in new[] { "", "Back" }) {
        double x = i * 10; i++;
        cad.AddLine(x, 0, x + 4, 0); cad.AddLine(x + 4, 0, x + 4, 6);
        cad.AddLine(x + 4, 6, x, 6); cad.AddLine(x, 6, x, 0);
        cad.AddText(x + 0.2, 3, a[k] + (view == "" ? "" : " (back)"));
        cad.DeSelectAll();
        cad.SelectWindow(x - 0.5, -0.5, x + 8, 6.5);
        bool ok = cad.SymbolCreate(name + view, x, 0);
        cad.DeSelectAll();
        if (!ok) Console.WriteLine("failed " + name + view);
      }
    }
    Console.WriteLine(a[0] + " " + (i) + " " + cad.SaveLAS(a[0]));
  }
}
