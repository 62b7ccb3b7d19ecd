// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors: the base of every editor and the
// text editors), built on Windows Forms: each editor hosts a Windows Forms control that the user works with.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>Tooltip and look settings common to the DevExpress controls.</summary>
    internal static class ToolTipHelper
    {
        internal static void Apply(Control c, ToolTipController controller, string text, SuperToolTip superTip)
        {
            var ctl = controller ?? ToolTipController.DefaultController;
            ctl.SetToolTip(c, text ?? "");
            if (superTip != null) ctl.SetSuperTip(c, superTip);
        }
    }

    /// <summary>The base of the DevExpress controls that are no Windows Forms control of their own kind.</summary>
    public class BaseControl : Control
    {
        string toolTip = ""; ToolTipController toolTipController; SuperToolTip superTip;
        public BaseControl()
        {
            LookAndFeel = new UserLookAndFeel(this);
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
        }
        public UserLookAndFeel LookAndFeel { get; }
        public string ToolTip { get => toolTip; set { toolTip = value ?? ""; ApplyToolTip(); } }
        /// <summary>
        /// ToolTipTitle, ToolTipIconType and AllowHtmlTextInToolTip are only stored in this stub,
        /// because ApplyToolTip passes on just the text, the controller and the super tip; in
        /// DevExpress the title and icon appear in the tooltip.
        /// </summary>
        public string ToolTipTitle { get; set; } = "";
        public ToolTipIconType ToolTipIconType { get; set; }
        public DefaultBoolean AllowHtmlTextInToolTip { get; set; }
        public ToolTipController ToolTipController { get => toolTipController; set { toolTipController = value; ApplyToolTip(); } }
        public SuperToolTip SuperTip { get => superTip; set { superTip = value; ApplyToolTip(); } }
        protected virtual void ApplyToolTip()
        {
            if (string.IsNullOrEmpty(toolTip) && superTip == null && toolTipController == null) return;
            ToolTipHelper.Apply(this, toolTipController, toolTip, superTip);
            foreach (Control c in Controls) ToolTipHelper.Apply(c, toolTipController, toolTip, superTip);
        }
        public virtual BorderStyles BorderStyle { get; set; }
    }

    /// <summary>The base of the editors: an EditValue shown by a hosted Windows Forms control, settings in
    /// Properties (a RepositoryItem), and the events EditValueChanging/EditValueChanged.</summary>
    [DefaultEvent("EditValueChanged")]
    public class BaseEdit : BaseControl
    {
        RepositoryItem properties;
        object editValue;
        protected Control inner;
        protected bool syncing;
        bool isModified;

        public BaseEdit()
        {
            properties = CreateRepositoryItem();
            properties.PropertiesChanged += OnRepositoryChanged;
            // the hosted control takes the focus and the tab stops; the editor itself is not selectable
            SetStyle(ControlStyles.Selectable, false);
        }

        protected virtual RepositoryItem CreateRepositoryItem() => new RepositoryItem();

        [Browsable(false)]
        public RepositoryItem Properties => properties;
        public virtual string EditorTypeName => properties.EditorTypeName;

        /// <summary>Makes this editor show the settings of item (used for bar edit items and grids).</summary>
        protected internal void SetRepositoryItem(RepositoryItem item)
        {
            if (item == null || item == properties) return;
            if (!properties.GetType().IsInstanceOfType(item)) { properties.Assign(item); return; }
            properties.PropertiesChanged -= OnRepositoryChanged;
            properties = item;
            properties.PropertiesChanged += OnRepositoryChanged;
            OnPropertiesChanged();
        }

        void OnRepositoryChanged(object sender, EventArgs e) => OnPropertiesChanged();

        /// <summary>Brings the hosted control in line with Properties.</summary>
        protected virtual void OnPropertiesChanged()
        {
            if (properties.IsLoading) return;
            ApplyAppearance();
            if (inner is TextBoxBase tb) tb.ReadOnly = properties.ReadOnly;
            UpdateDisplay();
        }

        protected virtual void ApplyAppearance()
        {
            var a = Enabled || !properties.AppearanceDisabled.HasFont ? properties.Appearance : properties.AppearanceDisabled;
            if (a.HasFont && !Equals(Font, a.Font)) Font = a.Font;
            if (a.HasForeColor) ForeColor = a.ForeColor;
            if (a.HasBackColor)
            {
                try { BackColor = a.BackColor; } catch (ArgumentException) { }
                if (inner != null) try { inner.BackColor = a.BackColor; } catch (ArgumentException) { }
            }
            if (inner != null && a.HasForeColor) inner.ForeColor = a.ForeColor;
        }

        /// <summary>Hosts c as the control the user works with and passes its events on as this editor's.</summary>
        protected void SetInner(Control c)
        {
            if (inner != null) { Controls.Remove(inner); inner.Dispose(); }
            inner = c;
            if (c == null) return;
            c.Dock = DockStyle.Fill;
            c.Click += (s, e) => OnClick(e);
            c.DoubleClick += (s, e) => OnDoubleClick(e);
            c.MouseDown += (s, e) => OnMouseDown(Translate(e));
            c.MouseUp += (s, e) => OnMouseUp(Translate(e));
            c.MouseMove += (s, e) => OnMouseMove(Translate(e));
            c.MouseClick += (s, e) => OnMouseClick(Translate(e));
            c.MouseDoubleClick += (s, e) => OnMouseDoubleClick(Translate(e));
            c.MouseEnter += (s, e) => OnMouseEnter(e);
            c.MouseLeave += (s, e) => OnMouseLeave(e);
            c.MouseHover += (s, e) => OnMouseHover(e);
            c.MouseWheel += (s, e) => OnMouseWheel(Translate(e));
            c.KeyDown += (s, e) => { OnKeyDown(e); if (!e.Handled) properties.RaiseKeyDown(this, e); };
            c.KeyUp += (s, e) => OnKeyUp(e);
            c.KeyPress += (s, e) => { OnKeyPress(e); if (!e.Handled) properties.RaiseKeyPress(this, e); };
            c.PreviewKeyDown += (s, e) => OnPreviewKeyDown(e);
            c.GotFocus += (s, e) => base.OnGotFocus(e);
            c.LostFocus += (s, e) => base.OnLostFocus(e);
            c.TabStop = TabStop;
            Controls.Add(c);
            c.BringToFront();
            ApplyToolTip();
        }

        MouseEventArgs Translate(MouseEventArgs e)
        {
            if (inner == null) return e;
            var p = PointToClient(inner.PointToScreen(e.Location));
            return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta);
        }

        protected override void OnTabStopChanged(EventArgs e)
        {
            base.OnTabStopChanged(e);
            if (inner != null) inner.TabStop = TabStop;
        }
        /// <summary>Gives the focus to the hosted control.</summary>
        public new bool Focus() => inner != null && inner.CanFocus ? inner.Focus() : base.Focus();
        public new void Select() { if (inner != null) inner.Select(); else base.Select(); }

        protected override void OnGotFocus(EventArgs e)
        {
            if (inner != null && inner.CanFocus && !inner.Focused) inner.Focus();
            else base.OnGotFocus(e);
        }
        protected override void OnClick(EventArgs e) { base.OnClick(e); properties.RaiseClick(this, e); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); properties.RaiseDoubleClick(this, e); }
        protected override void OnEnter(EventArgs e) { base.OnEnter(e); properties.RaiseEnter(this, e); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); properties.RaiseLeave(this, e); }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); ApplyAppearance(); }

        /// <summary>True when this editor (or the control it hosts) has the focus.</summary>
        public new bool Focused => ContainsFocus;
        public bool EditorContainsFocus => ContainsFocus;
        public bool ReadOnly { get => properties.ReadOnly; set => properties.ReadOnly = value; }
        /// <summary>The bar manager or ribbon whose menus the editor would use (kept only).</summary>
        public object MenuManager { get; set; }
        public bool IsModified { get => isModified; set => isModified = value; }
        public virtual bool IsEditorActive => ContainsFocus;
        public override BorderStyles BorderStyle { get => properties.BorderStyle; set => properties.BorderStyle = value; }

        public event ChangingEventHandler EditValueChanging;
        public event EventHandler EditValueChanged;
        public event EventHandler Modified;
        public event CustomDisplayTextEventHandler CustomDisplayText;

        /// <summary>The edited value.</summary>
        [Bindable(true)]
        public virtual object EditValue
        {
            get => editValue;
            set => SetEditValue(value, false);
        }

        /// <summary>Sets the value: EditValueChanging may cancel, then the display follows and EditValueChanged is raised.</summary>
        protected bool SetEditValue(object value, bool byUser)
        {
            if (value is DBNull) value = null;
            if (Equals(editValue, value)) return false;
            var args = new ChangingEventArgs(editValue, value);
            if (!properties.IsInitializing) OnEditValueChanging(args);
            if (args.Cancel) { UpdateDisplay(); return false; }
            value = args.NewValue;
            editValue = value;
            if (byUser) { isModified = true; Modified?.Invoke(this, EventArgs.Empty); }
            if (!byUser) UpdateDisplay();
            OnEditValueChanged();
            return true;
        }

        protected virtual void OnEditValueChanging(ChangingEventArgs e)
        {
            EditValueChanging?.Invoke(this, e);
            if (!e.Cancel) properties.RaiseEditValueChanging(this, e);
        }
        /// <summary>True while the designer sets the editor up (Properties between BeginInit and EndInit).</summary>
        protected bool EventsLocked => properties.IsInitializing;

        protected virtual void OnEditValueChanged()
        {
            if (EventsLocked) return;
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            properties.RaiseEditValueChanged(this, EventArgs.Empty);
            base.OnTextChanged(EventArgs.Empty);
        }

        /// <summary>Shows the current EditValue in the hosted control.</summary>
        protected virtual void UpdateDisplay() { }

        /// <summary>The text shown for the current value.</summary>
        public virtual string DisplayText
        {
            get
            {
                string text = properties.GetDisplayText(editValue);
                if (CustomDisplayText != null)
                {
                    var e = new CustomDisplayTextEventArgs(editValue, text);
                    CustomDisplayText(this, e);
                    text = e.DisplayText;
                }
                return text;
            }
        }

        [Bindable(true)]
        public override string Text
        {
            get => DisplayText;
            set => EditValue = value;
        }

        public virtual void SelectAll() { if (inner is TextBoxBase tb) tb.SelectAll(); }
        public void Reset() => EditValue = null;
        public virtual void ClosePopup() { }
        public virtual void ShowPopup() { }

        protected override void Dispose(bool disposing)
        {
            if (disposing) properties.PropertiesChanged -= OnRepositoryChanged;
            base.Dispose(disposing);
        }
    }

    /// <summary>A one-line text editor (a TextBox).</summary>
    public class TextEdit : BaseEdit
    {
        protected TextBox textBox;
        public TextEdit()
        {
            var host = CreateHostedControl();
            SetInner(host);
            textBox = host as TextBox;
            if (textBox != null)
            {
                textBox.TextChanged += (s, e) => { if (!syncing) OnUserText(textBox.Text); };
                textBox.KeyPress += OnMaskKeyPress;
                textBox.Leave += (s, e) => { if (!syncing) CommitText(); };
            }
            Size = new Size(100, 20);
        }
        protected virtual Control CreateHostedControl() => new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTextEdit();
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;

        /// <summary>The user typed text: it becomes the EditValue.</summary>
        protected virtual void OnUserText(string text)
        {
            SetEditValue(text, true);
        }
        /// <summary>Focus left after typing: editors that parse their text (spin, calc) take the value now.</summary>
        protected virtual void CommitText() { }

        void OnMaskKeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.Handled || char.IsControl(e.KeyChar) || textBox == null) return;
            var mask = Properties.Mask;
            Properties.MaskSettings.ApplyTo(mask);
            if (mask.MaskType == Mask.MaskType.None) return;
            string t = textBox.Text;
            string next = t.Substring(0, textBox.SelectionStart) + e.KeyChar + t.Substring(textBox.SelectionStart + textBox.SelectionLength);
            if (!mask.IsAcceptable(next)) e.Handled = true;
        }

        protected override void OnPropertiesChanged()
        {
            if (Properties.IsLoading) return;
            if (textBox != null)
            {
                // A MaxLength of 0 or less becomes 32767 here, the TextBox default, so the text
                // stays capped; in DevExpress a MaxLength of 0 means no limit.
                textBox.MaxLength = Properties.MaxLength > 0 ? Properties.MaxLength : 32767;
                textBox.CharacterCasing = Properties.CharacterCasing;
                textBox.PasswordChar = Properties.PasswordChar;
                textBox.UseSystemPasswordChar = Properties.UseSystemPasswordChar;
                textBox.HideSelection = Properties.HideSelection;
                textBox.BorderStyle = Properties.BorderStyle == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle;
                var h = Properties.Appearance.TextOptions.HAlignment;
                textBox.TextAlign = h == HorzAlignment.Center ? HorizontalAlignment.Center : h == HorzAlignment.Far ? HorizontalAlignment.Right : HorizontalAlignment.Left;
            }
            base.OnPropertiesChanged();
        }

        protected override void UpdateDisplay()
        {
            if (textBox == null) return;
            string text = ContainsFocus && EditValue is string s ? s : DisplayText;
            if (textBox.Text == text) return;
            syncing = true;
            try { textBox.Text = text; } finally { syncing = false; }
        }

        public int SelectionStart { get => textBox?.SelectionStart ?? 0; set { if (textBox != null) textBox.SelectionStart = value; } }
        public int SelectionLength { get => textBox?.SelectionLength ?? 0; set { if (textBox != null) textBox.SelectionLength = value; } }
        public string SelectedText { get => textBox?.SelectedText ?? ""; set { if (textBox != null) textBox.SelectedText = value; } }
        public void Select(int start, int length) => textBox?.Select(start, length);
        public void DeselectAll() => textBox?.DeselectAll();
        public void ScrollToCaret() => textBox?.ScrollToCaret();
        public void Copy() => textBox?.Copy();
        public void Cut() => textBox?.Cut();
        public void Paste() => textBox?.Paste();
        public void Undo() => textBox?.Undo();
        public bool CanUndo => textBox?.CanUndo ?? false;
        public int MaxLength { get => Properties.MaxLength; set => Properties.MaxLength = value; }
    }

    /// <summary>A text editor with buttons (EditorButtons) beside the text; a click raises ButtonClick.</summary>
    public class ButtonEdit : TextEdit
    {
        readonly Panel buttonPanel = new Panel { Dock = DockStyle.Right, Width = 0 };
        public ButtonEdit()
        {
            Controls.Add(buttonPanel);
            buttonPanel.SendToBack();
        }
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        /// <summary>Buttons this editor draws itself (a combo box's arrow is drawn by the combo box).</summary>
        protected virtual bool ShowsButton(EditorButton b) => b.Visible;

        protected override void OnPropertiesChanged()
        {
            if (Properties.IsLoading) return;
            base.OnPropertiesChanged();
            RebuildButtons();
            // Any TextEditStyle other than Standard only makes the text box read-only in this
            // stub, while in DevExpress HideTextEditor hides the text part of the editor.
            if (textBox != null) textBox.ReadOnly = Properties.ReadOnly || Properties.TextEditStyle != TextEditStyles.Standard;
        }

        void RebuildButtons()
        {
            buttonPanel.Controls.Clear();
            int w = 0;
            foreach (EditorButton b in Properties.Buttons)
            {
                if (!ShowsButton(b)) continue;
                var btn = new Button
                {
                    Text = b.GlyphText, Image = b.Image ?? b.ImageOptions.Image, Enabled = b.Enabled, Tag = b,
                    Width = b.Width > 0 ? b.Width : Math.Max(18, TextRenderer.MeasureText(b.GlyphText, Font).Width + 6),
                    Dock = DockStyle.Left, FlatStyle = FlatStyle.System, TabStop = false, Font = new Font(Font.FontFamily, Math.Max(6f, Font.Size - 2f))
                };
                btn.Click += (s, e) => PerformButtonClick((EditorButton)((Control)s).Tag);
                buttonPanel.Controls.Add(btn);
                btn.BringToFront();
                w += btn.Width;
            }
            buttonPanel.Width = w;
        }

        /// <summary>Raises ButtonPressed and ButtonClick for button.</summary>
        public virtual void PerformButtonClick(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            ButtonPressed?.Invoke(this, e);
            ButtonClick?.Invoke(this, e);
            Properties.RaiseButtonClick(this, e);
        }
    }

    /// <summary>A button editor with a drop-down (popup) part.</summary>
    public class PopupBaseEdit : ButtonEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPopupBase();
        public new RepositoryItemPopupBase Properties => (RepositoryItemPopupBase)base.Properties;
        public event EventHandler Popup;
        public event CloseUpEventHandler CloseUp;
        public event EventHandler Closed;
        public event CancelEventHandler QueryPopUp;
        public event CancelEventHandler QueryCloseUp;
        public virtual bool IsPopupOpen { get; protected set; }
        protected override bool ShowsButton(EditorButton b) => b.Visible;
        public override void PerformButtonClick(EditorButton button)
        {
            base.PerformButtonClick(button);
            // ShowPopup opens no drop-down window in this stub. It only raises QueryPopUp, Popup
            // and the repository event and sets IsPopupOpen, unlike DevExpress, which shows a
            // popup form.
            if (button.IsDropDownArrow) { if (IsPopupOpen) ClosePopup(); else ShowPopup(); }
        }
        protected void RaisePopup()
        {
            var c = new CancelEventArgs();
            QueryPopUp?.Invoke(this, c);
            if (c.Cancel) return;
            IsPopupOpen = true;
            Popup?.Invoke(this, EventArgs.Empty);
            Properties.RaisePopup(this);
        }
        protected void RaiseCloseUp()
        {
            var c = new CancelEventArgs();
            // QueryCloseUp's Cancel is never read here, so the popup state always closes and
            // CloseUp always reports an accepted value; in DevExpress a cancel in QueryCloseUp
            // keeps the popup open.
            QueryCloseUp?.Invoke(this, c);
            IsPopupOpen = false;
            CloseUp?.Invoke(this, new CloseUpEventArgs(true));
            Closed?.Invoke(this, EventArgs.Empty);
            Properties.RaiseCloseUp(this);
        }
        public override void ShowPopup() => RaisePopup();
        public override void ClosePopup() { if (IsPopupOpen) RaiseCloseUp(); }
    }

    /// <summary>A search box: typing raises EditValueChanged; the clear button empties it.</summary>
    public class SearchControl : ButtonEdit
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemSearchControl();
        public new RepositoryItemSearchControl Properties => (RepositoryItemSearchControl)base.Properties;
        /// <summary>
        /// Client is only kept in this stub, so typing filters nothing; the DevExpress
        /// SearchControl applies its text as a search to the bound client control.
        /// </summary>
        public Control Client { get; set; }
        public override void PerformButtonClick(EditorButton button)
        {
            if (button.Kind == ButtonPredefines.Clear || button.Kind == ButtonPredefines.Delete) EditValue = null;
            base.PerformButtonClick(button);
        }
    }
}
