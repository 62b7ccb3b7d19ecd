// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors.Controls: editor buttons, item
// collections, editor enums), built on Windows Forms.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraEditors.Controls
{
    // Combo is -5 as the designers write it (CType(-5, ButtonPredefines) on the calc editors' drop-down buttons).
    public enum ButtonPredefines
    {
        Combo = -5, Ellipsis = -4, Default = -3, Glyph = 0, Close = 1, Right = 2, Left = 3, Up = 4, Down = 5,
        OK = 6, Plus = 7, Minus = 8, Redo = 9, Undo = 10, Delete = 11, Search = 12, Clear = 13, Separator = 14,
        DropDown = 15, SpinUp = 16, SpinDown = 17, SpinLeft = 18, SpinRight = 19
    }
    public enum CheckStyles
    {
        Standard = 0, Radio, UserDefined, Style1, Style2, Style3, Style4, Style5, Style6, Style7, Style8, Style9,
        Style10, Style11, Style12, Style13, Style14, Style15, Style16, Default = 100, UltraFlat, Style3D, Flat,
        Radio1 = 201, Radio2, Radio3, Radio4, Radio5, Radio6, Radio7, Radio8, Radio9, Radio10, Radio11, Radio12,
        Radio01 = 300, UseRadioStyle = 400
    }
    public enum TextEditStyles { Standard = 0, DisableTextEditor = 1, HideTextEditor = 2 }
    public enum BorderStyles { Default = 0, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum SpinStyles { Vertical = 0, Horizontal = 1 }
    public enum CameraMenuItemVisibility { Auto = 0, Always = 1, Never = 2 }
    public enum PictureSizeMode { Clip = 0, Stretch, Zoom, StretchHorizontal, StretchVertical, Squeeze }
    public enum ShowDropDown { SingleClick = 0, DoubleClick, Never }
    public enum HighlightStyle { Default = 0, Standard, Skinned }
    public enum PopupBorderStyles { Default = 0, NoBorder, Simple, Flat, Style3D }
    public enum CheckState { Unchecked = 0, Checked = 1, Indeterminate = 2 }
    public enum ImageAlignToText { None = 0, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }

    /// <summary>A button in a button editor's box.</summary>
    public class EditorButton
    {
        ButtonPredefines kind; string caption = ""; bool visible = true, enabled = true;
        internal event EventHandler Changed;
        void Raise() => Changed?.Invoke(this, EventArgs.Empty);
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { this.kind = kind; }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            object imageLocation, Image image) : this(kind)
        { this.caption = caption ?? ""; Width = width; this.enabled = enabled; this.visible = visible; IsLeft = isLeft; Image = image; }
        public EditorButton(ButtonPredefines kind, string caption) : this(kind) { this.caption = caption ?? ""; }
        public ButtonPredefines Kind { get => kind; set { kind = value; Raise(); } }
        public string Caption { get => caption; set { caption = value ?? ""; Raise(); } }
        public bool Visible { get => visible; set { visible = value; Raise(); } }
        public bool Enabled { get => enabled; set { enabled = value; Raise(); } }
        public bool IsLeft { get; set; }
        public int Width { get; set; } = -1;
        public Image Image { get; set; }
        public object Tag { get; set; }
        public string ToolTip { get; set; } = "";
        public bool IsDefaultButton { get; set; }
        public DevExpress.Utils.AppearanceObject Appearance { get; } = new DevExpress.Utils.AppearanceObject();
        public EditorButtonImageOptions ImageOptions { get; } = new EditorButtonImageOptions();
        public int Index { get; internal set; } = -1;
        /// <summary>True for the drop-down arrow a combo box draws itself.</summary>
        internal bool IsDropDownArrow => kind == ButtonPredefines.Combo || kind == ButtonPredefines.DropDown;
        /// <summary>
        /// Gives the text the stub draws on the button face, where DevExpress draws each kind's
        /// glyph as an image. A non-empty caption replaces the glyph for every kind. With no
        /// caption, each kind maps to one character or word: Delete, Close and Clear share one
        /// mark, and Up, Down, Left and Right share theirs with the matching spin kinds. Glyph,
        /// Default, Separator and any other kind with no case of its own get "...", the same as
        /// Ellipsis.
        /// </summary>
        internal string GlyphText
        {
            get
            {
                if (caption.Length > 0) return caption;
                switch (kind)
                {
                    case ButtonPredefines.Ellipsis: return "...";
                    case ButtonPredefines.Delete: case ButtonPredefines.Close: case ButtonPredefines.Clear: return "\u00D7";
                    case ButtonPredefines.Plus: return "+";
                    case ButtonPredefines.Minus: return "-";
                    case ButtonPredefines.OK: return "OK";
                    case ButtonPredefines.Up: case ButtonPredefines.SpinUp: return "\u25B2";
                    case ButtonPredefines.Down: case ButtonPredefines.SpinDown: case ButtonPredefines.Combo: case ButtonPredefines.DropDown: return "\u25BC";
                    case ButtonPredefines.Left: case ButtonPredefines.SpinLeft: return "\u25C0";
                    case ButtonPredefines.Right: case ButtonPredefines.SpinRight: return "\u25B6";
                    case ButtonPredefines.Search: return "\u2315";
                    case ButtonPredefines.Undo: return "\u21B6";
                    case ButtonPredefines.Redo: return "\u21B7";
                    default: return "...";
                }
            }
        }
    }
    public class EditorButtonImageOptions
    {
        public Image Image { get; set; }
        public DevExpress.XtraEditors.ImageLocation Location { get; set; }
    }

    public class EditorButtonCollection : CollectionBase
    {
        internal event EventHandler Changed;
        void Raise() { for (int i = 0; i < Count; i++) this[i].Index = i; Changed?.Invoke(this, EventArgs.Empty); }
        public EditorButton this[int index] => (EditorButton)List[index];
        public int Add(EditorButton button) { int i = List.Add(button); button.Changed += (s, e) => Changed?.Invoke(this, EventArgs.Empty); Raise(); return i; }
        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) Add(b); }
        public void Insert(int index, EditorButton button) { List.Insert(index, button); Raise(); }
        public void Remove(EditorButton button) { List.Remove(button); Raise(); }
        public int IndexOf(EditorButton button) => List.IndexOf(button);
        public bool Contains(EditorButton button) => List.Contains(button);
        protected override void OnClearComplete() => Raise();
        public void Assign(EditorButtonCollection other) { Clear(); foreach (EditorButton b in other) Add(b); }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public class ChangingEventArgs : CancelEventArgs
    {
        public ChangingEventArgs(object oldValue, object newValue) { OldValue = oldValue; NewValue = newValue; }
        public object OldValue { get; }
        public object NewValue { get; set; }
    }
    public delegate void ChangingEventHandler(object sender, ChangingEventArgs e);

    public class ConvertEditValueEventArgs : EventArgs
    {
        public ConvertEditValueEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void ConvertEditValueEventHandler(object sender, ConvertEditValueEventArgs e);

    public class CustomDisplayTextEventArgs : EventArgs
    {
        public CustomDisplayTextEventArgs(object value, string displayText) { Value = value; DisplayText = displayText; }
        public object Value { get; }
        public string DisplayText { get; set; }
    }
    public delegate void CustomDisplayTextEventHandler(object sender, CustomDisplayTextEventArgs e);

    public class CloseUpEventArgs : EventArgs
    {
        public CloseUpEventArgs(bool accept) { AcceptValue = accept; }
        public object Value { get; set; }
        public bool AcceptValue { get; set; }
    }
    public delegate void CloseUpEventHandler(object sender, CloseUpEventArgs e);

    /// <summary>Items of a combo box editor (any objects; shown by their text).</summary>
    public class ComboBoxItemCollection : CollectionBase
    {
        int updating;
        internal event EventHandler Changed;
        void Raise() { if (updating == 0) Changed?.Invoke(this, EventArgs.Empty); }
        public object this[int index] { get => List[index]; set { List[index] = value; } }
        public virtual int Add(object item) { int i = List.Add(item); return i; }
        public virtual void AddRange(object[] items) { BeginUpdate(); try { foreach (var i in items) List.Add(i); } finally { EndUpdate(); } }
        public void AddRange(ICollection items) { BeginUpdate(); try { foreach (var i in items) List.Add(i); } finally { EndUpdate(); } }
        public void Insert(int index, object item) => List.Insert(index, item);
        public void Remove(object item) { if (List.Contains(item)) List.Remove(item); }
        public int IndexOf(object item) => List.IndexOf(item);
        public bool Contains(object item) => List.Contains(item);
        public void BeginUpdate() => updating++;
        public void EndUpdate() { if (updating > 0) updating--; Raise(); }
        public void CancelUpdate() { if (updating > 0) updating--; }
        public void Assign(ComboBoxItemCollection other) { BeginUpdate(); try { Clear(); foreach (var i in other) List.Add(i); } finally { EndUpdate(); } }
        public object[] ToArray() { var a = new object[Count]; List.CopyTo(a, 0); return a; }
        protected override void OnInsertComplete(int index, object value) => Raise();
        protected override void OnRemoveComplete(int index, object value) => Raise();
        protected override void OnSetComplete(int index, object oldValue, object newValue) => Raise();
        protected override void OnClearComplete() => Raise();
    }

    /// <summary>An item of an image combo box: text shown, value kept, image index.</summary>
    public class ImageComboBoxItem
    {
        public ImageComboBoxItem() { }
        public ImageComboBoxItem(object value) { Value = value; Description = Convert.ToString(value); }
        public ImageComboBoxItem(string description) { Description = description; Value = description; }
        public ImageComboBoxItem(string description, int imageIndex) : this(description) { ImageIndex = imageIndex; }
        public ImageComboBoxItem(object value, int imageIndex) : this(value) { ImageIndex = imageIndex; }
        public ImageComboBoxItem(string description, object value) { Description = description; Value = value; }
        public ImageComboBoxItem(string description, object value, int imageIndex) { Description = description; Value = value; ImageIndex = imageIndex; }
        public string Description { get; set; } = "";
        public object Value { get; set; }
        public int ImageIndex { get; set; } = -1;
        public object Tag { get; set; }
        public override string ToString() => Description ?? Convert.ToString(Value);
    }

    public class ImageComboBoxItemCollection : ComboBoxItemCollection
    {
        public new ImageComboBoxItem this[int index] { get => (ImageComboBoxItem)base[index]; set => base[index] = value; }
        public override int Add(object item) => base.Add(item is ImageComboBoxItem ? item : new ImageComboBoxItem(item));
        public void AddRange(ImageComboBoxItem[] items) => base.AddRange(items);
        public void Add(string description, object value, int imageIndex) => Add(new ImageComboBoxItem(description, value, imageIndex));
        public ImageComboBoxItem GetItem(object value)
        {
            foreach (ImageComboBoxItem i in this) if (Equals(i.Value, value) || (i.Value != null && value != null && i.Value.ToString() == value.ToString())) return i;
            return null;
        }
        public int IndexOfValue(object value) { var i = GetItem(value); return i == null ? -1 : IndexOf(i); }
        public void AddEnum(Type enumType) { foreach (var v in Enum.GetValues(enumType)) Add(new ImageComboBoxItem(v.ToString(), v)); }
    }

    /// <summary>An item of a list box that carries an image.</summary>
    public class ImageListBoxItem
    {
        public ImageListBoxItem() { }
        public ImageListBoxItem(object value) { Value = value; }
        public ImageListBoxItem(object value, int imageIndex) { Value = value; ImageIndex = imageIndex; }
        public ImageListBoxItem(object value, string description, int imageIndex) { Value = value; Description = description; ImageIndex = imageIndex; }
        public object Value { get; set; }
        public string Description { get; set; }
        public int ImageIndex { get; set; } = -1;
        public Image Image { get; set; }
        public object Tag { get; set; }
        public override string ToString() => !string.IsNullOrEmpty(Description) ? Description : Convert.ToString(Value);
    }
}
