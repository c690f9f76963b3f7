// Stand-in for ComponentOne's C1.Win.C1Input C1Button, C1Label, C1CheckBox and C1PictureBox (not
// available here): the Windows Forms Button, Label, CheckBox and PictureBox with the few members the
// parts' forms add (visual style settings kept, C1CheckBox.Value mapped to Checked). C1Button gives
// its DialogResult to a modal form in Windows Forms' order (see OnClick).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public class C1Button : Button, ISupportInitialize
    {
        public VisualStyle VisualStyle { get; set; }

        public VisualStyle VisualStyleBaseStyle { get; set; }

        public void BeginInit() { }

        public void EndInit() { }

        // Mono's store of Form.DialogResult, set without the closing that its setter starts at once.
        static readonly FieldInfo formResult = typeof(Form).GetField("dialog_result", BindingFlags.Instance | BindingFlags.NonPublic);

        /// <summary>Windows Forms gives the form the button's DialogResult before the Click handlers
        /// run, and a modal form closes only if they leave it set (a handler may put None back to keep
        /// the form open). Mono closes the form as soon as the value is given: here the value is
        /// stored first, the handlers run, then the form closes with what they left.</summary>
        protected override void OnClick(EventArgs e)
        {
            Form form = FindForm();
            DialogResult own = DialogResult;
            if (own == DialogResult.None || form == null || !form.Modal || formResult == null)
            {
                base.OnClick(e);
                return;
            }
            formResult.SetValue(form, own);
            DialogResult = DialogResult.None;
            try { base.OnClick(e); }
            finally { DialogResult = own; }
            if (form.DialogResult != DialogResult.None) form.DialogResult = form.DialogResult;
        }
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
