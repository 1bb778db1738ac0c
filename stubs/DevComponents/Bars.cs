// Stand-in for DevComponents DotNetBar: Bar, RibbonBar and RibbonControl with its tabs and panels.
// They show their items' controls in a row; a ribbon's tab buttons switch its panels.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>A panel that shows its Items in a row; the base of Bar and RibbonBar.</summary>
    public class ItemPanel : Panel
    {
        private readonly FlowLayoutPanel row = new FlowLayoutPanel { Dock = DockStyle.Fill, WrapContents = false };

        public ItemPanel()
        {
            Items = new SubItemsCollection(() =>
            {
                ItemHost.Fill(row, Items);
                ItemHost.OnItemClicks(Items, OnItemClicked);
            });
            Controls.Add(row);
        }

        /// <summary>Raised with the clicked item as sender when any item of the bar is clicked.</summary>
        public event EventHandler ItemClick;

        private void OnItemClicked(object sender, EventArgs e) { ItemClick?.Invoke(sender, e); }

        public SubItemsCollection Items { get; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public eDotNetBarStyle Style { get; set; }
        public string LicenseKey { get; set; }
        public bool AntiAlias { get; set; }
        public int PaddingTop { get; set; }
        public int PaddingBottom { get; set; }
        public int PaddingLeft { get; set; }
        public int PaddingRight { get; set; }

        internal FlowLayoutPanel Row { get { return row; } }
    }

    public class Bar : ItemPanel, System.ComponentModel.ISupportInitialize
    {
        public eBarType BarType { get; set; }
        public eDockSide DockSide { get; set; }
        public bool Stretch { get; set; }
        public bool FadeEffect { get; set; }
        public bool CanCustomize { get; set; }
        public bool CanAutoHide { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A group of items with its Text as a title under them.</summary>
    public class RibbonBar : ItemPanel
    {
        private readonly Label title = new Label { Dock = DockStyle.Bottom, Height = 16, TextAlign = ContentAlignment.MiddleCenter };

        public RibbonBar()
        {
            Controls.Add(title);
            Row.BringToFront();
        }

        public override string Text
        {
            get { return base.Text; }
            set { base.Text = value; title.Text = Markup.Plain(value); }
        }

        /// <summary>
        /// AutoOverflowEnabled is only kept. Items that do not fit are cut off here, while
        /// DotNetBar folds a ribbon bar that is too narrow into a single overflow button.
        /// </summary>
        public bool AutoOverflowEnabled { get; set; }
        public ElementStyle BackgroundMouseOverStyle { get; } = new ElementStyle();
        public ElementStyle TitleStyle { get; } = new ElementStyle();
        public ElementStyle TitleStyleMouseOver { get; } = new ElementStyle();
        public bool ContainerControlProcessDialogKey { get; set; }
        public bool ThemeAware { get; set; }

        /// <summary>The width that shows all items in one row.</summary>
        public int GetAutoSizeWidth() { return Math.Max(Row.PreferredSize.Width, title.PreferredWidth) + Padding.Horizontal; }

        public void ResetCachedContentSize() { }

        public void RecalcLayout() { PerformLayout(); }
    }

    /// <summary>The page a ribbon tab shows.</summary>
    public class RibbonPanel : Panel
    {
        public RibbonPanel() { AutoScroll = true; }

        /// <summary>Bars docked left past the panel's right edge are reached by scrolling.</summary>
        protected override void OnLayout(LayoutEventArgs levent)
        {
            int width = 0;
            foreach (Control bar in Controls)
                if (bar.Dock == DockStyle.Left) width += bar.Width;
            if (AutoScrollMinSize.Width != width) AutoScrollMinSize = new Size(width, 0);
            base.OnLayout(levent);
        }
    }

    /// <summary>A ribbon tab: a button in the ribbon's tab row that shows its Panel.</summary>
    public class RibbonTabItem : BaseItem
    {
        private RibbonPanel panel;

        public RibbonPanel Panel
        {
            get { return panel; }
            set { panel = value; if (Ribbon != null) Ribbon.ShowSelected(); }
        }

        internal RibbonControl Ribbon { get; set; }

        protected override Control CreateView()
        {
            var button = new Button { AutoSize = true, FlatStyle = FlatStyle.Flat };
            button.Click += (s, e) =>
            {
                if (Ribbon != null) Ribbon.SelectedRibbonTabItem = this;
                RaiseClick();
            };
            return button;
        }
    }

    /// <summary>Texts of the ribbon's own menus: kept values.</summary>
    public class RibbonLocalization
    {
        public string MaximizeRibbonText { get; set; }
        public string MinimizeRibbonText { get; set; }
        public string QatAddItemText { get; set; }
        public string QatCustomizeMenuLabel { get; set; }
        public string QatCustomizeText { get; set; }
        public string QatDialogAddButton { get; set; }
        public string QatDialogCancelButton { get; set; }
        public string QatDialogCaption { get; set; }
        public string QatDialogCategoriesLabel { get; set; }
        public string QatDialogOkButton { get; set; }
        public string QatDialogPlacementCheckbox { get; set; }
        public string QatDialogRemoveButton { get; set; }
        public string QatPlaceAboveRibbonText { get; set; }
        public string QatPlaceBelowRibbonText { get; set; }
        public string QatRemoveItemText { get; set; }
    }

    /// <summary>A row of tab buttons (after the quick access items) over the selected tab's panel.</summary>
    public class RibbonControl : Control
    {
        private readonly FlowLayoutPanel strip = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true, WrapContents = false };
        private RibbonTabItem selected;

        public event EventHandler SelectedRibbonTabChanged;

        public RibbonControl()
        {
            Items = new SubItemsCollection(LayoutItems);
            QuickToolbarItems = new SubItemsCollection(LayoutItems);
            Controls.Add(strip);
        }

        public SubItemsCollection Items { get; }
        public SubItemsCollection QuickToolbarItems { get; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public RibbonLocalization SystemText { get; } = new RibbonLocalization();
        public eDotNetBarStyle Style { get; set; }
        public bool CanCustomize { get; set; }
        /// <summary>
        /// CaptionVisible and TitleText are only kept. This ribbon draws no caption row, while
        /// DotNetBar shows TitleText in a caption above the tabs when CaptionVisible is set.
        /// </summary>
        public bool CaptionVisible { get; set; }
        public Font KeyTipsFont { get; set; }
        public int TabGroupHeight { get; set; }
        public bool UseCustomizeDialog { get; set; }
        public string TitleText { get; set; }
        /// <summary>
        /// QatLayout is a plain kept string here. DotNetBar builds it from the current quick access
        /// toolbar and rearranges the toolbar when it is set.
        /// </summary>
        public string QatLayout { get; set; }
        public bool QatLayoutChanged { get; set; }

        public RibbonTabItem SelectedRibbonTabItem
        {
            get { return selected; }
            set
            {
                if (selected == value) return;
                selected = value;
                ShowSelected();
                SelectedRibbonTabChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is RibbonPanel)
            {
                e.Control.Dock = DockStyle.Fill;
                strip.SendToBack();
                ShowSelected();
            }
        }

        private void LayoutItems()
        {
            strip.SuspendLayout();
            strip.Controls.Clear();
            foreach (BaseItem item in QuickToolbarItems) strip.Controls.Add(item.View);
            foreach (BaseItem item in Items)
            {
                var tab = item as RibbonTabItem;
                if (tab != null)
                {
                    tab.Ribbon = this;
                    if (selected == null) selected = tab;
                }
                strip.Controls.Add(item.View);
            }
            strip.ResumeLayout();
            ShowSelected();
        }

        /// <summary>Shows the selected tab's panel and hides the other tabs' panels.</summary>
        internal void ShowSelected()
        {
            foreach (BaseItem item in Items)
            {
                var tab = item as RibbonTabItem;
                if (tab == null) continue;
                if (tab.Panel != null) tab.Panel.Visible = tab == selected;
                if (tab.HasView) tab.View.BackColor = tab == selected ? SystemColors.ControlLightLight : SystemColors.Control;
            }
        }
    }
}
