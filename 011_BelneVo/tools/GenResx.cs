// Writes blank placeholder .resx files for the keys a form's resources.GetObject asks for.
using System; using System.IO; using System.Drawing; using System.Drawing.Imaging; using System.Windows.Forms; using System.Resources; using System.Collections.Generic;
class G {
  /// <summary>
  /// A fully transparent 32-bit bitmap, used for icons, image collection entries and, at 1 by 1,
  /// any other type.
  /// </summary>
  static Bitmap Blank(int w,int h){ var b=new Bitmap(w,h,PixelFormat.Format32bppArgb); using(var g=Graphics.FromImage(b)) g.Clear(Color.Transparent); return b; }
  static void Main(string[] a){
    // a[0]=keys file (form \t key \t type \t count), a[1]=out dir
    var writers=new Dictionary<string,ResXResourceWriter>();
    foreach(var line in File.ReadAllLines(a[0])){
      // Lines with fewer than four tab fields are skipped.
      var p=line.Split('\t'); if(p.Length<4) continue;
      // One writer per form, opened at the form's first line as <out dir>/<form>.resx; every
      // writer stays open until the loop ends.
      ResXResourceWriter w; if(!writers.TryGetValue(p[0],out w)){ w=new ResXResourceWriter(Path.Combine(a[1],p[0]+".resx")); writers[p[0]]=w; }
      // The fourth field is the value for strings and a count for every other type, parsed even
      // for icons and the fallback, which use no count.
      string t=p[2]; if(t=="System.String"){ w.AddResource(p[1],p[3]); continue; } int n=int.Parse(p[3]);
      // The streamer's private images and image_size fields are filled by reflection from the
      // list's n white 24-bit images, so that it serializes them.
      if(t=="System.Windows.Forms.ImageListStreamer"){ var il=new ImageList(); il.ImageSize=new Size(16,16); il.ColorDepth=ColorDepth.Depth24Bit; for(int i=0;i<n;i++) { var bb=new Bitmap(16,16,PixelFormat.Format24bppRgb); using(var g=Graphics.FromImage(bb)) g.Clear(Color.White); il.Images.Add(bb);}; var st=il.ImageStream; var bf=System.Reflection.BindingFlags.NonPublic|System.Reflection.BindingFlags.Instance; var imgs=new Image[n]; for(int i=0;i<n;i++) imgs[i]=il.Images[i]; st.GetType().GetField("images",bf).SetValue(st,imgs); st.GetType().GetField("image_size",bf).SetValue(st,new Size(16,16)); w.AddResource(p[1],st); }
      else if(t=="System.Drawing.Icon"){ using(var b=Blank(16,16)) w.AddResource(p[1],Icon.FromHandle(b.GetHicon())); }
      else if(t.EndsWith("ImageCollectionStreamer")) { var asm=System.Reflection.Assembly.LoadFrom(a[2]); var st=asm.GetType("DevExpress.Utils.ImageCollectionStreamer"); var o=Activator.CreateInstance(st); var lst=(System.Collections.IList)st.GetField("Images",System.Reflection.BindingFlags.NonPublic|System.Reflection.BindingFlags.Instance).GetValue(o); for(int i=0;i<n;i++) lst.Add(Blank(16,16)); w.AddResource(p[1],o); }
      else w.AddResource(p[1],Blank(1,1));
    }
    // Closing each writer writes its resx file; no form's resources are on disk before this.
    foreach(var w in writers.Values) w.Close();
  }
}
