// Stand-in for DevComponents DotNetBar: the items (buttons, labels, containers) that bars and
// ribbons hold. Each item shows as a plain WinForms control made by CreateView; a ButtonItem is a
// Button whose click raises the item's Click, and its sub-items drop down as a menu.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>The items of a container; tells the owner to lay its items out again on change.</summary>
    public class SubItemsCollection : Collection<BaseItem>
    {
        private readonly Action changed;

        internal SubItemsCollection(Action changed) { this.changed = changed; }

        public void AddRange(BaseItem[] items)
        {
            foreach (BaseItem item in items) Items.Add(item);
            changed?.Invoke();
        }

        protected override void InsertItem(int index, BaseItem item) { base.InsertItem(index, item); changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); changed?.Invoke(); }
        protected override void SetItem(int index, BaseItem item) { base.SetItem(index, item); changed?.Invoke(); }
    }

    public class BaseItem : Component
    {
        private string text = "";
        private bool enabled = true;
        private bool visible = true;
        private Control view;

        public BaseItem()
        {
            SubItems = new SubItemsCollection(OnSubItemsChanged);
        }

        public event EventHandler Click;
        public event MouseEventHandler MouseDown;

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        /// <summary>
        /// Only stored in this stub: no tooltip appears on hover, unlike DotNetBar, which shows it.
        /// </summary>
        public string Tooltip { get; set; }
        /// <summary>
        /// BeginGroup and ItemAlignment are only stored: no group separator is drawn and items keep
        /// their order, where DotNetBar draws a separator and can push far-aligned items to the
        /// end.
        /// </summary>
        public bool BeginGroup { get; set; }
        public bool CanCustomize { get; set; }
        public eItemAlignment ItemAlignment { get; set; }
        public SubItemsCollection SubItems { get; }

        public virtual string Text
        {
            get { return text; }
            set { text = value ?? ""; if (view != null) UpdateView(view); }
        }

        public bool Enabled
        {
            get { return enabled; }
            set { enabled = value; if (view != null) view.Enabled = value; }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; if (view != null) view.Visible = value; }
        }

        /// <summary>Raises Click as a click on the item's control does.</summary>
        internal void RaiseClick() { OnClick(EventArgs.Empty); }

        protected virtual void OnClick(EventArgs e) { Click?.Invoke(this, e); }

        public void Refresh() { if (view != null) { UpdateView(view); view.Refresh(); } }

        /// <summary>The control that shows this item, made on first use.</summary>
        internal Control View
        {
            get
            {
                if (view == null)
                {
                    view = CreateView();
                    view.MouseDown += (s, e) => MouseDown?.Invoke(this, e);
                    view.Enabled = enabled;
                    view.Visible = visible;
                    UpdateView(view);
                }
                return view;
            }
        }

        internal bool HasView { get { return view != null; } }

        protected virtual Control CreateView() { return new Label { AutoSize = true }; }

        protected virtual void UpdateView(Control control) { control.Text = Markup.Plain(text); }

        protected virtual void OnSubItemsChanged() { if (view != null) UpdateView(view); }

        /// <summary>The menu entries that show this item among another's sub-items.</summary>
        internal virtual IEnumerable<ToolStripItem> CreateMenuItems()
        {
            if (!Visible) yield break;
            var entry = new ToolStripMenuItem(Markup.Plain(Text)) { Enabled = Enabled };
            if (SubItems.Count > 0)
                entry.DropDownItems.AddRange(ItemHost.MenuItems(SubItems));
            entry.Click += (s, e) => RaiseClick();
            yield return entry;
        }
    }

    public class ButtonItem : BaseItem
    {
        private Image image;
        private Icon icon;

        public ButtonItem() { }
        public ButtonItem(string name, string text) { Name = name; Text = text; }

        public Image Image { get { return image; } set { image = value; if (HasView) UpdateView(View); } }
        public eButtonStyle ButtonStyle { get; set; }
        public eButtonColor ColorTable { get; set; }
        public int SubItemsExpandWidth { get; set; }
        public bool ShowSubItems { get; set; } = true;
        public bool AutoExpandOnClick { get; set; }
        /// <summary>
        /// Only stored: the image shows at its own size, where DotNetBar fits it to ImageFixedSize.
        /// </summary>
        public Size ImageFixedSize { get; set; }
        public int ImagePaddingHorizontal { get; set; }
        public int ImagePaddingVertical { get; set; }
        public eHotTrackingStyle HotTrackingStyle { get; set; }
        public eButtonImageListSelection ImageListSizeSelection { get; set; }

        /// <summary>Shown as the button's image.</summary>
        public Icon Icon { get { return icon; } set { icon = value; Image = value?.ToBitmap(); } }

        protected override Control CreateView()
        {
            var button = new Button { AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, MinimumSize = new Size(50, 28) };
            button.Click += (s, e) =>
            {
                // Any click opens the sub-item menu while ShowSubItems is true (its default), then
                // still raises Click; DotNetBar opens sub-items from a body click only with
                // AutoExpandOnClick.
                if ((ShowSubItems || AutoExpandOnClick) && SubItems.Count > 0)
                {
                    var menu = new ContextMenuStrip();
                    menu.Items.AddRange(ItemHost.MenuItems(SubItems));
                    menu.Show(button, new Point(0, button.Height));
                }
                RaiseClick();
            };
            return button;
        }

        protected override void UpdateView(Control control)
        {
            var button = (Button)control;
            button.Text = Markup.Plain(Text);
            button.Image = image;
            // ButtonStyle is ignored: text and image always both show, the image above, where
            // DotNetBar's ButtonStyle can show text only or image only.
            button.TextImageRelation = TextImageRelation.ImageAboveText;
        }
    }

    public class LabelItem : BaseItem
    {
        /// <summary>
        /// The label stays auto-sized and left-aligned in this stub; TextAlignment and the border
        /// settings below do not change it, unlike DotNetBar.
        /// </summary>
        public StringAlignment TextAlignment { get; set; }
        public eBorderSide BorderSide { get; set; }
        public eBorderType BorderType { get; set; }
        public bool Stretch { get; set; }
        public int PaddingTop { get; set; }
        public int PaddingBottom { get; set; }
        public Color ForeColor { get { return HasView ? View.ForeColor : foreColor; } set { foreColor = value; if (HasView) View.ForeColor = value; } }

        private Color foreColor = SystemColors.ControlText;

        protected override Control CreateView() { return new Label { AutoSize = true, ForeColor = foreColor }; }

        internal override IEnumerable<ToolStripItem> CreateMenuItems()
        {
            if (Visible) yield return new ToolStripLabel(Markup.Plain(Text));
        }
    }

    /// <summary>Lays its sub-items out in a row (or a column when vertical).</summary>
    public class ItemContainer : BaseItem
    {
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public ElementStyle TitleStyle { get; } = new ElementStyle();
        public eOrientation LayoutOrientation { get; set; }
        /// <summary>
        /// ItemSpacing and MinimumSize are only stored; items are spaced by the controls' default
        /// margins.
        /// </summary>
        public int ItemSpacing { get; set; }
        public Size MinimumSize { get; set; }
        public eHorizontalItemsAlignment HorizontalItemAlignment { get; set; }

        protected override Control CreateView()
        {
            return new FlowLayoutPanel { AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, WrapContents = false, Margin = new Padding(0) };
        }

        protected override void UpdateView(Control control)
        {
            var panel = (FlowLayoutPanel)control;
            panel.FlowDirection = LayoutOrientation == eOrientation.Vertical ? FlowDirection.TopDown : FlowDirection.LeftToRight;
            ItemHost.Fill(panel, SubItems);
        }

        /// <summary>In a menu a container adds its items' entries in its place.</summary>
        internal override IEnumerable<ToolStripItem> CreateMenuItems()
        {
            return Visible ? ItemHost.MenuItems(SubItems) : new ToolStripItem[0];
        }
    }

    /// <summary>
    /// Laid out as a plain single-row ItemContainer: EnableGalleryPopup and MultiLine are only
    /// stored, unlike DotNetBar's gallery, which wraps items and can open a popup listing them all.
    /// </summary>
    public class GalleryContainer : ItemContainer
    {
        public bool EnableGalleryPopup { get; set; }
        public bool MultiLine { get; set; }
        public bool PopupUsesStandardScrollbars { get; set; }
    }

    /// <summary>The customize button of the quick access toolbar: nothing to show here.</summary>
    public class QatCustomizeItem : BaseItem
    {
        protected override Control CreateView() { return new Label { Visible = false }; }
    }

    /// <summary>The application button: a button whose sub-items drop down as a menu.</summary>
    public class Office2007StartButton : ButtonItem { }

    /// <summary>A small chart in a bar; shown empty.</summary>
    public class MicroChartItem : BaseItem { }

    /// <summary>An action that items run; Execute raises Executed.</summary>
    public class Command : Component
    {
        public event EventHandler Executed;

        public Command(IContainer container) { container?.Add(this); }

        public string Name { get; set; }
        public string Text { get; set; }
        public bool Checked { get; set; }

        public void Execute() { Executed?.Invoke(this, EventArgs.Empty); }
    }

    internal static class ItemHost
    {
        /// <summary>Puts the controls of the items into a panel, in order.</summary>
        internal static void Fill(Control panel, SubItemsCollection items)
        {
            panel.SuspendLayout();
            panel.Controls.Clear();
            foreach (BaseItem item in items) panel.Controls.Add(item.View);
            panel.ResumeLayout();
        }

        internal static ToolStripItem[] MenuItems(SubItemsCollection items)
        {
            var entries = new List<ToolStripItem>();
            foreach (BaseItem item in items) entries.AddRange(item.CreateMenuItems());
            return entries.ToArray();
        }

        /// <summary>Calls back with each item, its sub-items included, when it is clicked.</summary>
        internal static void OnItemClicks(SubItemsCollection items, EventHandler clicked)
        {
            foreach (BaseItem item in items)
            {
                item.Click -= clicked;
                item.Click += clicked;
                OnItemClicks(item.SubItems, clicked);
            }
        }
    }
}
