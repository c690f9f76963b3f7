// Stand-in for ComponentOne's C1.Win.C1Input C1Button, C1Label, C1CheckBox and C1PictureBox (not
// available here): the Windows Forms Button, Label, CheckBox and PictureBox with the few members the
// parts' forms add (visual style settings kept, C1CheckBox.Value mapped to Checked).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public class C1Button : Button, ISupportInitialize
    {
        public VisualStyle VisualStyle { get; set; }

        public VisualStyle VisualStyleBaseStyle { get; set; }

        public void BeginInit() { }

        public void EndInit() { }
    }

    public class C1Label : Label, ISupportInitialize
    {
        /// <summary>Kept for the designer; the label shows its Text.</summary>
        public bool TextDetached { get; set; }

        public VisualStyle VisualStyleBaseStyle { get; set; }

        public Color BorderColor { get; set; }

        public void BeginInit() { }

        public void EndInit() { }
    }

    public class C1CheckBox : CheckBox, ISupportInitialize
    {
        /// <summary>The check as a value: true or false; null or DBNull clears it.</summary>
        public object Value
        {
            get { return Checked; }
            set { Checked = value != null && !(value is DBNull) && Convert.ToBoolean(value); }
        }

        public BorderStyle BorderStyle { get; set; }

        public VisualStyle VisualStyleBaseStyle { get; set; }

        public Color BorderColor { get; set; }

        public void BeginInit() { }

        public void EndInit() { }
    }

    public class C1PictureBox : PictureBox
    {
    }
}
