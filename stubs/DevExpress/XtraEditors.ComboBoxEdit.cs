// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors combo box editors: ComboBoxEdit,
// ImageComboBoxEdit, FontEdit), built on the Windows Forms ComboBox.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>A drop-down list of Properties.Items. With TextEditStyle DisableTextEditor or HideTextEditor
    /// the user can only pick an item; with Standard he may also type. The code may show any value.</summary>
    [DefaultEvent("SelectedIndexChanged")]
    public class ComboBoxEdit : PopupBaseEdit
    {
        protected ComboBox combo;
        bool itemsDirty = true;
        int lastIndex = -1;

        public ComboBoxEdit()
        {
            combo = (ComboBox)inner;
            combo.SelectedIndexChanged += OnComboSelected;
            combo.TextChanged += OnComboText;
            combo.KeyPress += (s, e) => { if (IsPickOnly || Properties.ReadOnly) e.Handled = true; };
            combo.KeyDown += OnComboKeyDown;
            combo.MouseDown += (s, e) => { EnsureItems(); if (IsPickOnly && !Properties.ReadOnly && e.Button == MouseButtons.Left && !combo.DroppedDown) combo.DroppedDown = true; };
            combo.Enter += (s, e) => EnsureItems();
            combo.DropDown += (s, e) => { EnsureItems(); if (Properties.ReadOnly && !Properties.AllowDropDownWhenReadOnly) combo.DroppedDown = false; else RaisePopup(); };
            combo.DropDownClosed += (s, e) => RaiseCloseUp();
            combo.HandleCreated += (s, e) => EnsureItems();
            combo.DrawItem += OnDrawItem;
            combo.Leave += (s, e) => { if (!IsPickOnly) UpdateDisplay(); };
        }

        protected override Control CreateHostedControl() => new ComboBox { DropDownStyle = ComboBoxStyle.DropDown, IntegralHeight = false, FlatStyle = FlatStyle.Standard };
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemComboBox();
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)base.Properties;
        protected override bool ShowsButton(EditorButton b) => b.Visible && !b.IsDropDownArrow;

        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;

        /// <summary>
        /// HideTextEditor is treated the same as DisableTextEditor here: the text stays visible and
        /// cannot be typed into. DevExpress instead hides the text box and shows only the buttons.
        /// </summary>
        bool IsPickOnly => Properties.TextEditStyle != TextEditStyles.Standard;

        /// <summary>The items as the list shows them (ComboBoxItemCollection of Properties).</summary>
        protected ComboBoxItemCollection ItemsCore => Properties.ItemsCore;

        /// <summary>Index in Items of value (-1: not in the list).</summary>
        protected virtual int IndexOfValue(object value)
        {
            if (value == null) return -1;
            int i = ItemsCore.IndexOf(value);
            if (i >= 0) return i;
            if (value is string s)
                for (int k = 0; k < ItemsCore.Count; k++)
                    if (ItemsCore[k] != null && !(ItemsCore[k] is string) && ItemsCore[k].ToString() == s) return k;
            return -1;
        }
        /// <summary>The EditValue that picking item gives.</summary>
        protected virtual object ValueOfItem(object item) => item;

        void EnsureItems()
        {
            if (!itemsDirty) return;
            itemsDirty = false;
            syncing = true;
            try
            {
                combo.BeginUpdate();
                combo.Items.Clear();
                if (ItemsCore.Count > 0) combo.Items.AddRange(ItemsCore.ToArray());
                combo.EndUpdate();
            }
            finally { syncing = false; }
            UpdateDisplay();
        }

        protected override void OnPropertiesChanged()
        {
            if (Properties.IsLoading) return;
            if (combo != null)
            {
                if (!SameItems())
                {
                    itemsDirty = true;
                    if (combo.IsHandleCreated) EnsureItems();
                }
                combo.MaxDropDownItems = Math.Max(1, Math.Min(100, Properties.DropDownRows));
                combo.Sorted = false;
                // A read-only combo without AllowDropDownWhenReadOnly is disabled and draws grayed
                // here, unlike DevExpress, where a read-only editor keeps its normal look.
                combo.Enabled = !Properties.ReadOnly || Properties.AllowDropDownWhenReadOnly;
                combo.DrawMode = UsesImages ? DrawMode.OwnerDrawFixed : DrawMode.Normal;
            }
            base.OnPropertiesChanged();
            if (combo != null && inner is ComboBox) { /* a combo box has no read-only text box */ }
        }

        bool SameItems()
        {
            if (itemsDirty) return false;
            if (combo.Items.Count != ItemsCore.Count) return false;
            for (int i = 0; i < ItemsCore.Count; i++) if (!ReferenceEquals(combo.Items[i], ItemsCore[i]) && !Equals(combo.Items[i], ItemsCore[i])) return false;
            return true;
        }

        protected virtual bool UsesImages => false;
        protected virtual Image ItemImage(int index) => null;

        void OnDrawItem(object sender, DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index < 0 || e.Index >= combo.Items.Count) return;
            var img = ItemImage(e.Index);
            int x = e.Bounds.X + 2;
            if (img != null)
            {
                int h = Math.Min(img.Height, e.Bounds.Height);
                int w = img.Height > 0 ? img.Width * h / img.Height : img.Width;
                e.Graphics.DrawImage(img, new Rectangle(x, e.Bounds.Y + (e.Bounds.Height - h) / 2, w, h));
                x += w + 3;
            }
            TextRenderer.DrawText(e.Graphics, Convert.ToString(combo.Items[e.Index]), e.Font,
                new Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
            e.DrawFocusRectangle();
        }

        void OnComboKeyDown(object sender, KeyEventArgs e)
        {
            EnsureItems();
            if (Properties.ReadOnly && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down || e.KeyCode == Keys.PageUp || e.KeyCode == Keys.PageDown))
            { e.Handled = true; e.SuppressKeyPress = true; return; }
            if ((IsPickOnly || Properties.ReadOnly) && (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back ||
                (e.Control && (e.KeyCode == Keys.V || e.KeyCode == Keys.X)) || (e.Shift && e.KeyCode == Keys.Insert)))
            { e.Handled = true; e.SuppressKeyPress = true; }
        }

        void OnComboSelected(object sender, EventArgs e)
        {
            if (syncing || itemsDirty) return;
            int i = combo.SelectedIndex;
            if (i < 0 || i >= ItemsCore.Count) return;
            SetEditValue(ValueOfItem(ItemsCore[i]), true);
            ShowText();
        }

        void OnComboText(object sender, EventArgs e)
        {
            if (syncing) return;
            int i = combo.SelectedIndex;
            if (i >= 0 && i < combo.Items.Count && combo.Text == Convert.ToString(combo.Items[i])) return;
            if (IsPickOnly) { ShowText(); return; }
            SetEditValue(combo.Text, true);
        }

        protected override void OnEditValueChanged()
        {
            int i = IndexOfValue(EditValue);
            if (i != lastIndex)
            {
                lastIndex = i;
                if (!EventsLocked) OnSelectedIndexChanged(EventArgs.Empty);
            }
            base.OnEditValueChanged();
        }

        protected virtual void OnSelectedIndexChanged(EventArgs e)
        {
            SelectedIndexChanged?.Invoke(this, e);
            SelectedValueChanged?.Invoke(this, e);
            Properties.RaiseSelectedIndexChanged(this, e);
        }

        protected override void UpdateDisplay()
        {
            if (combo == null) return;
            syncing = true;
            try
            {
                int i = IndexOfValue(EditValue);
                if (!itemsDirty && combo.SelectedIndex != i && i < combo.Items.Count) combo.SelectedIndex = i;
            }
            finally { syncing = false; }
            ShowText();
        }

        void ShowText()
        {
            string text = DisplayText;
            if (combo.Text == text) return;
            syncing = true;
            try { combo.Text = text; } finally { syncing = false; }
        }

        /// <summary>Index in Properties.Items of the value shown; setting it shows that item (-1: none).</summary>
        [Browsable(false)]
        public int SelectedIndex
        {
            get => IndexOfValue(EditValue);
            set
            {
                if (value < 0 || value >= ItemsCore.Count) EditValue = null;
                else EditValue = ValueOfItem(ItemsCore[value]);
            }
        }

        [Browsable(false)]
        public virtual object SelectedItem
        {
            get { int i = SelectedIndex; return i >= 0 ? ItemsCore[i] : EditValue; }
            set
            {
                int i = ItemsCore.IndexOf(value);
                EditValue = i >= 0 ? ValueOfItem(ItemsCore[i]) : value;
            }
        }

        public override string DisplayText => EditValue == null ? Properties.NullText : Properties.GetDisplayText(EditValue);
        public override bool IsPopupOpen { get => combo != null && combo.DroppedDown; protected set { } }
        public override void ShowPopup() { EnsureItems(); if (combo != null) combo.DroppedDown = true; }
        public override void ClosePopup() { if (combo != null) combo.DroppedDown = false; }
        public override void SelectAll() => combo?.SelectAll();
    }

    /// <summary>A combo box whose items carry a value, a description and an image.</summary>
    public class ImageComboBoxEdit : ComboBoxEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemImageComboBox();
        public new RepositoryItemImageComboBox Properties => (RepositoryItemImageComboBox)base.Properties;
        protected override int IndexOfValue(object value) => value == null ? -1 : Properties.Items.IndexOfValue(value);
        protected override object ValueOfItem(object item) => item is ImageComboBoxItem i ? i.Value : item;
        protected override bool UsesImages => Properties.SmallImages != null;
        protected override Image ItemImage(int index) => ImageCollection.GetImageListImage(Properties.SmallImages, Properties.Items[index].ImageIndex);
        public override string DisplayText
        {
            get { var i = Properties.Items.GetItem(EditValue); return i != null ? i.Description : (EditValue == null ? Properties.NullText : Convert.ToString(EditValue)); }
        }
        /// <summary>The item whose value is shown (Nothing when none).</summary>
        public override object SelectedItem
        {
            get { int i = SelectedIndex; return i >= 0 ? Properties.Items[i] : null; }
            set { EditValue = value is ImageComboBoxItem i ? i.Value : value; }
        }
    }

    /// <summary>A combo box of the installed font names.</summary>
    public class FontEdit : ComboBoxEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemFontEdit();
        public new RepositoryItemFontEdit Properties => (RepositoryItemFontEdit)base.Properties;
    }
}
