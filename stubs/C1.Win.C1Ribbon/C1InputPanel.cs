// Stand-in for ComponentOne's C1.Win.C1InputPanel.C1InputPanel (not available here): its callers
// use it only as a frame, so it is a Windows Forms panel that draws a border of the given colour
// and thickness.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1InputPanel
{
    public class C1InputPanel : Panel, ISupportInitialize
    {
        int borderThickness = 1;
        Color borderColor = SystemColors.ControlDark;

        public C1InputPanel()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public int BorderThickness
        {
            get => borderThickness;
            set { borderThickness = value; Invalidate(); }
        }

        public Color BorderColor
        {
            get => borderColor;
            set { borderColor = value; Invalidate(); }
        }

        /// <summary>The colour scheme; stored only.</summary>
        public VisualStyle VisualStyle { get; set; }

        public void BeginInit() { }

        public void EndInit() { }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (borderThickness <= 0) return;
            using (var pen = new Pen(borderColor, borderThickness))
            {
                float half = borderThickness / 2f;
                e.Graphics.DrawRectangle(pen, half, half, Width - borderThickness, Height - borderThickness);
            }
        }
    }

    public enum VisualStyle
    {
        Office2007Blue,
    }
}
