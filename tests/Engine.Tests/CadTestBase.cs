using System;
using System.Collections.Generic;
using System.IO;
using CADEngine.NET;

namespace Engine.Tests
{
    /// <summary>
    /// Gives each test a CADControl, as the programs put one on their forms, and a folder for
    /// the files it writes.
    /// </summary>
    public abstract class CadTestBase : IDisposable
    {
        protected readonly CADControl CAD;
        protected readonly string Dir;

        protected CadTestBase()
        {
            CAD = NewControl();
            Dir = Path.Combine(Path.GetTempPath(), "engine_tests_" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(Dir);
        }

        protected static CADControl NewControl()
        {
            CADControl cad = new CADControl();
            cad.Size = new System.Drawing.Size(400, 300);
            return cad;
        }

        /// <summary>
        /// Handles of the valid (not erased) entities, in drawing order.
        /// </summary>
        protected static List<long> Handles(CADControl cad)
        {
            List<long> handles = new List<long>();
            long h;
            if (cad.FirstValid(out h))
            {
                do
                {
                    handles.Add(h);
                } while (cad.NextValid(out h));
            }
            return handles;
        }

        protected static double[] Point(CADControl cad, long handle, long index)
        {
            double x, y;
            cad.GetPoint(handle, index, out x, out y);
            return new[] { x, y };
        }

        public void Dispose()
        {
            CAD.Dispose();
            try { Directory.Delete(Dir, true); } catch (IOException) { }
        }
    }
}
