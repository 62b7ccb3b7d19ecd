// Prints the base64 BinaryFormatter form of an ImageListStreamer holding N blank 16x16 images
// (the placeholder for a designer's ImageList.ImageStream with N images). Run under Mono.
using System; using System.IO; using System.Drawing; using System.Drawing.Imaging; using System.Windows.Forms;
using System.Runtime.Serialization.Formatters.Binary;
class S { [STAThread] static void Main(string[] a) {
  int n = int.Parse(a[0]);
  var il = new ImageList { ImageSize = new Size(16, 16), ColorDepth = ColorDepth.Depth24Bit };
  var imgs = new Image[n];
  for (int i = 0; i < n; i++) { var b = new Bitmap(16, 16, PixelFormat.Format24bppRgb); using (var g = Graphics.FromImage(b)) g.Clear(Color.White); imgs[i] = b; il.Images.Add(b); }
  var st = il.ImageStream;
  var bf = System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance;
  st.GetType().GetField("images", bf).SetValue(st, imgs);
  st.GetType().GetField("image_size", bf).SetValue(st, new Size(16, 16));
  var ms = new MemoryStream(); new BinaryFormatter().Serialize(ms, st);
  Console.Write(Convert.ToBase64String(ms.ToArray()));
} }
