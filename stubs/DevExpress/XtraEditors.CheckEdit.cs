// Stands in for the DevExpress WinForms controls (DevExpress.XtraEditors.CheckEdit), built on the
// Windows Forms CheckBox and RadioButton.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using CheckState = DevExpress.XtraEditors.Controls.CheckState;

namespace DevExpress.XtraEditors
{
    /// <summary>A check box. CheckEdits of one parent that share a RadioGroupIndex (0 or more) act as one
    /// radio group: checking one clears the others, and a click cannot clear a checked one.</summary>
    [DefaultEvent("CheckedChanged")]
    public class CheckEdit : BaseEdit
    {
        ButtonBase box;
        bool lastChecked;

        public CheckEdit()
        {
            base.EditValue = false;
            MakeBox();
            Size = new Size(75, 19);
        }

        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemCheckEdit();
        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)base.Properties;

        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;

        bool IsRadioStyle
        {
            get
            {
                var s = Properties.CheckStyle;
                // a radio-group member whose style is Default (or a value this stand-in does not name, as the
                // designers' CType(-1, CheckStyles)) draws a radio glyph
                if (Properties.RadioGroupIndex >= 0 && (s == CheckStyles.Default || !Enum.IsDefined(typeof(CheckStyles), s))) return true;
                return s == CheckStyles.Radio || s == CheckStyles.UseRadioStyle || s == CheckStyles.Radio01 || (s >= CheckStyles.Radio1 && s <= CheckStyles.Radio12);
            }
        }
        bool UsesImages => Properties.CheckStyle == CheckStyles.UserDefined && (Properties.ImageChecked != null || Properties.ImageUnchecked != null);

        void MakeBox()
        {
            bool radio = IsRadioStyle;
            if (box != null && (box is RadioButton) == radio) return;
            box = radio ? (ButtonBase)new RadioButton { AutoCheck = false } : new CheckBox { AutoCheck = false };
            box.UseVisualStyleBackColor = true;
            SetInner(box);
            ShowState();
        }

        protected override void OnPropertiesChanged()
        {
            if (Properties.IsLoading || box == null) return;
            MakeBox();
            box.Text = Properties.Caption;
            bool far = Properties.GlyphAlignment == HorzAlignment.Far;
            var align = far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
            if (box is CheckBox cb)
            {
                cb.CheckAlign = align;
                cb.ThreeState = Properties.AllowGrayed;
                if (UsesImages)
                {
                    cb.Appearance = System.Windows.Forms.Appearance.Button;
                    cb.FlatStyle = FlatStyle.Flat;
                    cb.FlatAppearance.BorderSize = 0;
                    cb.FlatAppearance.CheckedBackColor = Color.Transparent;
                    cb.ImageAlign = align;
                    cb.TextImageRelation = far ? TextImageRelation.TextBeforeImage : TextImageRelation.ImageBeforeText;
                }
                else
                {
                    cb.Appearance = System.Windows.Forms.Appearance.Normal;
                    cb.FlatStyle = FlatStyle.Standard;
                    cb.Image = null;
                }
            }
            else if (box is RadioButton rb) rb.CheckAlign = align;
            box.TextAlign = Properties.Appearance.TextOptions.ToContentAlignment(far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft);
            if (box.TextAlign == ContentAlignment.MiddleRight && !far) box.TextAlign = ContentAlignment.MiddleLeft;
            // Read-only disables the inner box, so the control draws grayed here, unlike
            // DevExpress, where a read-only CheckEdit keeps its normal look.
            box.Enabled = !Properties.ReadOnly;
            base.OnPropertiesChanged();
            ShowState();
        }

