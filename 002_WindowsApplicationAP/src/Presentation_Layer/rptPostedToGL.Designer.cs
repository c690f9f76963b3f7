using System.ComponentModel;

namespace WindowsApplication_AP.Presentation_Layer {
    public partial class rptPostedToGL {

        private IContainer components = null;

        protected override void Dispose(bool disposing) {
            if (disposing && (this.components != null)) {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent() {
            this.components = new Container();

            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;

            this.Text = "Cash Receipts Posted To GL";
        }
    }
}
