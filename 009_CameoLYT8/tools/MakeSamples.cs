// Writes Marker Layout's sample style LYT100 (two bodice pieces, FRONT and BACK) with the engine:
// base pattern (.gst, symbols FRONT and BACK), graded nest (.grd, one symbol a piece and size of
// the range Misses 6-16, named piece & size: FRONT6 ... BACK16) and client Jane Doe's altered
// pattern (LYT100_Jane Doe.mtf, symbols FRONT and BACK). Args: gst grd mtf.
// Build: mcs MakeSamples.cs -r:<bin>/lorrira.dll -r:System.Windows.Forms -r:System.Drawing
using System; using System.Windows.Forms;
class M {
  static void Piece(CADEngine.NET.CADControl cad, int piece, string name, double x0, double grow) {
    double[,] p = { {0,0},{8,0},{9,12},{6,17},{1,17},{0,12} };
    int n = p.GetLength(0);
    for (int i = 0; i < n; i++) {
      int j = (i + 1) % n;
      cad.SetLayer(-1, 1);
      cad.AddLine(x0 + p[i,0] * grow, p[i,1] * grow, x0 + p[j,0] * grow, p[j,1] * grow);
      long h; cad.Last(out h);
      cad.SetXData(h, 0, (piece + 10) * 100 + 1);   // piece + 10, then the layer
      cad.SetXData(h, 5, piece);
      cad.SetSelected(h, true);
    }
    cad.SymbolCreateAutoRefPoint(name); cad.DeSelectAll();
  }
  [STAThread] static void Main(string[] a) {
    // a control of its own for each file, so that no file keeps another's definitions
    var cad = new CADEngine.NET.CADControl(); cad.CreateControl();
    string[] pieces = { "FRONT", "BACK" };
    // base pattern
    for (int k = 0; k < 2; k++) Piece(cad, k, pieces[k], k * 12, 1.0);
    Console.WriteLine(a[0] + " " + cad.SaveLAS(a[0]));
    // graded nest: base size 10, each size step grows the outline by 2.5 percent
    string[] sizes = { "6", "8", "10", "12", "14", "16" };
    cad = new CADEngine.NET.CADControl(); cad.CreateControl();
    for (int k = 0; k < 2; k++)
      for (int s = 0; s < sizes.Length; s++) Piece(cad, k, pieces[k] + sizes[s], k * 12, 1.0 + (s - 2) * 0.025);
    Console.WriteLine(a[1] + " " + cad.SaveLAS(a[1]));
    // client's altered pattern
    cad = new CADEngine.NET.CADControl(); cad.CreateControl();
    for (int k = 0; k < 2; k++) Piece(cad, k, pieces[k], k * 12, 1.05);
    Console.WriteLine(a[2] + " " + cad.SaveLAS(a[2]));
  }
}
