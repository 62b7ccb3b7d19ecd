// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors list boxes: ListBoxControl,
// ImageListBoxControl), built on the Windows Forms ListBox.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    /// <summary>The items of a list box (the Windows Forms list's items).</summary>
    public class ListBoxItemCollection : IEnumerable
    {
        protected readonly BaseListBoxControl owner;
        internal ListBoxItemCollection(BaseListBoxControl owner) { this.owner = owner; }
        protected ListBox.ObjectCollection Inner => owner.InnerItems;
        public int Count => Inner.Count;
        public object this[int index] { get => owner.ItemValue(Inner[index]); set => Inner[index] = owner.WrapItem(value); }
        public virtual int Add(object item) { int i = Inner.Add(owner.WrapItem(item)); owner.ItemsChanged(); return i; }
        public void AddRange(object[] items) { owner.BeginUpdate(); try { foreach (var i in items) Inner.Add(owner.WrapItem(i)); } finally { owner.EndUpdate(); } owner.ItemsChanged(); }
        public void Insert(int index, object item) { Inner.Insert(index, owner.WrapItem(item)); owner.ItemsChanged(); }
        public void Clear() { Inner.Clear(); owner.ItemsChanged(); }
        public void RemoveAt(int index) { Inner.RemoveAt(index); owner.ItemsChanged(); }
        public void Remove(object item) { int i = IndexOf(item); if (i >= 0) RemoveAt(i); }
        public int IndexOf(object item) => owner.IndexOfItem(item);
        public bool Contains(object item) => IndexOf(item) >= 0;
        public void BeginUpdate() => owner.BeginUpdate();
        public void EndUpdate() => owner.EndUpdate();
        public IEnumerator GetEnumerator() { foreach (var o in Inner) yield return owner.ItemValue(o); }
    }

    /// <summary>Items of an image list box: each a value (shown by its text) with an image index.</summary>
    public class ImageListBoxItemCollection : ListBoxItemCollection
    {
        internal ImageListBoxItemCollection(BaseListBoxControl owner) : base(owner) { }
        public int Add(object value, int imageIndex) { int i = Inner.Add(new ImageListBoxItem(value, imageIndex)); owner.ItemsChanged(); return i; }
        public int Add(object value, string description, int imageIndex) { int i = Inner.Add(new ImageListBoxItem(value, description, imageIndex)); owner.ItemsChanged(); return i; }
        public void AddRange(ImageListBoxItem[] items) { owner.BeginUpdate(); try { foreach (var i in items) Inner.Add(i); } finally { owner.EndUpdate(); } owner.ItemsChanged(); }
        public ImageListBoxItem GetItem(int index) => (ImageListBoxItem)Inner[index];
    }

    /// <summary>The selected items' values.</summary>
    public class SelectedItemCollection : IEnumerable
    {
        readonly List<object> values;
        internal SelectedItemCollection(List<object> values) { this.values = values; }
        public int Count => values.Count;
        public object this[int index] => values[index];
        public bool Contains(object value) => values.Contains(value);
        public IEnumerator GetEnumerator() => values.GetEnumerator();
    }

    /// <summary>A list box drawn with Appearance (font, colours) and AppearanceSelected for the selection.</summary>
    public class BaseListBoxControl : ListBox, ISupportInitialize
    {
        public void BeginInit() => BeginUpdate();
        public void EndInit() => EndUpdate();
        DevExpress.Data.ColumnSortOrder sortOrder;
        public BaseListBoxControl()
        {
            LookAndFeel = new UserLookAndFeel(this);
            DrawMode = DrawMode.OwnerDrawFixed;
            IntegralHeight = false;
            foreach (var a in new[] { Appearance, AppearanceSelected, AppearanceHighlight, AppearanceDisabled })
                a.Changed += (s, e) => ApplyAppearance();
        }
        internal ListBox.ObjectCollection InnerItems => base.Items;
        public UserLookAndFeel LookAndFeel { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceSelected { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHighlight { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceItemHighlight => AppearanceHighlight;
        /// <summary>
        /// This BorderStyle hides the ListBox one but is only stored, so the border shown never
        /// changes, unlike DevExpress, where it chooses the border drawn.
        /// </summary>
        public new BorderStyles BorderStyle { get; set; }
        /// <summary>
        /// HotTrackItems and HotTrackSelectMode are only stored: no item follows the mouse, while
        /// DevExpress highlights the item under the pointer when HotTrackItems is true and, by the
        /// mode, may select it.
        /// </summary>
        public bool HotTrackItems { get; set; }
        public HotTrackSelectMode HotTrackSelectMode { get; set; }
        public bool HighlightedItemStyle { get; set; }
        public int ItemCount => base.Items.Count;
        /// <summary>
        /// ToolTip and ToolTipController are kept but never shown here, unlike DevExpress, which
        /// shows the tooltip on hover.
        /// </summary>
        public string ToolTip { get; set; } = "";
        public ToolTipController ToolTipController { get; set; }

        public DevExpress.Data.ColumnSortOrder SortOrder
        {
            get => sortOrder;
            set { sortOrder = value; Sorted = value == DevExpress.Data.ColumnSortOrder.Ascending; if (value == DevExpress.Data.ColumnSortOrder.Descending) SortDescending(); }
        }
        void SortDescending()
        {
            var list = new List<object>();
            foreach (var o in base.Items) list.Add(o);
            list.Sort((a, b) => string.Compare(Convert.ToString(b), Convert.ToString(a), StringComparison.CurrentCulture));
            BeginUpdate(); base.Items.Clear(); base.Items.AddRange(list.ToArray()); EndUpdate();
        }
        internal void ItemsChanged()
        {
            if (sortOrder == DevExpress.Data.ColumnSortOrder.Descending) SortDescending();
            UpdateItemHeight();
        }

        internal virtual object WrapItem(object value) => value;
        internal virtual object ItemValue(object item) => item;
        internal int IndexOfItem(object value)
        {
            int i = base.Items.IndexOf(value);
            if (i >= 0) return i;
            for (int k = 0; k < base.Items.Count; k++)
            {
                var v = ItemValue(base.Items[k]);
                if (Equals(v, value)) return k;
            }
            if (value != null)
            {
                string s = value.ToString();
                for (int k = 0; k < base.Items.Count; k++) if (Convert.ToString(base.Items[k]) == s) return k;
            }
            return -1;
        }

        /// <summary>The selected item's value; setting it selects the item with that value (or text).</summary>
        [Browsable(false)]
        public new object SelectedItem
        {
            get { int i = SelectedIndex; return i >= 0 && i < base.Items.Count ? ItemValue(base.Items[i]) : null; }
            set { SelectedIndex = value == null ? -1 : IndexOfItem(value); }
        }
        [Browsable(false)]
        public new SelectedItemCollection SelectedItems
        {
            get
            {
                var list = new List<object>();
                foreach (int i in SelectedIndices) list.Add(ItemValue(base.Items[i]));
                return new SelectedItemCollection(list);
            }
        }
        public string GetItemText(int index) => index >= 0 && index < base.Items.Count ? Convert.ToString(base.Items[index]) : "";
        public void SetSelected(int index) => SetSelected(index, true);
        public void SelectAll() { for (int i = 0; i < base.Items.Count; i++) SetSelected(i, true); }

        void ApplyAppearance()
        {
            if (Appearance.HasFont && !Equals(Font, Appearance.Font)) Font = Appearance.Font;
            if (Appearance.HasBackColor) BackColor = Appearance.BackColor;
            if (Appearance.HasForeColor) ForeColor = Appearance.ForeColor;
            UpdateItemHeight();
            Invalidate();
        }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); UpdateItemHeight(); }
        protected virtual int ImageHeight => 0;
        protected virtual int ImageWidth => 0;
        internal void UpdateItemHeight()
        {
            int h = Math.Max(Font.Height + 2, ImageHeight + 2);
            h = Math.Min(255, h);
            if (ItemHeight != h) ItemHeight = h;
        }
        protected virtual Image GetItemImage(int index) => null;

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            if (e.Index < 0 || e.Index >= base.Items.Count) { e.DrawBackground(); return; }
            bool selected = (e.State & DrawItemState.Selected) != 0;
            Color back = selected ? (AppearanceSelected.HasBackColor ? AppearanceSelected.BackColor : SystemColors.Highlight) : BackColor;
            Color fore = selected ? (AppearanceSelected.HasForeColor ? AppearanceSelected.ForeColor : SystemColors.HighlightText) : (Enabled ? ForeColor : SystemColors.GrayText);
            Font font = selected && AppearanceSelected.HasFont ? AppearanceSelected.Font : Font;
            if (selected && back.A == 0) back = SystemColors.Highlight;  // a transparent selection shows the skin's highlight under its text
            using (var b = new SolidBrush(back)) e.Graphics.FillRectangle(b, e.Bounds);
            int x = e.Bounds.X + 2;
            var img = GetItemImage(e.Index);
            if (img != null)
            {
                int h = Math.Min(img.Height, e.Bounds.Height - 2);
                int w = img.Height > 0 ? img.Width * h / img.Height : img.Width;
                e.Graphics.DrawImage(img, new Rectangle(x, e.Bounds.Y + (e.Bounds.Height - h) / 2, w, h));
                x += w + 4;
            }
            else if (ImageHeight > 0) x += ImageWidth + 4;
            TextRenderer.DrawText(e.Graphics, Convert.ToString(base.Items[e.Index]), font, new Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height), fore,
                TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
            if ((e.State & DrawItemState.Focus) != 0) e.DrawFocusRectangle();
        }
    }
    public enum HotTrackSelectMode { SelectItemOnHotTrack = 0, SelectItemOnHotTrackEx, SelectItemOnClick }

    /// <summary>A list box of any objects.</summary>
    public class ListBoxControl : BaseListBoxControl
    {
        public ListBoxControl() { Items = new ListBoxItemCollection(this); }
        public new ListBoxItemCollection Items { get; }
    }

    /// <summary>A list box whose items carry an image index into ImageList (an ImageCollection or ImageList).</summary>
    public class ImageListBoxControl : BaseListBoxControl
    {
        object imageList;
        public ImageListBoxControl() { Items = new ImageListBoxItemCollection(this); }
        public new ImageListBoxItemCollection Items { get; }
        public object ImageList
        {
            get => imageList;
            set
            {
                if (imageList is ImageCollection old) old.Changed -= OnImagesChanged;
                imageList = value;
                if (value is ImageCollection ic) ic.Changed += OnImagesChanged;
                UpdateItemHeight();
                Invalidate();
            }
        }
        void OnImagesChanged(object sender, EventArgs e) { UpdateItemHeight(); Invalidate(); }
        /// <summary>
        /// ImageAlignment is only stored: OnDrawItem always puts the image at the left of the text,
        /// while DevExpress can place it on the other side.
        /// </summary>
        public HorzAlignment ImageAlignment { get; set; }
        internal override object WrapItem(object value) => value is ImageListBoxItem ? value : new ImageListBoxItem(value);
        internal override object ItemValue(object item) => item is ImageListBoxItem i ? i.Value : item;
        protected override int ImageHeight
        {
            get
            {
                var s = ImageCollection.GetImageListSize(imageList);
                return s.Height;
            }
        }
        protected override int ImageWidth => ImageCollection.GetImageListSize(imageList).Width;
        protected override Image GetItemImage(int index)
        {
            var item = InnerItems[index] as ImageListBoxItem;
            if (item == null) return null;
            return item.Image ?? ImageCollection.GetImageListImage(imageList, item.ImageIndex);
        }
    }
}
