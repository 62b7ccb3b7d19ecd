// Writes Made to Fit's sample style MTF100 (two hip-length bodice pieces: FRONT for the right side of
// the body, drafted out to +X from its centre front at x = 2, and BACK for the left side, out to -X
// from its centre back at x = -2) with the engine: the base pattern (.gst) and the tagged pattern
// (.tag) as the tag tools leave it: every point of every line carries its tag's rule (XData 1 and 2;
// modAlterMovements' tags, odd on the right side, even on the left) and a text of the rule on layer 47.
// Build: mcs MakePat.cs -r:<bin>/lorrira.dll -r:System.Windows.Forms -r:System.Drawing; args: gst tag
using System; using System.Windows.Forms;
class M {
  // x out from the centre line, y up from the waist, the tag's rule on the right side (left: + 1)
  static readonly double[,] Front = { {0,-9,23}, {9.5,-9,21}, {7.5,0,3}, {9.5,10,5}, {6.75,16.75,11}, {3,17.75,13}, {0,15,15} };
  static readonly double[,] Back = { {0,-9,23}, {9.5,-9,21}, {7.5,0,3}, {9.5,10,5}, {7,16.25,17}, {3,17.25,13}, {0,16.5,19} };
  static void Piece(CADEngine.NET.CADControl cad, int piece, double[,] p, double x0, int side, bool tags) {
    int n = p.GetLength(0);
    for (int i = 0; i < n; i++) {
      int j = (i + 1) % n;
      double xi = x0 + (side == 1 ? -p[i,0] : p[i,0]), xj = x0 + (side == 1 ? -p[j,0] : p[j,0]);
      cad.SetLayer(-1, 1);
      cad.AddLine(xi, p[i,1], xj, p[j,1]);
      long h; cad.Last(out h);
      cad.SetXData(h, 0, (piece + 10) * 100 + 1);   // piece + 10, then the layer
      if (!tags) { cad.SetSelected(h, true); continue; }
      cad.SetXData(h, 1, (long)p[i,2] + side); cad.SetXData(h, 2, (long)p[j,2] + side);
      cad.SetLayer(-1, 47);
      cad.AddText(xi, p[i,1], ((long)p[i,2] + side).ToString()); cad.AddText(xj, p[j,1], ((long)p[j,2] + side).ToString());
    }
    // The base pattern keeps each piece as a symbol named after it, as 002's pattern entry saves it
    if (!tags) { cad.SymbolCreateAutoRefPoint(piece == 0 ? "FRONT" : "BACK"); cad.DeSelectAll(); }
  }
  [STAThread] static void Main(string[] a) {
    var cad = new CADEngine.NET.CADControl(); cad.CreateControl();
    foreach (bool tags in new[] { false, true }) {
      cad.ClearDrawing(); cad.SetTextHeight(-1, 0.5);
      Piece(cad, 0, Front, 2, 0, tags); Piece(cad, 1, Back, -2, 1, tags);
      string f = tags ? a[1] : a[0];
      Console.WriteLine(f + " " + cad.SaveLAS(f));
    }
  }
}
