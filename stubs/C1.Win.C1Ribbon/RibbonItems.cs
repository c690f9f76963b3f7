// Stand-in for ComponentOne's C1.Win.C1Ribbon ribbon items (not available here): buttons, menus,
// groups, tabs, labels, combo and numeric boxes that hold their state and show it through the
// Windows Forms tool strip items the ribbon or status bar makes for them; a click raises Click.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1Ribbon
{
    /// <summary>Where a view of an item goes: a ribbon group, a one-line bar, or a drop-down menu.</summary>
    internal enum Place { Group, Bar, Menu }

    /// <summary>A control that shows ribbon items and rebuilds its views when their structure changes.</summary>
    internal interface IRibbonHost
    {
        void StructureChanged();
        void ItemClicked(RibbonItem item);
    }

    /// <summary>Draws tool strips without their border line.</summary>
    internal sealed class FlatRenderer : ToolStripSystemRenderer
    {
        internal static readonly FlatRenderer Instance = new FlatRenderer();

        protected override void OnRenderToolStripBorder(ToolStripRenderEventArgs e) { }
    }

    public abstract class RibbonItem : Component
    {
        string text = "";
        bool enabled = true;
        bool visible = true;
        Image largeImage, smallImage;
        string toolTip = "";
        TextImageRelation? textImageRelation;
        readonly List<object> views = new List<object>();

        internal RibbonItem Parent;
        internal IRibbonHost Host;

        public string Name { get; set; } = "";

        public virtual string Text
        {
            get => text;
            set { text = value ?? ""; UpdateViews(); }
        }

        public bool Enabled
        {
            get => enabled;
            set { enabled = value; UpdateViews(); }
        }

        public bool Visible
        {
            get => visible;
            set
            {
                if (visible == value) return;
                visible = value;
                OnVisibleChanged();
            }
        }

        public Image LargeImage
        {
            get => largeImage;
            set { largeImage = value; UpdateViews(); }
        }

        public Image SmallImage
        {
            get => smallImage;
            set { smallImage = value; UpdateViews(); }
        }

        public string ToolTip
        {
            get => toolTip;
            set { toolTip = value ?? ""; UpdateViews(); }
        }

        public TextImageRelation TextImageRelation
        {
            get => textImageRelation ?? TextImageRelation.ImageAboveText;
            set { textImageRelation = value; UpdateViews(); }
        }

        /// <summary>
        /// Stored only: nothing in these classes reads it, so no item ever offers a command to add
        /// it to the quick-access bar. ComponentOne's ribbon uses this setting to decide whether an
        /// item can be added to that bar.
        /// </summary>
        public bool CanBeAddedToQat { get; set; } = true;

        /// <summary>
        /// Stored only: these classes never show key tips. ComponentOne's ribbon shows this letter
        /// over the item when the user presses Alt.
        /// </summary>
        public string KeyTip { get; set; } = "";

        public event EventHandler Click;

        internal void PerformClick()
        {
            Click?.Invoke(this, EventArgs.Empty);
            FindHost()?.ItemClicked(this);
        }

        internal IRibbonHost FindHost()
        {
            for (var i = this; i != null; i = i.Parent)
                if (i.Host != null) return i.Host;
            return null;
        }

        internal void StructureChanged() => FindHost()?.StructureChanged();

        /// <summary>Called when the item's own Items change.</summary>
        internal virtual void OnItemsChanged() => StructureChanged();

        internal virtual void OnVisibleChanged() => UpdateViews();

        /// <summary>Makes the tool strip items that show this item at the given place.</summary>
        internal virtual ToolStripItem[] CreateViews(Place place, ISet<RibbonItem> shown) => new ToolStripItem[0];

        /// <summary>Makes a control that shows this item in a group, for items that are no tool strip item.</summary>
        internal virtual Control CreateControlView(ISet<RibbonItem> shown) => null;

        /// <summary>A caption and a control side by side, as an item shows in a group.</summary>
        internal static FlowLayoutPanel LabelledBox(Control control)
        {
            var box = new FlowLayoutPanel { AutoSize = true, WrapContents = false, Margin = new Padding(3, 6, 3, 3) };
            box.Controls.Add(new Label { AutoSize = true, Anchor = AnchorStyles.Left });
            control.Anchor = AnchorStyles.Left;
            box.Controls.Add(control);
            return box;
        }

        /// <summary>Shows caption text, width and font on the label of a <see cref="LabelledBox"/>.</summary>
        internal void ApplyLabel(Label l, string label, int labelWidth, Font font)
        {
            l.Text = label;
            l.Visible = label.Length > 0;
            if (font != null) l.Font = font;
            if (labelWidth > 0)
            {
                l.AutoSize = false;
                l.Size = new Size(labelWidth, l.PreferredHeight);
            }
        }

        internal void Register(object view, Place place, ISet<RibbonItem> shown)
        {
            if (view is ToolStripItem t) t.Tag = place;
            views.Add(view);
            shown.Add(this);
            Apply(view);
        }

        internal void ClearViews() => views.Clear();

        internal IEnumerable<object> Views => views;

        /// <summary>Shows the item's settings on its views; the views of a disposed form are passed over
        /// (the item keeps the settings).</summary>
        internal void UpdateViews()
        {
            foreach (var v in views)
                if (!(v is Control c && c.IsDisposed) && !(v is ToolStripItem t && t.IsDisposed)) Apply(v);
        }

        internal virtual void Apply(object view)
        {
            if (view is ToolStripItem t)
            {
                if (t.Available != visible)
                {
                    t.Available = visible;
                    t.Owner?.PerformLayout();
                }
                t.Enabled = enabled;
            }
            else if (view is Control c)
            {
                c.Visible = visible;
                c.Enabled = enabled;
            }
        }

        /// <summary>Shows text, image and tool tip on a button-like view.</summary>
        internal void ApplyLook(ToolStripItem t)
        {
            bool small = !(t.Tag is Place p) || p != Place.Group;
            Image img = small ? (smallImage ?? largeImage) : (largeImage ?? smallImage);
            t.Text = text;
            t.ToolTipText = toolTip.Length > 0 ? toolTip : null;
            t.Image = img;
            t.ImageScaling = !small && img == smallImage ? ToolStripItemImageScaling.None : ToolStripItemImageScaling.SizeToFit;
            t.DisplayStyle = img == null ? ToolStripItemDisplayStyle.Text
                : text.Length == 0 ? ToolStripItemDisplayStyle.Image
                : ToolStripItemDisplayStyle.ImageAndText;
            if (textImageRelation.HasValue)
                t.TextImageRelation = ToWinForms(textImageRelation.Value);
            else
                t.TextImageRelation = !small && largeImage != null
                    ? System.Windows.Forms.TextImageRelation.ImageAboveText
                    : System.Windows.Forms.TextImageRelation.ImageBeforeText;
        }

        static System.Windows.Forms.TextImageRelation ToWinForms(TextImageRelation r)
        {
            switch (r)
            {
                case TextImageRelation.Overlay: return System.Windows.Forms.TextImageRelation.Overlay;
                case TextImageRelation.TextBeforeImage: return System.Windows.Forms.TextImageRelation.TextBeforeImage;
                case TextImageRelation.TextAboveImage: return System.Windows.Forms.TextImageRelation.TextAboveImage;
                default: return System.Windows.Forms.TextImageRelation.ImageAboveText;
            }
        }

        /// <summary>The views of the items of a collection, in order.</summary>
        internal static List<ToolStripItem> ViewsOf(IEnumerable<RibbonItem> items, Place place, ISet<RibbonItem> shown)
        {
            var list = new List<ToolStripItem>();
            foreach (var item in items) list.AddRange(item.CreateViews(place, shown));
            return list;
        }
    }

    /// <summary>
    /// Items of a group, menu, tool bar or pane. Adding an item makes the owner its parent (links
    /// such as the quick-access bar's only refer to items) and shows it.
    /// </summary>
    public class RibbonItemCollection : Collection<RibbonItem>
    {
        readonly RibbonItem owner;
        readonly IRibbonHost host;
        readonly bool links;

        internal RibbonItemCollection(RibbonItem owner) { this.owner = owner; }

        internal RibbonItemCollection(IRibbonHost host, bool links)
        {
            this.host = host;
            this.links = links;
        }

        protected override void InsertItem(int index, RibbonItem item)
        {
            base.InsertItem(index, item);
            if (!links)
            {
                item.Parent = owner;
                if (host != null) item.Host = host;
            }
            Changed();
        }

        protected override void SetItem(int index, RibbonItem item)
        {
            base.SetItem(index, item);
            if (!links) item.Parent = owner;
            Changed();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            Changed();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            Changed();
        }

        void Changed()
        {
            if (links) return;
            if (owner != null) owner.OnItemsChanged();
            else host?.StructureChanged();
        }
    }

    public class RibbonTabCollection : Collection<RibbonTab>
    {
        readonly IRibbonHost host;

        internal RibbonTabCollection(IRibbonHost host) { this.host = host; }

        protected override void InsertItem(int index, RibbonTab item)
        {
            base.InsertItem(index, item);
            item.Host = host;
            host.StructureChanged();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            host.StructureChanged();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            host.StructureChanged();
        }
    }

    public class RibbonGroupCollection : Collection<RibbonGroup>
    {
        readonly RibbonTab owner;

        internal RibbonGroupCollection(RibbonTab owner) { this.owner = owner; }

        protected override void InsertItem(int index, RibbonGroup item)
        {
            base.InsertItem(index, item);
            item.Parent = owner;
            owner.StructureChanged();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            owner.StructureChanged();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            owner.StructureChanged();
        }
    }

    public class RibbonButton : RibbonItem
    {
        public RibbonButton() { }

        public RibbonButton(string text) { Text = text; }

        internal override ToolStripItem[] CreateViews(Place place, ISet<RibbonItem> shown)
        {
            ToolStripItem t = place == Place.Menu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
            t.Click += (s, e) => PerformClick();
            Register(t, place, shown);
            return new[] { t };
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            ApplyLook((ToolStripItem)view);
        }
    }

    /// <summary>A button that drops down its items.</summary>
    public class RibbonMenu : RibbonItem
    {
        public RibbonMenu() { Items = new RibbonItemCollection(this); }

        public RibbonItemCollection Items { get; }

        /// <summary>The same items as <see cref="Items"/>.</summary>
        public RibbonItemCollection DropDownItems => Items;

        internal override ToolStripItem[] CreateViews(Place place, ISet<RibbonItem> shown)
        {
            ToolStripDropDownItem t = place == Place.Menu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            t.DropDownItems.AddRange(ViewsOf(Items, Place.Menu, shown).ToArray());
            Register(t, place, shown);
            return new ToolStripItem[] { t };
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            ApplyLook((ToolStripItem)view);
        }
    }

    /// <summary>A button with a drop-down arrow beside it; a click on the button part raises Click.</summary>
    public class RibbonSplitButton : RibbonItem
    {
        internal override ToolStripItem[] CreateViews(Place place, ISet<RibbonItem> shown)
        {
            ToolStripItem t;
            if (place == Place.Menu)
            {
                t = new ToolStripMenuItem();
                t.Click += (s, e) => PerformClick();
            }
            else
            {
                var split = new ToolStripSplitButton();
                split.ButtonClick += (s, e) => PerformClick();
                t = split;
            }
            Register(t, place, shown);
            return new[] { t };
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            ApplyLook((ToolStripItem)view);
        }
    }

    public class RibbonSeparator : RibbonItem
    {
        internal override ToolStripItem[] CreateViews(Place place, ISet<RibbonItem> shown)
        {
            var t = new ToolStripSeparator();
            Register(t, place, shown);
            return new ToolStripItem[] { t };
        }
    }

    public class RibbonLabel : RibbonItem
    {
        Font font;

        public Font Font
        {
            get => font;
            set { font = value; UpdateViews(); }
        }

        internal override ToolStripItem[] CreateViews(Place place, ISet<RibbonItem> shown)
        {
            var t = new ToolStripLabel();
            Register(t, place, shown);
            return new ToolStripItem[] { t };
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            var t = (ToolStripLabel)view;
            ApplyLook(t);
            if (font != null) t.Font = font;
        }
    }

    /// <summary>A set of toggle buttons of which one is pressed; its callers give it no buttons.</summary>
    public class RibbonToggleGroup : RibbonItem
    {
        public bool AllowAllButtonsUp { get; set; } = true;
    }

    public enum TextImageRelation
    {
        ImageAboveText,
        Overlay,
        TextBeforeImage,
        TextAboveImage,
    }

    public class RibbonGroup : RibbonItem
    {
        public RibbonGroup() { Items = new RibbonItemCollection(this); }

        public RibbonItemCollection Items { get; }

        /// <summary>The image of the group when it is collapsed; stored only (groups never collapse here).</summary>
        public Image Image { get; set; }

        /// <summary>
        /// Stored only: CreatePanel adds no launcher button to the group's caption, unlike
        /// ComponentOne's ribbon, which draws a small launcher button in the caption when this is
        /// true.
        /// </summary>
        public bool HasLauncherButton { get; set; }

        /// <summary>
        /// Stored only, like KeyTip: no key tip is ever shown for the group.
        /// </summary>
        public string GroupKeyTip { get; set; } = "";

        /// <summary>A panel with the group's items on a tool strip and its caption below.</summary>
        internal Control CreatePanel(ISet<RibbonItem> shown)
        {
            var content = new FlowLayoutPanel { Dock = DockStyle.Fill, WrapContents = false, Padding = new Padding(2, 2, 2, 0) };
            var caption = new Label
            {
                Dock = DockStyle.Bottom,
                TextAlign = ContentAlignment.MiddleCenter,
                ForeColor = SystemColors.GrayText,
                AutoSize = false,
            };
            caption.Height = caption.Font.Height + 4;
            var panel = new Panel { Margin = new Padding(0, 2, 2, 2), Padding = new Padding(0, 0, 1, 0), Tag = caption };
            panel.Paint += (s, e) =>
                e.Graphics.DrawLine(SystemPens.ControlDark, panel.Width - 1, 4, panel.Width - 1, panel.Height - 4);
            panel.Controls.Add(content);
            panel.Controls.Add(caption);

            // The group is as wide as its strips and boxes; the strips are as high as the group, so
            // a large image sits above its text.
            EventHandler fit = (s, e) =>
            {
                int w = content.Padding.Horizontal;
                foreach (Control c in content.Controls) w += c.Width + c.Margin.Horizontal;
                panel.Width = Math.Max(w, TextRenderer.MeasureText(Text, caption.Font).Width + 4) + 3;
            };
            content.Resize += (s, e) =>
            {
                foreach (Control c in content.Controls)
                    if (c is ToolStrip) c.Height = content.ClientSize.Height - content.Padding.Vertical;
            };
            caption.TextChanged += fit;

            ToolStrip strip = null;
            foreach (var item in Items)
            {
                var control = item.CreateControlView(shown);
                if (control != null) strip = null;
                else if (strip == null)
                {
                    control = strip = new ToolStrip
                    {
                        AutoSize = false,
                        GripStyle = ToolStripGripStyle.Hidden,
                        ImageScalingSize = new Size(32, 32),
                        CanOverflow = false,
                        Renderer = FlatRenderer.Instance,
                        Margin = Padding.Empty,
                    };
                    strip.Layout += (s, e) =>
                    {
                        var t = (ToolStrip)s;
                        var w = t.GetPreferredSize(Size.Empty).Width;
                        if (w != t.Width) t.Width = w;
                    };
                }
                if (control != null)
                {
                    control.SizeChanged += fit;
                    content.Controls.Add(control);
                }
                if (strip != null) strip.Items.AddRange(item.CreateViews(Place.Group, shown));
            }
            Register(panel, Place.Group, shown);
            fit(null, null);
            return panel;
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            if (view is Control c && c.Tag is Label caption) caption.Text = Text;
        }
    }

    public class RibbonTab : RibbonItem
    {
        public RibbonTab() { Groups = new RibbonGroupCollection(this); }

        public RibbonGroupCollection Groups { get; }

        /// <summary>Raised when the tab becomes the selected one.</summary>
        public event EventHandler Select;

        internal void OnSelect() => Select?.Invoke(this, EventArgs.Empty);

        internal override void OnVisibleChanged()
        {
            UpdateViews();
            StructureChanged();
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            if (view is ToolStripItem t) ApplyLook(t);
        }
    }

    /// <summary>The quick-access tool bar: links to items shown in the ribbon's top line when visible.</summary>
    public class RibbonQat : RibbonItem
    {
        public RibbonQat()
        {
            ItemLinks = new RibbonItemCollection(null, true);
            HotItemLinks = new RibbonItemCollection(null, true);
        }

        public RibbonItemCollection ItemLinks { get; }

        /// <summary>The items offered for the bar; stored only.</summary>
        public RibbonItemCollection HotItemLinks { get; }

        internal override void OnVisibleChanged() => StructureChanged();
    }

    /// <summary>The items at the right end of the ribbon's top line.</summary>
    public class RibbonConfigToolBar : RibbonItem
    {
        public RibbonConfigToolBar() { Items = new RibbonItemCollection(this); }

        public RibbonItemCollection Items { get; }
    }

    /// <summary>The application button at the left end of the ribbon's top line.</summary>
    public class RibbonApplicationMenu : RibbonItem
    {
        /// <summary>The width of the drop-down; stored only (the callers give the menu no items).</summary>
        public int DropDownWidth { get; set; }

        /// <summary>
        /// The application button here is a plain tool strip button that only raises Click, and it
        /// drops down nothing. ComponentOne's application button opens the application menu
        /// instead.
        /// </summary>
        internal override ToolStripItem[] CreateViews(Place place, ISet<RibbonItem> shown)
        {
            var t = new ToolStripButton();
            t.Click += (s, e) => PerformClick();
            Register(t, place, shown);
            return new ToolStripItem[] { t };
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            var t = (ToolStripItem)view;
            ApplyLook(t);
            t.Available = Visible && (t.Image != null || t.Text.Length > 0);
        }
    }

    public enum RibbonComboBoxStyle
    {
        DropDown,
        DropDownList,
    }

    /// <summary>A combo box whose list holds the texts of its Items.</summary>
    public class RibbonComboBox : RibbonItem
    {
        int selectedIndex = -1;
        string label = "";
        int labelWidth, textAreaWidth, maxLength;
        Font font;
        RibbonComboBoxStyle dropDownStyle;
        bool syncing;

        public RibbonComboBox() { Items = new RibbonItemCollection(this); }

        public RibbonItemCollection Items { get; }

        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex
        {
            get => selectedIndex;
            set
            {
                if (value < -1 || value >= Items.Count)
                    throw new ArgumentOutOfRangeException(nameof(value), value, "SelectedIndex is outside the list.");
                if (value == selectedIndex) return;
                selectedIndex = value;
                base.Text = value >= 0 ? Items[value].Text : "";
                SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public RibbonComboBoxStyle DropDownStyle
        {
            get => dropDownStyle;
            set { dropDownStyle = value; UpdateViews(); }
        }

        public string Label
        {
            get => label;
            set { label = value ?? ""; UpdateViews(); }
        }

        public int LabelWidth
        {
            get => labelWidth;
            set { labelWidth = value; UpdateViews(); }
        }

        public int TextAreaWidth
        {
            get => textAreaWidth;
            set { textAreaWidth = value; UpdateViews(); }
        }

        public int MaxLength
        {
            get => maxLength;
            set { maxLength = value; UpdateViews(); }
        }

        public Font Font
        {
            get => font;
            set { font = value; UpdateViews(); }
        }

        internal override void OnItemsChanged()
        {
            if (selectedIndex >= Items.Count) selectedIndex = -1;
            foreach (var v in Views) FillList((ComboBox)((Control)v).Controls[1]);
        }

        void FillList(ComboBox c)
        {
            syncing = true;
            c.Items.Clear();
            foreach (var item in Items) c.Items.Add(item.Text);
            c.SelectedIndex = selectedIndex;
            syncing = false;
        }

        internal override Control CreateControlView(ISet<RibbonItem> shown)
        {
            var combo = new ComboBox();
            var box = LabelledBox(combo);
            FillList(combo);
            combo.SelectedIndexChanged += (s, e) =>
            {
                if (!syncing) SelectedIndex = combo.SelectedIndex;
            };
            combo.TextChanged += (s, e) =>
            {
                if (!syncing && dropDownStyle == RibbonComboBoxStyle.DropDown && combo.SelectedIndex < 0)
                {
                    syncing = true;
                    base.Text = combo.Text;
                    syncing = false;
                }
            };
            Register(box, Place.Group, shown);
            return box;
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            var box = (Control)view;
            var c = (ComboBox)box.Controls[1];
            syncing = true;
            c.DropDownStyle = dropDownStyle == RibbonComboBoxStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
            if (font != null) c.Font = font;
            c.MaxLength = maxLength;
            c.Width = textAreaWidth > 0 ? textAreaWidth : 120;
            if (c.SelectedIndex != selectedIndex) c.SelectedIndex = selectedIndex;
            if (selectedIndex < 0 && dropDownStyle == RibbonComboBoxStyle.DropDown) c.Text = Text;
            syncing = false;
            ApplyLabel((Label)box.Controls[0], label, labelWidth, font);
        }
    }

    /// <summary>A numeric up-down box; Text is the value written with Format.</summary>
    public class RibbonNumericBox : RibbonItem
    {
        decimal value, minimum, maximum = 100;
        string format = "", label = "";
        int labelWidth;
        Font font;
        Color foreColorTextBox = Color.Empty;
        bool syncing;

        public event EventHandler ValueChanged;

        public decimal Value
        {
            get => value;
            set
            {
                var v = Math.Min(Math.Max(value, minimum), maximum);
                if (v == this.value) return;
                this.value = v;
                UpdateViews();
                ValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public decimal Minimum
        {
            get => minimum;
            set
            {
                minimum = value;
                if (maximum < value) maximum = value;
                if (this.value < value) Value = value;
                else UpdateViews();
            }
        }

        public decimal Maximum
        {
            get => maximum;
            set
            {
                maximum = value;
                if (minimum > value) minimum = value;
                if (this.value > value) Value = value;
                else UpdateViews();
            }
        }

        public string Format
        {
            get => format;
            set { format = value ?? ""; UpdateViews(); }
        }

        public override string Text
        {
            get => format.Length > 0 ? value.ToString(format, CultureInfo.InvariantCulture) : value.ToString(CultureInfo.InvariantCulture);
            set
            {
                if (decimal.TryParse(value, NumberStyles.Number, CultureInfo.InvariantCulture, out var v)) Value = v;
            }
        }

        public string Label
        {
            get => label;
            set { label = value ?? ""; UpdateViews(); }
        }

        public int LabelWidth
        {
            get => labelWidth;
            set { labelWidth = value; UpdateViews(); }
        }

        public Font Font
        {
            get => font;
            set { font = value; UpdateViews(); }
        }

        public Color ForeColorTextBox
        {
            get => foreColorTextBox;
            set { foreColorTextBox = value; UpdateViews(); }
        }

        internal override Control CreateControlView(ISet<RibbonItem> shown)
        {
            var number = new NumericUpDown();
            var box = LabelledBox(number);
            number.ValueChanged += (s, e) =>
            {
                if (!syncing) Value = number.Value;
            };
            Register(box, Place.Group, shown);
            return box;
        }

        internal override void Apply(object view)
        {
            base.Apply(view);
            var box = (Control)view;
            var number = (NumericUpDown)box.Controls[1];
            syncing = true;
            number.Minimum = minimum;
            number.Maximum = maximum;
            // The text first: Mono's NumericUpDown reads a text typed or set earlier back into its
            // Value before it takes a new one, and would later hand that older value back.
            number.Text = value.ToString(CultureInfo.CurrentCulture);
            number.Value = value;
            if (font != null) number.Font = font;
            if (!foreColorTextBox.IsEmpty) number.ForeColor = foreColorTextBox;
            number.Width = Math.Max(60, TextRenderer.MeasureText(maximum.ToString("0", CultureInfo.InvariantCulture), number.Font).Width + 40);
            syncing = false;
            ApplyLabel((Label)box.Controls[0], label, labelWidth, font);
        }
    }

    public class RibbonEventArgs : EventArgs
    {
        internal RibbonEventArgs() { }
    }

    public delegate void RibbonEventHandler(object sender, RibbonEventArgs e);
}