        /// <summary>The state the value stands for: ValueChecked, ValueUnchecked, ValueGrayed, else a Boolean.</summary>
        public DevExpress.XtraEditors.Controls.CheckState CheckState
        {
            get
            {
                object v = EditValue;
                if (Equals(v, Properties.ValueChecked)) return CheckState.Checked;
                if (Equals(v, Properties.ValueUnchecked)) return CheckState.Unchecked;
                if (Properties.ValueGrayed != null && Equals(v, Properties.ValueGrayed)) return CheckState.Indeterminate;
                if (v == null) return Properties.AllowGrayed ? CheckState.Indeterminate : CheckState.Unchecked;
                if (Properties.ValueChecked is bool)
                {
                    try { return Convert.ToBoolean(v) ? CheckState.Checked : CheckState.Unchecked; }
                    catch (FormatException) { } catch (InvalidCastException) { }
                }
                return CheckState.Unchecked;
            }
            set
            {
                EditValue = value == CheckState.Checked ? Properties.ValueChecked : value == CheckState.Unchecked ? Properties.ValueUnchecked : Properties.ValueGrayed;
            }
        }

        [Bindable(true)]
        public bool Checked
        {
            get => CheckState == CheckState.Checked;
            set => EditValue = value ? Properties.ValueChecked : Properties.ValueUnchecked;
        }

        /// <summary>The caption (Properties.Caption).</summary>
        public override string Text { get => Properties.Caption; set => Properties.Caption = value; }

        protected override void OnEditValueChanged()
        {
            bool now = Checked;
            ShowState();
            if (now && Properties.RadioGroupIndex >= 0) ClearGroup();
            base.OnEditValueChanged();
            if (now != lastChecked)
            {
                lastChecked = now;
                if (!EventsLocked) OnCheckedChanged(EventArgs.Empty);
            }
        }

        protected virtual void OnCheckedChanged(EventArgs e)
        {
            CheckedChanged?.Invoke(this, e);
            // CheckStateChanged is raised only here, together with CheckedChanged, so it fires
            // only when Checked flips; a change between Unchecked and Indeterminate raises neither
            // event, unlike DevExpress, which raises CheckStateChanged on every change of
            // CheckState.
            CheckStateChanged?.Invoke(this, e);
            Properties.RaiseCheckedChanged(this, e);
        }

        /// <summary>Clears the other CheckEdits of this parent that share this RadioGroupIndex.</summary>
        void ClearGroup()
        {
            if (Parent == null) return;
            foreach (Control c in Parent.Controls)
                if (c != this && c is CheckEdit other && other.Properties.RadioGroupIndex == Properties.RadioGroupIndex && other.Checked)
                    other.Checked = false;
        }

        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            if (Checked && Properties.RadioGroupIndex >= 0) ClearGroup();
        }

        /// <summary>A click toggles the box (a checked radio-group member stays checked).</summary>
        protected override void OnClick(EventArgs e)
        {
            if (!Properties.ReadOnly && Enabled) Toggle();
            base.OnClick(e);
        }

        public void Toggle()
        {
            // the inner RadioButton (AutoCheck off) turns its own look over on a click: a checked member shows its value again
            if (Properties.RadioGroupIndex >= 0) { if (!Checked) Checked = true; else ShowState(); return; }
            if (Properties.AllowGrayed)
            {
                var s = CheckState;
                CheckState = s == CheckState.Unchecked ? CheckState.Checked : s == CheckState.Checked ? CheckState.Indeterminate : CheckState.Unchecked;
            }
            else Checked = !Checked;
            IsModified = true;
        }

        void ShowState()
        {
            if (box == null) return;
            var s = CheckState;
            if (box is CheckBox cb)
            {
                cb.CheckState = s == CheckState.Checked ? System.Windows.Forms.CheckState.Checked : s == CheckState.Indeterminate ? System.Windows.Forms.CheckState.Indeterminate : System.Windows.Forms.CheckState.Unchecked;
                if (UsesImages) cb.Image = s == CheckState.Checked ? (Properties.ImageChecked ?? Properties.ImageUnchecked) : (Properties.ImageUnchecked ?? Properties.ImageChecked);
            }
            else if (box is RadioButton rb) rb.Checked = s == CheckState.Checked;
        }

        protected override void UpdateDisplay() => ShowState();
        public override string DisplayText => Properties.Caption;
    }
}
