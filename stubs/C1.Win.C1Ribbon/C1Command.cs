// Stand-in for ComponentOne's C1.Win.C1Command commands and context menus (not available here):
// a command holder keeps its commands and raises CommandClick when one is chosen; a context menu
// shows its command links as a Windows Forms context menu at a point of a control.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Command
{
    public class C1Command : Component
    {
        internal C1CommandHolder Holder;

        public string Name { get; set; } = "";

        public string Text { get; set; } = "";

        /// <summary>The shortcut shown beside the text in a menu.</summary>
        public string ShortcutText { get; set; } = "";
    }

    public class C1CommandHolder : Component, ISupportInitialize
    {
        public C1CommandHolder() { Commands = new CommandCollection(this); }

        public CommandCollection Commands { get; }

        /// <summary>The form the commands belong to.</summary>
        public Control Owner { get; set; }

        /// <summary>Raised when any command of the holder is chosen.</summary>
        public event CommandClickEventHandler CommandClick;

        internal void OnCommandClick(C1Command command) =>
            CommandClick?.Invoke(this, new CommandClickEventArgs(command));

        public void BeginInit() { }

        public void EndInit() { }
    }

    public class CommandCollection : Collection<C1Command>
    {
        readonly C1CommandHolder holder;

        internal CommandCollection(C1CommandHolder holder) { this.holder = holder; }

        protected override void InsertItem(int index, C1Command item)
        {
            base.InsertItem(index, item);
            item.Holder = holder;
        }
    }

    /// <summary>A place of a command in a menu.</summary>
    public class C1CommandLink : Component
    {
        public C1Command Command { get; set; }

        /// <summary>Text shown instead of the command's own when not empty.</summary>
        public string Text { get; set; } = "";

        /// <summary>Links show in ascending SortOrder, equal ones in the order they were added.</summary>
        public int SortOrder { get; set; }
    }

    public class C1CommandLinks : Collection<C1CommandLink>
    {
        public void AddRange(C1CommandLink[] links)
        {
            foreach (var link in links) Add(link);
        }
    }

    public class C1ContextMenu : C1Command
    {
        ContextMenuStrip menu;

        public C1CommandLinks CommandLinks { get; } = new C1CommandLinks();

        /// <summary>The colour scheme; stored only.</summary>
        public VisualStyle VisualStyleBase { get; set; }

        /// <summary>Shows the menu at a point given in the control's client coordinates.</summary>
        public void ShowContextMenu(Control control, Point pos)
        {
            if (menu == null) menu = new ContextMenuStrip();
            var old = menu.Items.Cast<ToolStripItem>().ToArray();
            menu.Items.Clear();
            foreach (var item in old) item.Dispose();
            foreach (var link in CommandLinks.Where(l => l.Command != null).OrderBy(l => l.SortOrder))
            {
                var command = link.Command;
                var item = new ToolStripMenuItem(link.Text.Length > 0 ? link.Text : command.Text)
                {
                    ShortcutKeyDisplayString = command.ShortcutText,
                };
                item.Click += (s, e) => (command.Holder ?? Holder)?.OnCommandClick(command);
                menu.Items.Add(item);
            }
            menu.Show(control, pos);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) menu?.Dispose();
            base.Dispose(disposing);
        }
    }

    public class CommandClickEventArgs : EventArgs
    {
        internal CommandClickEventArgs(C1Command command) { Command = command; }

        /// <summary>The command that was chosen.</summary>
        public C1Command Command { get; }
    }

    public delegate void CommandClickEventHandler(object sender, CommandClickEventArgs e);

    public enum VisualStyle
    {
        Office2010Blue,
        Office2007Blue,
        Office2003,
        Windows7,
    }

    public enum TabStyleEnum
    {
        Office2007,
        Office2010,
        VisualStudio,
        OneNote,
    }
}
