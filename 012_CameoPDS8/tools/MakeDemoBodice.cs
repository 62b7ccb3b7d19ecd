// Writes 012's evaluation sample data/Examples/Cameo_Demo_Bodice.pat with the engine: a women's
// bodice front (boundary with a waist dart, grainline, notches, drill hole at the dart point, label).
// Build: mcs MakeDemoBodice.cs -r:<bin>/lorrira.dll -r:System.Windows.Forms -r:System.Drawing
// Run:   MONO_IOMAP=all xvfb-run -a mono MakeDemoBodice.exe <out.pat>
using System; using System.Windows.Forms;
class M {
  [STAThread] static void Main(string[] a) {
    var cad = new CADEngine.NET.CADControl(); cad.CreateControl();
    cad.ClearDrawing();
    // boundary (layer 1): centre front, neck, shoulder, armscye, side seam, waist with dart legs
    double[,] p = { {0,0},{3,0},{4.5,3.5},{6,0},{9.5,0},{10,9},{9,12.5},{10.5,16},{4,17},{0,14.5} };
    int n = p.GetLength(0);
    cad.SetLayer(-1, 1);
    for (int i = 0; i < n; i++) {
      int j = (i + 1) % n;
      if (i == 5) cad.AddArc(p[i,0], p[i,1], 8.8, 10.8, p[j,0], p[j,1]);   // armscye curve
      else if (i == 8) cad.AddArc(p[i,0], p[i,1], 1.2, 16.2, p[j,0], p[j,1]); // neckline curve
      else cad.AddLine(p[i,0], p[i,1], p[j,0], p[j,1]);
    }
    cad.SetLayer(-1, 7);  cad.AddLine(2, 5, 2, 12);        // grainline
    cad.SetLayer(-1, 4);  cad.AddLine(10, 9, 9.7, 9);      // notches
    cad.AddLine(9.9, 4.5, 9.6, 4.5);
    cad.SetLayer(-1, 13); cad.AddCircle(4.5, 4, 4.62, 4);  // drill hole at the dart point
    cad.SetLayer(-1, 15); cad.AddText(3, 8, "BODICE FRONT - CUT 1 ON FOLD");
    Console.WriteLine(a[0] + " " + cad.SaveLAS(a[0]));
  }
}
