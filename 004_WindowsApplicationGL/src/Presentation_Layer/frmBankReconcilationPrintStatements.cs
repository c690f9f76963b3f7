using System;
using System.Windows.Forms;
using WindowsApplication_GL.Business_Layer;
using System.IO;
using System.Diagnostics;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmBankReconcilationPrintStatements : Form
    {
        public frmBankReconcilationPrintStatements()
        {
            InitializeComponent();
        }

        //**** To preview all files at a time
        public frmBankReconcilationPrintStatements(string dirName)
        {
            InitializeComponent();

            BankRecPrintStatmentsHandler(dirName);
        }
        //****  Method to preview the files ofter creating the dir just with pdfs
        private void BankRecPrintStatmentsHandler(string bankRecDirName)
        {
            string balPath = VeltaTec.bankRecPath;
            // The statement folders are listed from BankRecTEMP under bankRecPath (which ends
            // with a separator).
            string directoryPath = balPath + "BankRecTEMP/" + bankRecDirName;

            // Every file in the folder is opened, not only PDFs, each with the shell's default
            // program for its type.
            string[] fileList = Directory.GetFiles(directoryPath);

            foreach (string file in fileList)
            {
                Process process = new Process();

                // A file that fails to open shows its message, and the loop goes on to the
                // remaining files.
                try
                {
                    process.StartInfo = new ProcessStartInfo(file) { UseShellExecute = true };
                    process.Start();
                }
                catch (Exception e)
                {
                    MessageBox.Show(e.Message, "Preview PDF - Bank Statement");
                }
            }
        }
    }
}
