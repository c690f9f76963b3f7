// Stand-in for ComponentOne's C1.Win.C1Ribbon.C1Ribbon and C1StatusBar (not available here): the
// ribbon docks at the top of its form and shows, on one tool strip line, the application button,
// the quick-access items, one button per tab and the configuration items; below it the selected
// tab's groups as tool strips with a caption. The status bar docks at the bottom and shows its
// left and right pane items. Clicking an item raises its Click.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Ribbon
{
    public class C1Ribbon : Control, ISupportInitialize, IRibbonHost
    {
        readonly ToolStrip header;
        readonly Panel body;
        readonly HashSet<RibbonItem> shown = new HashSet<RibbonItem>();
        readonly Dictionary<RibbonTab, FlowLayoutPanel> pages = new Dictionary<RibbonTab, FlowLayoutPanel>();
        RibbonTab selectedTab;
        RibbonQat qat;
        RibbonConfigToolBar configToolBar;
        RibbonApplicationMenu applicationMenu;
        bool initializing, minimized;
        int expandedHeight;

        public C1Ribbon()
        {
            Tabs = new RibbonTabCollection(this);
            QatItemsHolder = new RibbonItemCollection(null, true);
            header = new ToolStrip
            {
                Dock = DockStyle.Top,
                GripStyle = ToolStripGripStyle.Hidden,
                RenderMode = ToolStripRenderMode.System,
                CanOverflow = false,
            };
            body = new Panel { Dock = DockStyle.Fill };
            Controls.Add(body);
            Controls.Add(header);
            Dock = DockStyle.Top;
            Height = 152;
        }

        public RibbonTabCollection Tabs { get; }

        /// <summary>The items the user may put on the quick-access bar; stored only.</summary>
        public RibbonItemCollection QatItemsHolder { get; }

        public RibbonQat QatHolder
        {
            get => qat;
            set { qat = value; Adopt(value); }
        }

        public RibbonConfigToolBar ConfigToolBarHolder
        {
            get => configToolBar;
            set { configToolBar = value; Adopt(value); }
        }

        public RibbonApplicationMenu ApplicationMenuHolder
        {
            get => applicationMenu;
            set { applicationMenu = value; Adopt(value); }
        }

        /// <summary>Form width below which a real ribbon hides itself; stored only.</summary>
        public int MinimumWidth { get; set; }

        /// <summary>Form height below which a real ribbon hides itself; stored only.</summary>
        public int MinimumHeight { get; set; }

        public bool RestrictedGroupSizing { get; set; }

        /// <summary>Whether the user may collapse the ribbon; stored only (only code collapses it here).</summary>
        public bool AllowMinimize { get; set; } = true;

        /// <summary>When set, only the top line shows; the groups are hidden.</summary>
        public bool Minimized
        {
            get => minimized;
            set
            {
                if (minimized == value) return;
                minimized = value;
                if (value)
                {
                    expandedHeight = Height;
                    Height = header.Height;
                }
                else if (expandedHeight > 0) Height = expandedHeight;
                body.Visible = !value;
            }
        }

        /// <summary>Raised after any item of the ribbon is clicked.</summary>
        public event RibbonEventHandler RibbonEvent;

        public void BeginInit() => initializing = true;

        public void EndInit()
        {
            initializing = false;
            Rebuild();
        }

        void Adopt(RibbonItem item)
        {
            if (item != null) item.Host = this;
            StructureChanged();
        }

        void IRibbonHost.ItemClicked(RibbonItem item) => RibbonEvent?.Invoke(this, new RibbonEventArgs());

        void IRibbonHost.StructureChanged() => StructureChanged();

        void StructureChanged()
        {
            if (!initializing) Rebuild();
        }

        void Rebuild()
        {
            SuspendLayout();
            foreach (var item in shown) item.ClearViews();
            shown.Clear();
            var oldItems = header.Items.Cast<ToolStripItem>().ToArray();
            header.Items.Clear();
            foreach (var t in oldItems) t.Dispose();
            foreach (var c in body.Controls.Cast<Control>().ToArray()) c.Dispose();
            pages.Clear();

            if (applicationMenu != null) header.Items.AddRange(applicationMenu.CreateViews(Place.Bar, shown));
            if (qat != null && qat.Visible) header.Items.AddRange(RibbonItem.ViewsOf(qat.ItemLinks, Place.Bar, shown).ToArray());
            foreach (var tab in Tabs)
            {
                var button = new ToolStripButton();
                button.Click += (s, e) => SelectTab(tab);
                tab.Register(button, Place.Bar, shown);
                header.Items.Add(button);

                var page = new GroupsPanel { Dock = DockStyle.Fill, Visible = false };
                foreach (var group in tab.Groups) page.Controls.Add(group.CreatePanel(shown));
                pages[tab] = page;
                body.Controls.Add(page);
            }
            if (configToolBar != null)
            {
                var views = RibbonItem.ViewsOf(configToolBar.Items, Place.Bar, shown);
                views.Reverse();
                foreach (var v in views)
                {
                    v.Alignment = ToolStripItemAlignment.Right;
                    header.Items.Add(v);
                }
            }
            ShowTab(selectedTab != null && pages.ContainsKey(selectedTab) && selectedTab.Visible
                ? selectedTab
                : Tabs.FirstOrDefault(t => t.Visible));
            ResumeLayout(true);
        }

        /// <summary>Makes a tab the selected one and raises its Select event when it changes.</summary>
        void SelectTab(RibbonTab tab)
        {
            if (tab == selectedTab) return;
            ShowTab(tab);
            tab.OnSelect();
        }

        void ShowTab(RibbonTab tab)
        {
            selectedTab = tab;
            foreach (var pair in pages)
            {
                pair.Value.Visible = pair.Key == tab;
                foreach (var view in pair.Key.Views)
                    if (view is ToolStripButton b) b.Checked = pair.Key == tab;
            }
        }

        /// <summary>The groups of one tab side by side, each as high as the ribbon body.</summary>
        sealed class GroupsPanel : FlowLayoutPanel
        {
            public GroupsPanel()
            {
                WrapContents = false;
                AutoScroll = true;
            }

            protected override void OnControlAdded(ControlEventArgs e)
            {
                base.OnControlAdded(e);
                FitHeights();
            }

            protected override void OnClientSizeChanged(EventArgs e)
            {
                FitHeights();
                base.OnClientSizeChanged(e);
            }

            void FitHeights()
            {
                foreach (Control c in Controls)
                    c.Height = Math.Max(40, ClientSize.Height - c.Margin.Vertical);
            }
        }
    }

    public class C1StatusBar : Control, ISupportInitialize, IRibbonHost
    {
        readonly ToolStrip strip;
        readonly HashSet<RibbonItem> shown = new HashSet<RibbonItem>();
        bool initializing;

        public C1StatusBar()
        {
            LeftPaneItems = new RibbonItemCollection(this, false);
            RightPaneItems = new RibbonItemCollection(this, false);
            strip = new ToolStrip
            {
                Dock = DockStyle.Fill,
                GripStyle = ToolStripGripStyle.Hidden,
                Renderer = FlatRenderer.Instance,
                CanOverflow = false,
            };
            Controls.Add(strip);
            Dock = DockStyle.Bottom;
            Height = 23;
        }

        public RibbonItemCollection LeftPaneItems { get; }

        public RibbonItemCollection RightPaneItems { get; }

        public void BeginInit() => initializing = true;

        public void EndInit()
        {
            initializing = false;
            Rebuild();
        }

        void IRibbonHost.StructureChanged()
        {
            if (!initializing) Rebuild();
        }

        void IRibbonHost.ItemClicked(RibbonItem item) { }

        void Rebuild()
        {
            foreach (var item in shown) item.ClearViews();
            shown.Clear();
            var oldItems = strip.Items.Cast<ToolStripItem>().ToArray();
            strip.Items.Clear();
            foreach (var t in oldItems) t.Dispose();
            strip.Items.AddRange(RibbonItem.ViewsOf(LeftPaneItems, Place.Bar, shown).ToArray());
            var right = RibbonItem.ViewsOf(RightPaneItems, Place.Bar, shown);
            right.Reverse();
            foreach (var v in right)
            {
                v.Alignment = ToolStripItemAlignment.Right;
                strip.Items.Add(v);
            }
        }
    }
}
