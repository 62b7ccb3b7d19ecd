// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors.Repository: the settings objects
// behind each editor, shared by editors on forms and by bar edit items), built on Windows Forms.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>The settings of an editor. An editor (or a bar edit item) shows them; changing one tells
    /// the editors that show it (PropertiesChanged).</summary>
    public class RepositoryItem : Component, ISupportInitialize
    {
        int updating;
        bool readOnly, autoHeight = true, allowFocused = true, enabled = true;
        string nullText = "";
        BorderStyles borderStyle;

        public RepositoryItem()
        {
            foreach (var a in new[] { Appearance, AppearanceDisabled, AppearanceFocused, AppearanceReadOnly })
                a.Changed += (s, e) => OnPropertiesChanged();
        }

        /// <summary>Raised when a setting changes, so the editors showing this item follow it.</summary>
        public event EventHandler PropertiesChanged;
        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler Enter;
        public event EventHandler Leave;
        public event CustomDisplayTextEventHandler CustomDisplayText;

        protected internal void OnPropertiesChanged() { if (updating == 0) PropertiesChanged?.Invoke(this, EventArgs.Empty); }
        protected internal void RaiseEditValueChanged(object sender, EventArgs e) => EditValueChanged?.Invoke(sender, e);
        protected internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) => EditValueChanging?.Invoke(sender, e);
        protected internal void RaiseClick(object sender, EventArgs e) => Click?.Invoke(sender, e);
        protected internal void RaiseDoubleClick(object sender, EventArgs e) => DoubleClick?.Invoke(sender, e);
        protected internal void RaiseKeyDown(object sender, KeyEventArgs e) => KeyDown?.Invoke(sender, e);
        protected internal void RaiseKeyPress(object sender, KeyPressEventArgs e) => KeyPress?.Invoke(sender, e);
        protected internal void RaiseEnter(object sender, EventArgs e) => Enter?.Invoke(sender, e);
        protected internal void RaiseLeave(object sender, EventArgs e) => Leave?.Invoke(sender, e);

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public bool AutoHeight { get => autoHeight; set { autoHeight = value; OnPropertiesChanged(); } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; OnPropertiesChanged(); } }
        public bool Enabled { get => enabled; set { enabled = value; OnPropertiesChanged(); } }
        public bool AllowFocused { get => allowFocused; set { allowFocused = value; OnPropertiesChanged(); } }
        public string NullText { get => nullText; set { nullText = value ?? ""; OnPropertiesChanged(); } }
        public BorderStyles BorderStyle { get => borderStyle; set { borderStyle = value; OnPropertiesChanged(); } }
        public DefaultBoolean AllowHtmlDraw { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel(null);
        public ContextMenuStrip ContextMenuStrip { get; set; }
        public virtual string EditorTypeName => "BaseEdit";
        public bool IsLoading => updating > 0;

        int initializing;
        /// <summary>True between BeginInit and EndInit (the designer's set-up): the editors raise no events then.</summary>
        public bool IsInitializing => initializing > 0;
        public void BeginInit() { updating++; initializing++; }
        public void EndInit() { if (initializing > 0) initializing--; if (updating > 0) updating--; OnPropertiesChanged(); }
        public void BeginUpdate() => updating++;
        public void EndUpdate() { if (updating > 0) updating--; OnPropertiesChanged(); }
        public void CancelUpdate() { if (updating > 0) updating--; }

        /// <summary>The text an editor of these settings shows for value.</summary>
        public virtual string GetDisplayText(object value)
        {
            string text = value == null || value is DBNull ? NullText : DisplayFormat.GetDisplayText(value);
            if (CustomDisplayText != null)
            {
                var e = new CustomDisplayTextEventArgs(value, text);
                CustomDisplayText(this, e);
                text = e.DisplayText;
            }
            return text;
        }

        /// <summary>A new editor of the kind these settings are for, showing these settings.</summary>
        public virtual BaseEdit CreateEditor()
        {
            var edit = CreateEditorInstance();
            edit.SetRepositoryItem(this);
            return edit;
        }
        protected virtual BaseEdit CreateEditorInstance() => new BaseEdit();

        public virtual void Assign(RepositoryItem item)
        {
            if (item == null) return;
            BeginUpdate();
            try
            {
                readOnly = item.readOnly; autoHeight = item.autoHeight; allowFocused = item.allowFocused; enabled = item.enabled;
                nullText = item.nullText; borderStyle = item.borderStyle; Tag = item.Tag;
                Appearance.Assign(item.Appearance); AppearanceDisabled.Assign(item.AppearanceDisabled);
                AppearanceFocused.Assign(item.AppearanceFocused); AppearanceReadOnly.Assign(item.AppearanceReadOnly);
                EditFormat.Assign(item.EditFormat); DisplayFormat.Assign(item.DisplayFormat);
            }
            finally { EndUpdate(); }
        }
        /// <summary>
        /// In this stub a clone carries only the settings copied by the Assign methods shown here.
        /// A cloned RepositoryItemProgressBar, RepositoryItemCalcEdit or RepositoryItemColorEdit
        /// keeps its own defaults, such as Maximum 100 or Precision 6, instead of the source's
        /// values. DevExpress's Clone copies an item's settings.
        /// </summary>
        public virtual RepositoryItem Clone()
        {
            var r = (RepositoryItem)Activator.CreateInstance(GetType());
            r.Assign(this);
            return r;
        }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength; char passwordChar; CharacterCasing casing; bool useSystemPasswordChar;
        HorzAlignment textAlign;
        public DevExpress.XtraEditors.Mask.MaskProperties Mask { get; } = new DevExpress.XtraEditors.Mask.MaskProperties();
        public DevExpress.XtraEditors.Mask.MaskSettings MaskSettings { get; } = new DevExpress.XtraEditors.Mask.MaskSettings();
        public int MaxLength { get => maxLength; set { maxLength = value; OnPropertiesChanged(); } }
        public char PasswordChar { get => passwordChar; set { passwordChar = value; OnPropertiesChanged(); } }
        public bool UseSystemPasswordChar { get => useSystemPasswordChar; set { useSystemPasswordChar = value; OnPropertiesChanged(); } }
        public CharacterCasing CharacterCasing { get => casing; set { casing = value; OnPropertiesChanged(); } }
        public bool HideSelection { get; set; } = true;
        public bool AutoSelectAllOnFocus { get; set; }
        public DefaultBoolean EditValueChangedFiringMode { get; set; }
        public int EditValueChangedDelay { get; set; }
        public string NullValuePrompt { get; set; } = "";
        public bool NullValuePromptShowForEmptyValue { get; set; }
        public override string EditorTypeName => "TextEdit";
        protected override BaseEdit CreateEditorInstance() => new TextEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemTextEdit t) { maxLength = t.maxLength; passwordChar = t.passwordChar; casing = t.casing; useSystemPasswordChar = t.useSystemPasswordChar; Mask.Assign(t.Mask); }
        }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;
        public RepositoryItemButtonEdit()
        {
            Buttons.Changed += (s, e) => OnPropertiesChanged();
        }
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => textEditStyle; set { textEditStyle = value; OnPropertiesChanged(); } }
        public BorderStyles ButtonsBorderStyle { get; set; }
        public ButtonPredefines ButtonsStyle { get; set; }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        /// <summary>
        /// Both ButtonPressed and ButtonClick are raised in this one call, ButtonPressed first.
        /// This differs from DevExpress, where ButtonPressed fires when the button is pressed and
        /// ButtonClick only after it is released.
        /// </summary>
        protected internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) { ButtonPressed?.Invoke(sender, e); ButtonClick?.Invoke(sender, e); }
        public override string EditorTypeName => "ButtonEdit";
        protected override BaseEdit CreateEditorInstance() => new ButtonEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemButtonEdit b)
            {
                textEditStyle = b.textEditStyle;
                if (b.Buttons != Buttons) { Buttons.Clear(); foreach (EditorButton x in b.Buttons) Buttons.Add(new EditorButton(x.Kind, x.Caption) { Visible = x.Visible, Enabled = x.Enabled, IsLeft = x.IsLeft, Image = x.Image, Tag = x.Tag }); }
            }
        }
    }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public RepositoryItemPopupBase() { AppearanceDropDown.Changed += (s, e) => OnPropertiesChanged(); }
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
        public bool PopupSizeable { get; set; } = true;
        public Size PopupFormSize { get; set; }
        public Size PopupFormMinSize { get; set; }
        public ShowDropDown ShowDropDown { get; set; }
        public bool CloseOnOuterMouseClick { get; set; } = true;
        public PopupBorderStyles PopupBorderStyle { get; set; }
        public DefaultBoolean ShowPopupShadow { get; set; }
        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event EventHandler Closed;
        public event CancelEventHandler QueryPopUp;
        /// <summary>
        /// A QueryPopUp handler that sets Cancel does not stop anything in this stub, because Popup
        /// is raised right after regardless. In DevExpress, cancelling QueryPopUp keeps the
        /// dropdown closed and Popup is not raised.
        /// </summary>
        protected internal void RaisePopup(object sender) { QueryPopUp?.Invoke(sender, new CancelEventArgs()); Popup?.Invoke(sender, EventArgs.Empty); }
        protected internal void RaiseCloseUp(object sender) { CloseUp?.Invoke(sender, new CloseUpEventArgs(true)); Closed?.Invoke(sender, EventArgs.Empty); }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemPopupBase p) AppearanceDropDown.Assign(p.AppearanceDropDown);
        }
    }

    public class RepositoryItemPopupBaseAutoSearchEdit : RepositoryItemPopupBase { }

    public class RepositoryItemComboBox : RepositoryItemPopupBaseAutoSearchEdit
    {
        int dropDownRows = 7;
        public RepositoryItemComboBox() : this(new ComboBoxItemCollection()) { }
        protected RepositoryItemComboBox(ComboBoxItemCollection items)
        {
            ItemsCore = items;
            items.Changed += (s, e) => OnPropertiesChanged();
            AppearanceItemSelected.Changed += (s, e) => OnPropertiesChanged();
        }
        internal ComboBoxItemCollection ItemsCore { get; }
        public ComboBoxItemCollection Items => ItemsCore;
        public int DropDownRows { get => dropDownRows; set { dropDownRows = value; OnPropertiesChanged(); } }
        public int DropDownItemHeight { get; set; }
        public bool Sorted { get; set; }
        public bool CycleOnDblClick { get; set; } = true;
        public bool UseCtrlScroll { get; set; }
        public bool AllowDropDownWhenReadOnly { get; set; }
        public AppearanceObject AppearanceItemSelected { get; } = new AppearanceObject();
        public AppearanceObject AppearanceItemHighlight { get; } = new AppearanceObject();
        public AppearanceObject AppearanceItemDisabled { get; } = new AppearanceObject();
        public HighlightStyle HighlightedItemStyle { get; set; }
        public event EventHandler SelectedIndexChanged;
        public event EventHandler SelectedValueChanged;
        protected internal void RaiseSelectedIndexChanged(object sender, EventArgs e) { SelectedIndexChanged?.Invoke(sender, e); SelectedValueChanged?.Invoke(sender, e); }
        public override string EditorTypeName => "ComboBoxEdit";
        protected override BaseEdit CreateEditorInstance() => new ComboBoxEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemComboBox c)
            {
                dropDownRows = c.dropDownRows; Sorted = c.Sorted;
                if (c.ItemsCore != ItemsCore) ItemsCore.Assign(c.ItemsCore);
            }
        }
    }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        public RepositoryItemImageComboBox() : base(new ImageComboBoxItemCollection()) { }
        public new ImageComboBoxItemCollection Items => (ImageComboBoxItemCollection)ItemsCore;
        public object SmallImages { get; set; }
        public object LargeImages { get; set; }
        public HorzAlignment GlyphAlignment { get; set; }
        public override string EditorTypeName => "ImageComboBoxEdit";
        protected override BaseEdit CreateEditorInstance() => new ImageComboBoxEdit();
        public override string GetDisplayText(object value)
        {
            var i = Items.GetItem(value);
            return i != null ? i.Description : base.GetDisplayText(value);
        }
    }

    public class RepositoryItemFontEdit : RepositoryItemComboBox
    {
        public RepositoryItemFontEdit()
        {
            Items.BeginUpdate();
            try { foreach (var f in FontFamily.Families) Items.Add(f.Name); }
            finally { Items.CancelUpdate(); }
        }
        public bool ShowOnlyRegularStyle { get; set; }
        public int RecentlyUsedItemCount { get; set; }
        public override string EditorTypeName => "FontEdit";
        protected override BaseEdit CreateEditorInstance() => new FontEdit();
    }

    public class RepositoryItemBaseSpinEdit : RepositoryItemButtonEdit
    {
        SpinStyles spinStyle;
        public SpinStyles SpinStyle { get => spinStyle; set { spinStyle = value; OnPropertiesChanged(); } }
        public bool AllowNullInput { get; set; }
    }

    public class RepositoryItemSpinEdit : RepositoryItemBaseSpinEdit
    {
        decimal minValue, maxValue = 0, increment = 1; bool isFloatValue = true;
        public decimal MinValue { get => minValue; set { minValue = value; OnPropertiesChanged(); } }
        public decimal MaxValue { get => maxValue; set { maxValue = value; OnPropertiesChanged(); } }
        public decimal Increment { get => increment; set { increment = value; OnPropertiesChanged(); } }
        public bool IsFloatValue { get => isFloatValue; set { isFloatValue = value; OnPropertiesChanged(); } }
        public override string EditorTypeName => "SpinEdit";
        protected override BaseEdit CreateEditorInstance() => new SpinEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemSpinEdit s) { minValue = s.minValue; maxValue = s.maxValue; increment = s.increment; isFloatValue = s.isFloatValue; SpinStyle = s.SpinStyle; }
        }
    }

    public class RepositoryItemCalcEdit : RepositoryItemPopupBase
    {
        int precision = 6;
        public int Precision { get => precision; set { precision = value; OnPropertiesChanged(); } }
        public bool ShowCloseButton { get; set; }
        public override string EditorTypeName => "CalcEdit";
        protected override BaseEdit CreateEditorInstance() => new CalcEdit();
    }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemDateEdit() { CalendarTimeProperties = new RepositoryItemTimeEdit(); }
        DateTime minValue = DateTime.MinValue, maxValue = DateTime.MinValue;
        public DateTime MinValue { get => minValue; set { minValue = value; OnPropertiesChanged(); } }
        public DateTime MaxValue { get => maxValue; set { maxValue = value; OnPropertiesChanged(); } }
        public RepositoryItemTimeEdit CalendarTimeProperties { get; }
        public DefaultBoolean ShowToday { get; set; }
        public DefaultBoolean ShowClear { get; set; }
        public DevExpress.XtraEditors.Repository.VistaCalendarViewStyle VistaCalendarViewStyle { get; set; }
        public DefaultBoolean VistaDisplayMode { get; set; }
        public override string EditorTypeName => "DateEdit";
        protected override BaseEdit CreateEditorInstance() => new DateEdit();
    }
    public enum VistaCalendarViewStyle { Default = 0, MonthView = 1, YearView = 2, YearsGroupView = 4, CenturyView = 8, All = 15 }

    public class RepositoryItemTimeEdit : RepositoryItemBaseSpinEdit
    {
        /// <summary>
        /// Without a CreateEditorInstance override, CreateEditor here returns a plain BaseEdit
        /// although EditorTypeName says TimeEdit. In DevExpress, CreateEditor gives a TimeEdit.
        /// </summary>
        public override string EditorTypeName => "TimeEdit";
    }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        bool showSystemColors = true, showCustomColors = true, showWebColors = true;
        Color nullColor = Color.Empty;
        public bool ShowSystemColors { get => showSystemColors; set { showSystemColors = value; OnPropertiesChanged(); } }
        public bool ShowCustomColors { get => showCustomColors; set { showCustomColors = value; OnPropertiesChanged(); } }
        public bool ShowWebColors { get => showWebColors; set { showWebColors = value; OnPropertiesChanged(); } }
        public bool ShowColorDialog { get; set; } = true;
        public bool StoreColorAsInteger { get; set; }
        public Color NullColor { get => nullColor; set { nullColor = value; OnPropertiesChanged(); } }
        public HorzAlignment ColorAlignment { get; set; }
        public override string EditorTypeName => "ColorEdit";
        protected override BaseEdit CreateEditorInstance() => new ColorEdit();
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "Check"; CheckStyles checkStyle; int radioGroupIndex = -1;
        bool allowGrayed; HorzAlignment glyphAlignment; Image imageChecked, imageUnchecked;
        public string Caption { get => caption; set { caption = value ?? ""; OnPropertiesChanged(); } }
        public CheckStyles CheckStyle { get => checkStyle; set { checkStyle = value; OnPropertiesChanged(); } }
        /// <summary>CheckEdits of one parent that share a non-negative index act as one radio group.</summary>
        public int RadioGroupIndex { get => radioGroupIndex; set { radioGroupIndex = value; OnPropertiesChanged(); } }
        public bool AllowGrayed { get => allowGrayed; set { allowGrayed = value; OnPropertiesChanged(); } }
        public HorzAlignment GlyphAlignment { get => glyphAlignment; set { glyphAlignment = value; OnPropertiesChanged(); } }
        public HorzAlignment GlyphVAlignment { get; set; }
        public Image ImageChecked { get => imageChecked; set { imageChecked = value; OnPropertiesChanged(); } }
        public Image ImageUnchecked { get => imageUnchecked; set { imageUnchecked = value; OnPropertiesChanged(); } }
        public Image PictureChecked { get => imageChecked; set => ImageChecked = value; }
        public Image PictureUnchecked { get => imageUnchecked; set => ImageUnchecked = value; }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public object ValueGrayed { get; set; }
        public bool FullFocusRect { get; set; }
        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;
        protected internal void RaiseCheckedChanged(object sender, EventArgs e) { CheckedChanged?.Invoke(sender, e); CheckStateChanged?.Invoke(sender, e); }
        public override string EditorTypeName => "CheckEdit";
        protected override BaseEdit CreateEditorInstance() => new CheckEdit();
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemCheckEdit c)
            {
                caption = c.caption; checkStyle = c.checkStyle; radioGroupIndex = c.radioGroupIndex; allowGrayed = c.allowGrayed;
                glyphAlignment = c.glyphAlignment; imageChecked = c.imageChecked; imageUnchecked = c.imageUnchecked;
                ValueChecked = c.ValueChecked; ValueUnchecked = c.ValueUnchecked; ValueGrayed = c.ValueGrayed;
            }
        }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set { sizeMode = value; OnPropertiesChanged(); } }
        public CameraMenuItemVisibility ShowCameraMenuItem { get; set; }
        public bool ShowMenu { get; set; } = true;
        public bool ShowZoomSubMenu { get; set; }
        public DefaultBoolean ShowScrollBars { get; set; }
        public int ZoomPercent { get; set; } = 100;
        public ImageAlignToText PictureAlignment { get; set; }
        public ContentAlignment PictureAlignmentContent { get; set; }
        public override string EditorTypeName => "PictureEdit";
        protected override BaseEdit CreateEditorInstance() => new PictureEdit();
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        int minimum, maximum = 100, step = 10;
        public int Minimum { get => minimum; set { minimum = value; OnPropertiesChanged(); } }
        public int Maximum { get => maximum; set { maximum = value; OnPropertiesChanged(); } }
        public int Step { get => step; set { step = value; OnPropertiesChanged(); } }
        public bool PercentView { get; set; } = true;
        public bool ShowTitle { get; set; }
        public override string EditorTypeName => "ProgressBarControl";
        protected override BaseEdit CreateEditorInstance() => new ProgressBarControl();
    }

    /// <summary>Settings of a search box (a text box with search and clear buttons).</summary>
    public class RepositoryItemSearchControl : RepositoryItemButtonEdit
    {
        public bool ShowSearchButton { get; set; } = true;
        public bool ShowClearButton { get; set; } = true;
        public bool ShowMRUButton { get; set; }
        public int FindDelay { get; set; } = 1000;
        public override string EditorTypeName => "SearchControl";
        protected override BaseEdit CreateEditorInstance() => new SearchControl();
    }
    public class SearchButton : EditorButton { public SearchButton() : base(ButtonPredefines.Search) { } }
    public class ClearButton : EditorButton { public ClearButton() : base(ButtonPredefines.Clear) { } }

    /// <summary>The repository items of a container (e.g. a bar manager).</summary>
    public class RepositoryItemCollection : CollectionBase
    {
        public RepositoryItem this[int index] => (RepositoryItem)List[index];
        public RepositoryItem this[string name] { get { foreach (RepositoryItem r in List) if (r.Name == name) return r; return null; } }
        public int Add(RepositoryItem item) => List.Contains(item) ? List.IndexOf(item) : List.Add(item);
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(RepositoryItem item) { if (List.Contains(item)) List.Remove(item); }
        public bool Contains(RepositoryItem item) => List.Contains(item);
        public int IndexOf(RepositoryItem item) => List.IndexOf(item);
    }
}
