// Writes the blank placeholder .resx files of 008's forms (run under Mono: mcs ResxGen.cs -r:System.Windows.Forms -r:System.Drawing).
// Input lines: <resx path>\t<resource name>\t<type: image|icon|imagelist:N>
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Resources;
using System.Drawing.Imaging;
using System.Runtime.Serialization;
using System.Windows.Forms;

// Serializes as a System.Windows.Forms.ImageListStreamer holding n blank 16x16 images, in the
// "MSFt" run-length layout the image list reads (Mono's own writer fails under libgdiplus).
[Serializable]
class BlankImageStream : ISerializable
{
    int n;
    /// <summary>
    /// A count of zero or below becomes one, so the image sheet always has at least one row.
    /// </summary>
    public BlankImageStream(int count) { n = Math.Max(count, 1); }
    public void GetObjectData(SerializationInfo info, StreamingContext context)
    {
        var raw = new MemoryStream();
        var bw = new BinaryWriter(raw);
        bw.Write(new byte[] { 73, 76, 1, 1 });
        // The images sit in a grid four wide and rows rounds up: 6 images give (6 + 3) / 4 = 2
        // rows, so the white sheet below is 64 by 32 pixels.
        int cols = 4, rows = (n + cols - 1) / cols;
        bw.Write((ushort)n); bw.Write((ushort)n); bw.Write((ushort)cols);
        bw.Write((ushort)16); bw.Write((ushort)16);
        bw.Write(0xFFFFFFFF); bw.Write((ushort)0x21);
        for (int i = 0; i < 4; i++) bw.Write((short)-1);
        var bmp = new Bitmap(cols * 16, rows * 16, PixelFormat.Format24bppRgb);
        using (var g = Graphics.FromImage(bmp)) g.Clear(Color.White);
        var bms = new MemoryStream();
        bmp.Save(bms, ImageFormat.Bmp);
        byte[] b = bms.ToArray();
        b[34] = b[35] = b[36] = b[37] = 0; // biSizeImage 0: the reader adds it to the file size
        bw.Write(b);
        bw.Flush();
        byte[] body = raw.ToArray();
        var outp = new MemoryStream();
        outp.Write(new byte[] { 77, 83, 70, 116 }, 0, 4);
        int i2 = 0;
        // Run-length coding of the whole body: each run of equal bytes, at most 255 long, becomes
        // a count byte and then the value. Bytes 0,0,0,7 give 3,0,1,7; a run of 300 zeros gives
        // 255,0 then 45,0.
        while (i2 < body.Length)
        {
            int c = 1;
            while (i2 + c < body.Length && body[i2 + c] == body[i2] && c < 255) c++;
            outp.WriteByte((byte)c); outp.WriteByte(body[i2]);
            i2 += c;
        }
        // SetType records the object as an ImageListStreamer, so reading the resx back
        // deserializes that type from the Data array, not a BlankImageStream.
        info.SetType(typeof(ImageListStreamer));
        info.AddValue("Data", outp.ToArray(), typeof(byte[]));
    }
}

class ResxGen
{
    static void Main(string[] args)
    {
        // Lines are grouped by resx path so that each file gets one writer; lines with fewer than
        // three tab fields are skipped.
        var files = new Dictionary<string, List<string[]>>();
        foreach (var line in File.ReadAllLines(args[0]))
        {
            var p = line.Split('\t');
            if (p.Length < 3) continue;
            if (!files.ContainsKey(p[0])) files[p[0]] = new List<string[]>();
            files[p[0]].Add(p);
        }
        foreach (var kv in files)
        {
            using (var w = new ResXResourceWriter(kv.Key))
            {
                foreach (var p in kv.Value)
                {
                    if (p[2] == "image")
                    {
                        var bmp = new Bitmap(16, 16);
                        w.AddResource(p[1], bmp);
                    }
                    else if (p[2] == "icon")
                    {
                        var bmp = new Bitmap(16, 16);
                        // The icon made from the bitmap's handle is saved to memory and read back,
                        // so the resource added is an Icon loaded from icon data.
                        var icon = Icon.FromHandle(bmp.GetHicon());
                        var ms = new MemoryStream();
                        icon.Save(ms);
                        ms.Position = 0;
                        w.AddResource(p[1], new Icon(ms));
                    }
                    else if (p[2].StartsWith("imagelist:"))
                    {
                        // The count follows the ten characters of "imagelist:", so "imagelist:12"
                        // gives 12; a non-number makes int.Parse throw and ends the run.
                        w.AddResource(p[1], new BlankImageStream(int.Parse(p[2].Substring(10))));
                    }
                    else if (p[2] == "string")
                    {
                        // A string line carries its value in a fourth tab field; types matching
                        // none of these branches add nothing.
                        w.AddResource(p[1], p[3]);
                    }
                }
            }
        }
    }
}
