// Stand-in for ComponentOne's C1.Win.C1Input.C1DateEdit and DropDownCalendar (not available here): a
// date box whose Value is a DateTime (DBNull when empty) that drops down a MonthCalendar to pick the
// date from. Written from the parts' callers.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public class C1DateEdit : C1DropDownControl
    {
        readonly CalendarPart calendar = new CalendarPart();

        public C1DateEdit()
        {
            Calendar = new DropDownCalendar(calendar);
            calendar.DateSelected += (s, e) => Pick(e.Start);
        }

        internal override Type DefaultDataType { get { return typeof(DateTime); } }

        internal override Control DropDownPart { get { return calendar; } }

        /// <summary>Settings of the drop-down calendar.</summary>
        public DropDownCalendar Calendar { get; }

        public bool WrapDateTimeFields { get; set; } = true;

        public TimeSpan GMTOffset { get; set; }

        public bool CurrentTimeZone { get; set; } = true;

        internal override void PrepareDropDown()
        {
            DateTime shown = Value is DateTime ? (DateTime)Value : DateTime.Today;
            if (shown < calendar.MinDate || shown > calendar.MaxDate)
                shown = DateTime.Today;
            calendar.SetDate(shown);
            calendar.Size = calendar.PreferredSize;
        }

        internal override bool DropDownKey(Keys key)
        {
            DateTime d = calendar.SelectionStart;
            switch (key)
            {
                case Keys.Left: d = d.AddDays(-1); break;
                case Keys.Right: d = d.AddDays(1); break;
                case Keys.Up: d = d.AddDays(-7); break;
                case Keys.Down: d = d.AddDays(7); break;
                case Keys.PageUp: d = d.AddMonths(-1); break;
                case Keys.PageDown: d = d.AddMonths(1); break;
                case Keys.Enter: Pick(d); return true;
                default: return false;
            }
            calendar.SetDate(d);
            return true;
        }

        internal override void Step(int delta)
        {
            if (!ReadOnly)
                Value = (Value is DateTime ? (DateTime)Value : DateTime.Today).AddDays(delta);
        }

        /// <summary>The date picked in the calendar becomes Value; the calendar closes.</summary>
        void Pick(DateTime date)
        {
            if (!DroppedDown)
                return;
            DropDownOverlay.Hide(calendar);
            Value = date.Date;
            SelectAll();
            OnDropDownClosed(new DropDownClosedEventArgs(true));
        }

        /// <summary>The calendar part: it never takes the focus from the date box.</summary>
        sealed class CalendarPart : MonthCalendar
        {
            public CalendarPart()
            {
                SetStyle(ControlStyles.Selectable, false);
                TabStop = false;
                MaxSelectionCount = 1;
                Visible = false;
            }
        }
    }

    /// <summary>Settings of a C1DateEdit's drop-down calendar.</summary>
    public class DropDownCalendar
    {
        readonly MonthCalendar calendar;

        internal DropDownCalendar(MonthCalendar calendar) { this.calendar = calendar; }

        public Font Font
        {
            get { return calendar.Font; }
            set { calendar.Font = value; }
        }

        /// <summary>Letters of the day names shown (kept; the calendar shows its own).</summary>
        public int DayNameLength { get; set; }

        public VisualStyle VisualStyle { get; set; }

        public VisualStyle VisualStyleBaseStyle { get; set; }
    }
}
