// Writes imagestream.b64: a binary-serialized ImageListStreamer of 64 blank 16x16 images, the
// placeholder for the designers' ImageStream (their lists name up to 30-odd keys). Under Mono the
// streamer of a fresh ImageList holds no images, so they are set into it as 011's GenResx does.
using System; using System.Drawing; using System.Drawing.Imaging; using System.IO; using System.Windows.Forms;
using System.Runtime.Serialization.Formatters.Binary;
class M { static void Main(string[] a) {
  int n = 64;
  var il = new ImageList { ImageSize = new Size(16, 16), ColorDepth = ColorDepth.Depth24Bit };
  var imgs = new Image[n];
  for (int i = 0; i < n; i++) { var b = new Bitmap(16, 16, PixelFormat.Format24bppRgb); using (var g = Graphics.FromImage(b)) g.Clear(Color.White); il.Images.Add(b); imgs[i] = b; }
  var st = il.ImageStream;
  var bf = System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance;
  st.GetType().GetField("images", bf).SetValue(st, imgs);
  st.GetType().GetField("image_size", bf).SetValue(st, new Size(16, 16));
  var ms = new MemoryStream(); new BinaryFormatter().Serialize(ms, st);
  File.WriteAllText(a[0], Convert.ToBase64String(ms.ToArray())); } }
