// Writes 008's drawing data with the engine (run under Mono, see make_drawings.sh):
// the blank symbol libraries under Drawings\Tech\{Women,Men,Children} and the demo drawing
// TechDrawings\Women\Demo_Skirt.tdr (a front skirt: waist, side seams, hem, darts and a label).
using System;
using System.IO;
using CADEngine.NET;

class MakeDrawings
{
    static void Main(string[] args)
    {
        string data = args[0];
        var cad = new CADControl();
        // blank placeholder libraries: an empty drawing saved in LAS form
        for (int i = 1; i < args.Length; i++)
        {
            string file = Path.Combine(data, args[i]);
            Directory.CreateDirectory(Path.GetDirectoryName(file));
            cad.ClearDrawing();
            cad.SaveLAS(file);
        }
        // demo skirt, inches: waist 14 wide (half front), 24 long
        cad.ClearDrawing();
        cad.AddArc(0, 24, 7, 24.3, 14, 24);          // waist
        cad.AddArc(14, 24, 14.6, 19, 15, 16);        // hip curve
        cad.AddLine(15, 16, 16, 0);                  // side seam
        cad.AddArc(16, 0, 8, -0.4, 0, 0);            // hem
        cad.AddLine(0, 0, 0, 24);                    // centre front
        cad.AddLine(4, 24.2, 4.5, 20);               // darts
        cad.AddLine(4.5, 20, 5, 24.25);
        cad.AddLine(10, 24.25, 10.5, 20);
        cad.AddLine(10.5, 20, 11, 24.2);
        cad.AddText(5, 10, "Demo Skirt");
        string tdr = Path.Combine(data, "TechDrawings", "Women", "Demo_Skirt.tdr");
        Directory.CreateDirectory(Path.GetDirectoryName(tdr));
        Console.WriteLine(cad.SaveLAS(tdr) ? "ok" : "failed");
    }
}
