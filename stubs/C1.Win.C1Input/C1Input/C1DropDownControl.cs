// Stand-in for ComponentOne's C1.Win.C1Input.C1DropDownControl and C1NumericEdit (not available
// here): a C1TextBox with a drop-down button (or up/down buttons) at its right edge that opens a
// drop-down part and raises DropDownClosed when it closes. Written from the parts' callers.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public class C1DropDownControl : C1TextBox
    {
        readonly EditButton button = new EditButton();
        DropDownControlButtonFlags visibleButtons = DropDownControlButtonFlags.DropDown;

        public C1DropDownControl()
        {
            button.Dock = DockStyle.Right;
            button.MouseDown += ButtonMouseDown;
            Controls.Add(button);
        }

        public event DropDownClosedEventHandler DropDownClosed;

        public DropDownControlButtonFlags VisibleButtons
        {
            get { return visibleButtons; }
            set
            {
                visibleButtons = value;
                button.UpDown = (value & DropDownControlButtonFlags.DropDown) == 0;
                button.Visible = value != DropDownControlButtonFlags.None;
                button.Invalidate();
            }
        }

        /// <summary>The part shown when the control drops down (none in this base class).</summary>
        internal virtual Control DropDownPart { get { return null; } }

        internal bool DroppedDown { get { return DropDownPart != null && DropDownPart.Parent != null && DropDownPart.Visible; } }

        internal void OpenDropDown()
        {
            Control part = DropDownPart;
            if (part == null || DroppedDown || ReadOnly || !Enabled)
                return;
            if (!Focused)
                Focus();
            PrepareDropDown();
            DropDownOverlay.Show(this, part, part.Size, false);
        }

        /// <summary>Hides the drop-down part and raises DropDownClosed.</summary>
        internal void CloseDropDown(bool selectionDone)
        {
            if (!DroppedDown)
                return;
            DropDownOverlay.Hide(DropDownPart);
            OnDropDownClosed(new DropDownClosedEventArgs(selectionDone));
        }

        internal virtual void PrepareDropDown() { }

        /// <summary>Steps the value by one for the up/down buttons and keys.</summary>
        internal virtual void Step(int delta)
        {
            if (!IsNumber(DataType) || ReadOnly)
                return;
            decimal n = Value is DBNull ? 0 : Convert.ToDecimal(Value);
            Value = n + delta;
        }

        /// <summary>Keys for the open drop-down part; true when the key was used.</summary>
        internal virtual bool DropDownKey(Keys key) { return false; }

        protected virtual void OnDropDownClosed(DropDownClosedEventArgs e)
        {
            DropDownClosed?.Invoke(this, e);
        }

        void ButtonMouseDown(object sender, MouseEventArgs e)
        {
            OnMouseDown(new MouseEventArgs(e.Button, e.Clicks, e.X + button.Left, e.Y + button.Top, e.Delta));
            if (e.Button != MouseButtons.Left)
                return;
            if (button.UpDown)
            {
                Focus();
                Step(e.Y < button.Height / 2 ? 1 : -1);
            }
            else if (DroppedDown)
                CloseDropDown(false);
            else
                OpenDropDown();
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled)
                return;
            if (DroppedDown)
            {
                if (e.KeyCode == Keys.Escape)
                    CloseDropDown(false);
                else if (!DropDownKey(e.KeyCode))
                    return;
                e.Handled = true;
                e.SuppressKeyPress = true;
            }
            else if (e.KeyCode == Keys.F4 || (e.Alt && e.KeyCode == Keys.Down))
            {
                OpenDropDown();
                e.Handled = true;
            }
            else if ((visibleButtons & DropDownControlButtonFlags.UpDown) != 0 && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down))
            {
                Step(e.KeyCode == Keys.Up ? 1 : -1);
                e.Handled = true;
            }
        }

        protected override void OnLeave(EventArgs e)
        {
            CloseDropDown(false);
            base.OnLeave(e);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            if (!DroppedDown && (visibleButtons & DropDownControlButtonFlags.UpDown) != 0 && Focused)
                Step(e.Delta > 0 ? 1 : -1);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && DropDownPart != null && !DropDownPart.IsDisposed)
            {
                DropDownOverlay.Hide(DropDownPart);
                DropDownPart.Dispose();
            }
            base.Dispose(disposing);
        }
    }

    /// <summary>A number box: a C1DropDownControl whose Value is a decimal by default.</summary>
    public class C1NumericEdit : C1DropDownControl
    {
        public C1NumericEdit()
        {
            VisibleButtons = DropDownControlButtonFlags.UpDown;
            TextAlign = HorizontalAlignment.Right;
        }

        internal override Type DefaultDataType { get { return typeof(decimal); } }
    }
}
