// Stands in for the DevExpress WinForms controls (DevExpress.Utils.ImageCollection), built on Windows Forms.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Runtime.Serialization;

namespace DevExpress.Utils
{
    /// <summary>The images of an ImageCollection, by index and by key.</summary>
    public class Images : IEnumerable
    {
        readonly List<Image> list = new List<Image>();
        readonly List<string> keys = new List<string>();
        internal event EventHandler Changed;
        void Raise() => Changed?.Invoke(this, EventArgs.Empty);
        public int Count => list.Count;
        public Image this[int index] { get => index >= 0 && index < list.Count ? list[index] : null; set { list[index] = value; Raise(); } }
        public Image this[string key] { get { int i = IndexOfKey(key); return i < 0 ? null : list[i]; } }
        public IList<string> Keys => keys.AsReadOnly();
        public int Add(Image image) => Add(image, "");
        public int Add(Image image, string key) { list.Add(image); keys.Add(key ?? ""); Raise(); return list.Count - 1; }
        public void AddRange(Image[] images) { foreach (var i in images) Add(i); }
        public void Insert(int index, Image image, string key = "") { list.Insert(index, image); keys.Insert(index, key ?? ""); Raise(); }
        public void RemoveAt(int index) { list.RemoveAt(index); keys.RemoveAt(index); Raise(); }
        public void Remove(Image image) { int i = list.IndexOf(image); if (i >= 0) RemoveAt(i); }
        public void Clear() { list.Clear(); keys.Clear(); Raise(); }
        public bool Contains(Image image) => list.Contains(image);
        public int IndexOf(Image image) => list.IndexOf(image);
        public int IndexOfKey(string key) => keys.FindIndex(k => string.Equals(k, key, StringComparison.OrdinalIgnoreCase));
        public bool ContainsKey(string key) => IndexOfKey(key) >= 0;
        public void SetKeyName(int index, string name)
        {
            while (keys.Count <= index) { keys.Add(""); list.Add(null); }
            keys[index] = name ?? "";
        }
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>The serialized form of an ImageCollection (a list of PNG images) as a designer stores it.</summary>
    [Serializable]
    public class ImageCollectionStreamer : ISerializable
    {
        internal readonly List<Image> Images = new List<Image>();
        public ImageCollectionStreamer() { }
        public ImageCollectionStreamer(ImageCollection collection)
        {
            foreach (Image i in collection.Images) Images.Add(i);
        }
        protected ImageCollectionStreamer(SerializationInfo info, StreamingContext context)
        {
            int count = info.GetInt32("Count");
            for (int i = 0; i < count; i++)
            {
                var bytes = (byte[])info.GetValue("Image" + i, typeof(byte[]));
                Images.Add(bytes == null ? null : Image.FromStream(new MemoryStream(bytes)));
            }
        }
        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("Count", Images.Count);
            for (int i = 0; i < Images.Count; i++)
            {
                byte[] bytes = null;
                if (Images[i] != null)
                {
                    using (var ms = new MemoryStream()) { Images[i].Save(ms, System.Drawing.Imaging.ImageFormat.Png); bytes = ms.ToArray(); }
                }
                info.AddValue("Image" + i, bytes);
            }
        }
    }

    /// <summary>A list of images that controls draw from by index.</summary>
    public class ImageCollection : Component, ISupportInitialize
    {
        public ImageCollection() { Images.Changed += (s, e) => Changed?.Invoke(this, EventArgs.Empty); }
        public ImageCollection(IContainer container) : this() { container?.Add(this); }
        public event EventHandler Changed;
        public Images Images { get; } = new Images();
        /// <summary>
        /// Stored only: images are not drawn or scaled to this size here.
        /// </summary>
        public Size ImageSize { get; set; } = new Size(16, 16);
        /// <summary>
        /// Stored only: images are not changed by this colour here, unlike DevExpress, which treats
        /// the given colour as transparent in its images.
        /// </summary>
        public Color TransparentColor { get; set; } = Color.Transparent;
        public ImageCollectionStreamer ImageStream
        {
            get => new ImageCollectionStreamer(this);
            set
            {
                if (value == null) return;
                var keys = new List<string>(Images.Keys);
                Images.Clear();
                for (int i = 0; i < value.Images.Count; i++)
                    Images.Add(value.Images[i], i < keys.Count ? keys[i] : "");
            }
        }
        public void AddImage(Image image) => Images.Add(image);
        public void AddImage(Image image, string key) => Images.Add(image, key);
        public void Clear() => Images.Clear();
        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>The image at index from an ImageCollection or a Windows Forms ImageList.</summary>
        public static Image GetImageListImage(object images, int index)
        {
            if (index < 0 || images == null) return null;
            if (images is ImageCollection ic) return ic.Images[index];
            if (images is System.Windows.Forms.ImageList il) return index < il.Images.Count ? il.Images[index] : null;
            if (images is IList list) return index < list.Count ? list[index] as Image : null;
            return null;
        }
        public static Size GetImageListSize(object images)
        {
            if (images is ImageCollection ic) return ic.ImageSize;
            if (images is System.Windows.Forms.ImageList il) return il.ImageSize;
            return Size.Empty;
        }
        public static bool IsImageListImageExists(object images, int index) => GetImageListImage(images, index) != null;
    }
}
