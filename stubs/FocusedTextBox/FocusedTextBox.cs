// Stand-in for the FocusedTextBox control (FocusedTextBox.FocusedTextBox): a Windows Forms TextBox whose properties do
// what their names say - colours for focus and for an empty mandatory box, Enter moving to the next control, filters
// of what may be typed, and select-all on focus.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace FocusedTextBox
{
    public class FocusedTextBox : TextBox
    {
        private Color _plainBack = Color.Empty;
        private Color _shownBack = Color.Empty;
        private Color _plainFore = Color.Empty;
        private bool _distinct;
        private bool _selectOnMouseUp;
        private bool _mandatory;
        private Color _mandatoryColor = Color.Empty;
        private string _startValue;
        private Color _distinctiveColor = Color.Empty;

        public FocusedTextBox() { }

        public FocusedTextBox(IContainer container) : this()
        {
            container?.Add(this);
        }

        // An empty box with Mandatory set shows MandatoryColor as its back colour.
        [DefaultValue(false)]
        public bool Mandatory { get => _mandatory; set { _mandatory = value; ShowColours(); } }

        public Color MandatoryColor { get => _mandatoryColor; set { _mandatoryColor = value; ShowColours(); } }

        // Back colour while the box has the focus.
        public Color EnterFocusColor { get; set; } = Color.Empty;

        // Enter moves the focus to the next control instead of going into the text.
        [DefaultValue(false)]
        public bool EnterKey { get; set; }

        // Only a number may be typed: digits, and a decimal point, a leading minus sign and fraction marks as allowed below.
        [DefaultValue(false)]
        public bool NumericOnly { get; set; }

        [DefaultValue(true)]
        public bool AllowDecimalPoint { get; set; } = true;

        [DefaultValue(true)]
        public bool AllowNegative { get; set; } = true;

        // "/" and a space, as in 1 1/2; off unless a form asks for it.
        [DefaultValue(false)]
        public bool AllowFraction { get; set; }

        // Ctrl+V, Shift+Insert and the context menu paste.
        [DefaultValue(true)]
        public bool AllowPaste { get; set; } = true;

        // Only letters, digits, spaces, "-" and "_" may be typed (no punctuation or symbols).
        [DefaultValue(false)]
        public bool CharacterOnly { get; set; }

        // A typed apostrophe becomes a typographic one (U+2019), so the text never breaks a quoted SQL string.
        [DefaultValue(false)]
        public bool ReplaceApostrophe { get; set; }

        // A typed character that a file name cannot hold (\ / : * ? " < > |) becomes "_".
        [DefaultValue(false)]
        public bool ReplaceChar { get; set; }

        // A typed period becomes "_".
        [DefaultValue(false)]
        public bool ReplacePeriod { get; set; }

        // The whole text is selected when the box gets the focus.
        [DefaultValue(false)]
        public bool SelectAllText { get; set; }

        // The value the box started with; while the text differs from it the text shows in DistinctiveColor.
        [DefaultValue(null)]
        public string StartValue { get => _startValue; set { _startValue = value; ShowStartValueDifference(); } }

        public Color DistinctiveColor { get => _distinctiveColor; set { _distinctiveColor = value; ShowStartValueDifference(); } }

        public override Color BackColor
        {
            get => base.BackColor;
            set { _plainBack = value; ShowColours(); }
        }

        private void ShowColours()
        {
            Color c = _plainBack;
            if (Focused && EnterFocusColor != Color.Empty) c = EnterFocusColor;
            else if (_mandatory && TextLength == 0 && _mandatoryColor != Color.Empty) c = _mandatoryColor;
            if (c == _shownBack) return;
            _shownBack = c;
            base.BackColor = c;
        }

        private void ShowStartValueDifference()
        {
            bool differs = _startValue != null && _distinctiveColor != Color.Empty && Text != _startValue;
            if (differs && !_distinct)
            {
                _plainFore = ForeColor;
                _distinct = true;
                ForeColor = _distinctiveColor;
            }
            else if (!differs && _distinct)
            {
                _distinct = false;
                ForeColor = _plainFore;
            }
        }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
            ShowColours();
            if (SelectAllText)
            {
                SelectAll();
                _selectOnMouseUp = MouseButtons != MouseButtons.None;
            }
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            ShowColours();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (_selectOnMouseUp && SelectionLength == 0) SelectAll();
            _selectOnMouseUp = false;
        }

        protected override void OnLeave(EventArgs e)
        {
            base.OnLeave(e);
            ShowColours();
        }

        protected override void OnLostFocus(EventArgs e)
        {
            base.OnLostFocus(e);
            ShowColours();
        }

        protected override void OnTextChanged(EventArgs e)
        {
            ShowColours();
            ShowStartValueDifference();
            base.OnTextChanged(e);
        }

        private bool EnterMoves => EnterKey && !(Multiline && AcceptsReturn);

        protected override bool IsInputKey(Keys keyData)
        {
            if (keyData == Keys.Enter && EnterMoves) return true;
            return base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (!e.Handled && e.KeyCode == Keys.Enter && !e.Control && !e.Alt && EnterMoves)
            {
                e.Handled = true;
                e.SuppressKeyPress = true;
                Control host = FindForm() ?? (Control)Parent;
                host?.SelectNextControl(this, !e.Shift, true, true, true);
            }
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (!AllowPaste && (keyData == (Keys.Control | Keys.V) || keyData == (Keys.Shift | Keys.Insert))) return true;
            return base.ProcessCmdKey(ref msg, keyData);
        }

        protected override void WndProc(ref Message m)
        {
            const int WM_PASTE = 0x0302;
            if (m.Msg == WM_PASTE && !AllowPaste) return;
            base.WndProc(ref m);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            char ch = e.KeyChar;
            if (ch == '\r' && EnterMoves)
            {
                e.Handled = true;
                return;
            }
            if (!char.IsControl(ch))
            {
                if (ReplaceApostrophe && ch == '\'') ch = '\u2019';
                if (ReplaceChar && "\\/:*?\"<>|".IndexOf(ch) >= 0) ch = '_';
                if (ReplacePeriod && ch == '.') ch = '_';
                if ((NumericOnly && !NumericAllowed(ch)) || (CharacterOnly && !(char.IsLetterOrDigit(ch) || ch == ' ' || ch == '-' || ch == '_')))
                {
                    e.Handled = true;
                    return;
                }
                e.KeyChar = ch;
            }
            base.OnKeyPress(e);
        }

        private bool NumericAllowed(char ch)
        {
            if (char.IsDigit(ch)) return true;
            string point = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
            if (AllowDecimalPoint && point.IndexOf(ch) >= 0) return !Text.Remove(SelectionStart, SelectionLength).Contains(point);
            if (AllowNegative && ch == '-') return SelectionStart == 0 && !Text.Remove(SelectionStart, SelectionLength).Contains("-");
            if (AllowFraction && (ch == '/' || ch == ' ')) return true;
            return false;
        }
    }
}
