// Writes Made to Fit's sample style MTF100 (two bodice pieces, FRONT and BACK) with the engine:
// base pattern (.gst) and the tagged pattern (.tag: every point carries a rule, XData 1..3).
using System; using System.Windows.Forms;
class M {
  static void Piece(CADEngine.NET.CADControl cad, int piece, double x0, bool tags, ref int rule) {
    double[,] p = { {x0,0},{x0+8,0},{x0+9,12},{x0+6,17},{x0+1,17},{x0,12} };
    int n = p.GetLength(0);
    for (int i = 0; i < n; i++) {
      int j = (i + 1) % n;
      cad.SetLayer(-1, 1);
      cad.AddLine(p[i,0], p[i,1], p[j,0], p[j,1]);
      long h; cad.Last(out h);
      cad.SetXData(h, 0, (piece + 10) * 100 + 1);   // piece + 10, then the layer
      cad.SetXData(h, 5, piece);
      if (tags) { cad.SetXData(h, 1, 1 + (rule++ % 4)); cad.SetXData(h, 2, 1 + (rule % 4)); }
      else cad.SetSelected(h, true);
    }
    // The base pattern keeps each piece as a symbol named after it, as 002's pattern entry saves it
    if (!tags) { cad.SymbolCreateAutoRefPoint(piece == 0 ? "FRONT" : "BACK"); cad.DeSelectAll(); }
  }
  [STAThread] static void Main(string[] a) {
    var cad = new CADEngine.NET.CADControl(); cad.CreateControl();
    foreach (bool tags in new[] { false, true }) {
      cad.ClearDrawing(); int rule = 0;
      Piece(cad, 0, 0, tags, ref rule); Piece(cad, 1, 12, tags, ref rule);
      string f = tags ? a[1] : a[0];
      Console.WriteLine(f + " " + cad.SaveLAS(f));
    }
  }
}
