// Writes the base64 of a BinaryFormatter-serialized ImageListStreamer holding N blank 16x16 images
// (placeholder art for an ImageList.ImageStream in a form's .resx). Usage: mono imagestream.exe N
using System;
using System.Drawing;
using System.Reflection;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;
using System.Windows.Forms;

class ImageStream
{
    static void Main(string[] args)
    {
        int n = int.Parse(args[0]);
        var list = new ImageList { ImageSize = new Size(16, 16), ColorDepth = ColorDepth.Depth32Bit };
        for (int i = 0; i < n; i++) list.Images.Add(new Bitmap(16, 16));
        var stream = list.ImageStream;
        // Mono's streamer made from an image list leaves its image size unset (and then fails to
        // write); it is the list's.
        var f = typeof(ImageListStreamer).GetField("image_size", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
        if (f != null) f.SetValue(stream, list.ImageSize);
        var imgs = new Image[list.Images.Count];
        for (int i = 0; i < imgs.Length; i++) imgs[i] = list.Images[i];
        typeof(ImageListStreamer).GetField("images", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(stream, imgs);
        typeof(ImageListStreamer).GetField("imageCollection", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(stream, null);
        var ms = new MemoryStream();
        new BinaryFormatter().Serialize(ms, stream);
        Console.Write(Convert.ToBase64String(ms.ToArray()));
    }
}
