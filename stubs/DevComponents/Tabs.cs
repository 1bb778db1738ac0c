// Stand-in for DevComponents DotNetBar: TabControl and SuperTabControl. A row of tab buttons over
// the panels; clicking a tab shows its AttachedControl and hides the other tabs' panels.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>A tab of a TabControl or SuperTabControl; its button shows AttachedControl.</summary>
    public class TabItemBase : BaseItem
    {
        /// <summary>
        /// A tab's button sets its TabHost's SelectedIndex, and ShowSelected then shows that tab's
        /// AttachedControl, hides the other tabs' panels and lightens the selected button.
        /// LayoutTabs, which the host hands to its SubItemsCollection, ties every tab to the host
        /// again. Any other control added to the host is docked to fill the space below the strip.
        /// </summary>
        private Control attached;

        public Control AttachedControl
        {
            get { return attached; }
            set { attached = value; Host?.ShowSelected(); }
        }

        internal TabHost Host { get; set; }

        protected override Control CreateView()
        {
            var button = new Button { AutoSize = true, FlatStyle = FlatStyle.Flat };
            button.Click += (s, e) =>
            {
                if (Host != null) Host.SelectedIndex = Host.Tabs.IndexOf(this);
                RaiseClick();
            };
            return button;
        }
    }

    /// <summary>The tab row and panels shared by TabControl and SuperTabControl.</summary>
    public class TabHost : Panel
    {
        private readonly FlowLayoutPanel strip = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true, WrapContents = false };
        private int selectedIndex = -1;

        public TabHost()
        {
            Tabs = new SubItemsCollection(LayoutTabs);
            Controls.Add(strip);
        }

        public SubItemsCollection Tabs { get; }

        internal int SelectedIndex
        {
            get { return selectedIndex; }
            set
            {
                if (selectedIndex == value) return;
                selectedIndex = value;
                ShowSelected();
            }
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control == strip) return;
            e.Control.Dock = DockStyle.Fill;
            strip.SendToBack();
            ShowSelected();
        }

        private void LayoutTabs()
        {
            ItemHost.Fill(strip, Tabs);
            foreach (BaseItem item in Tabs)
                if (item is TabItemBase) ((TabItemBase)item).Host = this;
            if (selectedIndex < 0 && Tabs.Count > 0) selectedIndex = 0;
            ShowSelected();
        }

        /// <summary>Shows the selected tab's panel only.</summary>
        internal void ShowSelected()
        {
            for (int i = 0; i < Tabs.Count; i++)
            {
                var tab = Tabs[i] as TabItemBase;
                if (tab == null) continue;
                if (tab.AttachedControl != null) tab.AttachedControl.Visible = i == selectedIndex;
                if (tab.HasView) tab.View.BackColor = i == selectedIndex ? SystemColors.ControlLightLight : SystemColors.Control;
            }
        }
    }

    public class TabItem : TabItemBase
    {
        public TabItem(System.ComponentModel.IContainer container) { container?.Add(this); }
    }

    /// <summary>Colours of a TabControl: kept values.</summary>
    public class TabColorScheme
    {
        public Color TabBackground { get; set; }
        public Color TabBackground2 { get; set; }
        public List<BackgroundColorBlend> TabItemBackgroundColorBlend { get; } = new List<BackgroundColorBlend>();
        public List<BackgroundColorBlend> TabItemHotBackgroundColorBlend { get; } = new List<BackgroundColorBlend>();
        public List<BackgroundColorBlend> TabItemSelectedBackgroundColorBlend { get; } = new List<BackgroundColorBlend>();
    }

    public class TabControl : TabHost, System.ComponentModel.ISupportInitialize
    {
        public TabColorScheme ColorScheme { get; } = new TabColorScheme();
        public bool CanReorderTabs { get; set; }
        public Size FixedTabSize { get; set; }
        public Font SelectedTabFont { get; set; }
        public eTabStripStyle Style { get; set; }
        public eTabLayoutType TabLayoutType { get; set; }
        public eTabCloseButtonPosition CloseButtonPosition { get; set; }

        public int SelectedTabIndex { get { return SelectedIndex; } set { SelectedIndex = value; } }

        /// <summary>
        /// BeginInit and EndInit do nothing, so changes made between them take effect at once.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class TabControlPanel : Panel
    {
        public ItemStyleFrame Style { get; } = new ItemStyleFrame();
        public TabItem TabItem { get; set; }
        public bool UseCustomStyle { get; set; }
    }

    public class SuperTabItem : TabItemBase { }

    public class SuperTabControlPanel : Panel { }

    public class SuperTabControl : TabHost
    {
        public eSuperTabLayoutType TabLayoutType { get; set; }

        public SuperTabItem SelectedTab
        {
            get { return SelectedIndex >= 0 && SelectedIndex < Tabs.Count ? Tabs[SelectedIndex] as SuperTabItem : null; }
            set { SelectedIndex = Tabs.IndexOf(value); }
        }
    }
}
