// Stand-in for the Adobe Reader ActiveX control AxAcroPDFLib.AxAcroPDF (not available here): a
// panel that names the PDF file it is given and hands the file on to the desktop's default
// viewer (xdg-open, or the shell elsewhere) when one is there; the viewer settings the code
// makes are kept. It never fails for want of a viewer.
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace AxAcroPDFLib
{
    public class AxAcroPDF : Control, ISupportInitialize
    {
        readonly Label note = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter, BackColor = SystemColors.Window };
        readonly Button open = new Button { Text = "Open in viewer", Dock = DockStyle.Bottom, Height = 30, Enabled = false };

        public AxAcroPDF()
        {
            Controls.Add(note);
            Controls.Add(open);
            open.Click += (s, e) => OpenInViewer();
        }

        /// <summary>The control's saved state from resources; any value (or none) is accepted.</summary>
        public AxHost.State OcxState { get; set; }

        public string FileName { get; private set; }
        public bool ShowToolbar { get; private set; } = true;
        public bool ShowScrollbars { get; private set; } = true;
        public string LayoutMode { get; private set; } = "DontCare";
        public string PageMode { get; private set; } = "none";

        /// <summary>Shows the file's name and opens it in the desktop's viewer.</summary>
        public bool LoadFile(string fileName)
        {
            FileName = fileName;
            bool exists = File.Exists(fileName);
            note.Text = (exists ? "PDF document:\n" : "File not found:\n") + fileName;
            open.Enabled = exists;
            return exists && OpenInViewer();
        }

        public void setShowToolbar(bool on) { ShowToolbar = on; }
        public void setShowScrollbars(bool on) { ShowScrollbars = on; }
        public void setLayoutMode(string layoutMode) { LayoutMode = layoutMode; }
        public void setPageMode(string pageMode) { PageMode = pageMode; }

        /// <summary>Prints the file on the default printer where a print command (lp) is there.</summary>
        public void Print()
        {
            if (FileName == null || !File.Exists(FileName)) return;
            Run(Environment.OSVersion.Platform == PlatformID.Unix ? "lp" : null, FileName, "print");
        }

        bool OpenInViewer()
        {
            if (FileName == null || !File.Exists(FileName)) return false;
            return Run(Environment.OSVersion.Platform == PlatformID.Unix ? "xdg-open" : null, FileName, null);
        }

        /// <summary>Starts a command found on the PATH with the file, or the shell's verb for it.</summary>
        static bool Run(string command, string file, string verb)
        {
            try
            {
                if (command == null)
                {
                    Process.Start(new ProcessStartInfo(file) { UseShellExecute = true, Verb = verb ?? "" });
                    return true;
                }
                foreach (string dir in (Environment.GetEnvironmentVariable("PATH") ?? "").Split(Path.PathSeparator))
                {
                    string path = Path.Combine(dir, command);
                    if (!File.Exists(path)) continue;
                    Process.Start(new ProcessStartInfo(path, "\"" + file + "\"") { UseShellExecute = false });
                    return true;
                }
            }
            catch (Exception) { }
            return false;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
