// A small stand-in for the ComponentOne command library (commands, menus, toolbars, docking tabs),
// written for this project from the way its forms call it. Commands raise Click when a user picks
// them from a toolbar (ToolStrip) or a context menu (ContextMenuStrip); docking tabs are a TabControl.
// Visual styles and themes are accepted and ignored.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Command
{
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Black, Office2007Silver, Office2010Blue, Office2010Black, Office2010Silver, Classic, WindowsXP, OfficeXP, Office2003 }
    public enum ButtonLookFlags { Default = 0, Text = 1, Image = 2, TextAndImage = 3 }
    public enum TabSizeModeEnum { Default, Fit, FitAllTabs, Stretch, Compress }
    public enum TabStyleEnum { Default, Browsable, Classic, Office2003, Office2007, Office2010, Rounded, Sloping, TrapezoidShaped, VisualStudio2013, WindowsXP }

    public class ClickEventArgs : EventArgs
    {
        public ClickEventArgs(C1Command command, C1CommandLink link) { Command = command; CallerLink = link; }
        public C1Command Command { get; }
        public C1CommandLink CallerLink { get; }
    }

    public delegate void ClickEventHandler(object sender, ClickEventArgs e);

    public class SelectedIndexChangingEventArgs : CancelEventArgs
    {
        public SelectedIndexChangingEventArgs(int newIndex) { NewIndex = newIndex; }
        public int NewIndex { get; }
    }

    public delegate void SelectedIndexChangingEventHandler(object sender, SelectedIndexChangingEventArgs e);

    // A command: its state is shown by every link to it and Click runs its handlers.
    public class C1Command : Component
    {
        string text = "", toolTipText = "";
        Image image;
        bool enabled = true, visible = true, isChecked, pressed;

        internal event EventHandler StateChanged;
        protected void OnStateChanged() { StateChanged?.Invoke(this, EventArgs.Empty); }

        public string Name { get; set; }
        public string ShortcutText { get; set; } = "";
        public object Tag { get; set; }
        public string Text { get => text; set { text = value ?? ""; OnStateChanged(); } }
        public string ToolTipText { get => toolTipText; set { toolTipText = value ?? ""; OnStateChanged(); } }
        public Image Image { get => image; set { image = value; OnStateChanged(); } }
        public Icon Icon { get => null; set { Image = value?.ToBitmap(); } }
        public bool Enabled { get => enabled; set { enabled = value; OnStateChanged(); } }
        public bool Visible { get => visible; set { visible = value; OnStateChanged(); } }
        public bool Checked { get => isChecked; set { isChecked = value; OnStateChanged(); } }
        public bool Pressed { get => pressed; set { pressed = value; OnStateChanged(); } }

        public event ClickEventHandler Click;

        public virtual void Invoke(ClickEventArgs e)
        {
            if (!enabled) return;
            Click?.Invoke(this, e);
        }
    }

    // A command that puts a control (a combo, a text box) on a toolbar; TextChanged follows the control's text.
    public class C1CommandControl : C1Command
    {
        Control control;
        public Control Control
        {
            get => control;
            set
            {
                if (control != null) control.TextChanged -= OnControlTextChanged;
                control = value;
                if (control != null) control.TextChanged += OnControlTextChanged;
                OnStateChanged();
            }
        }
        public bool CommandActive { get; set; } = true;
        public event EventHandler TextChanged;
        void OnControlTextChanged(object sender, EventArgs e) { TextChanged?.Invoke(this, e); }
    }

    // A command holding a list of links: a submenu, or the base of a context menu.
    public class C1CommandMenu : C1Command
    {
        public C1CommandMenu() { CommandLinks = new C1CommandLinks(OnStateChanged); }
        public C1CommandLinks CommandLinks { get; }
        public bool HideNonRecentLinks { get; set; }
        public bool ShowToolTips { get; set; }
        // On a toolbar: the button runs the command and an arrow opens the links.
        public bool DropDown { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBase { get; set; }

        internal ToolStripItem[] BuildItems() { return C1CommandLinks.BuildItems(CommandLinks, null); }
    }

    // A link places a command on a menu or toolbar; its own Text and ToolTipText, when set, win.
    public class C1CommandLink : Component
    {
        C1Command command;
        string text = "", toolTipText = "";
        internal Action Changed;

        public C1CommandLink() { }
        public C1CommandLink(C1Command command) { Command = command; }

        void Notify(object sender, EventArgs e) { Changed?.Invoke(); }

        public C1Command Command
        {
            get => command;
            set
            {
                if (command != null) command.StateChanged -= Notify;
                command = value;
                if (command != null) command.StateChanged += Notify;
                Changed?.Invoke();
            }
        }
        public string Text { get => text != "" ? text : command?.Text ?? ""; set { text = value ?? ""; Changed?.Invoke(); } }
        public string ToolTipText { get => toolTipText != "" ? toolTipText : command?.ToolTipText ?? ""; set { toolTipText = value ?? ""; Changed?.Invoke(); } }
        public ButtonLookFlags ButtonLook { get; set; }
        public int SortOrder { get; set; }
        public bool NewColumn { get; set; }
        public bool DefaultItem { get; set; }
    }

    public class C1CommandLinks : Collection<C1CommandLink>
    {
        readonly Action changed;
        internal C1CommandLinks(Action changed) { this.changed = changed; }

        public void AddRange(C1CommandLink[] links) { foreach (var l in links) Add(l); }

        protected override void InsertItem(int index, C1CommandLink item) { base.InsertItem(index, item); item.Changed = changed; changed(); }
        protected override void SetItem(int index, C1CommandLink item) { base.SetItem(index, item); item.Changed = changed; changed(); }
        protected override void RemoveItem(int index) { this[index].Changed = null; base.RemoveItem(index); changed(); }
        protected override void ClearItems() { foreach (var l in this) l.Changed = null; base.ClearItems(); changed(); }

        // Toolbar buttons for the visible links, or menu items when no host for the controls of
        // C1CommandControl commands is given; picking one invokes its command.
        internal static ToolStripItem[] BuildItems(IEnumerable<C1CommandLink> links, Func<C1CommandControl, ToolStripItem> host)
        {
            bool menu = host == null;
            var items = new List<ToolStripItem>();
            foreach (var link in links)
            {
                var cmd = link.Command;
                if (cmd is C1CommandControl cc && cc.Control != null && !menu)
                {
                    // A hidden command hides its control too, which the form placed on the toolbar.
                    var h = host(cc);
                    h.Enabled = cmd.Enabled;
                    h.Visible = cc.Control.Visible = cmd.Visible;
                    items.Add(h);
                    continue;
                }
                if (cmd == null || !cmd.Visible) continue;
                if (cmd.Text == "-") { if (items.Count > 0) items.Add(new ToolStripSeparator()); continue; }
                ToolStripItem item;
                if (cmd is C1CommandMenu sub)
                {
                    var dd = menu ? new ToolStripMenuItem() : sub.DropDown ? new SplitButton() : (ToolStripDropDownItem)new ToolStripDropDownButton();
                    dd.DropDownItems.AddRange(sub.BuildItems());
                    if (dd is ToolStripSplitButton sb) sb.ButtonClick += (s, e) => sub.Invoke(new ClickEventArgs(sub, link));
                    item = dd;
                }
                else
                {
                    if (menu) item = new ToolStripMenuItem { Checked = cmd.Checked || cmd.Pressed };
                    else item = new ToolStripButton { Checked = cmd.Checked || cmd.Pressed };
                }
                item.Text = link.Text;
                item.Image = cmd.Image;
                if (menu && item is ToolStripMenuItem mi) mi.ShortcutKeyDisplayString = cmd.ShortcutText;
                if (!menu)
                    item.DisplayStyle = link.ButtonLook == ButtonLookFlags.Image && cmd.Image != null ? ToolStripItemDisplayStyle.Image
                        : link.ButtonLook == ButtonLookFlags.Text || cmd.Image == null ? ToolStripItemDisplayStyle.Text
                        : ToolStripItemDisplayStyle.ImageAndText;
                item.ToolTipText = link.ToolTipText;
                item.Enabled = cmd.Enabled;
                var l = link;
                item.Click += (s, e) => { if (!(l.Command is C1CommandMenu)) l.Command?.Invoke(new ClickEventArgs(l.Command, l)); };
                items.Add(item);
            }
            return items.ToArray();
        }
    }

    // Mono's split button takes its arrow to lie at the top of the strip, so the arrow of one lower
    // down (in the overflow list) could not be clicked: a press in the arrow's column is moved up.
    class SplitButton : ToolStripSplitButton
    {
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (e.X >= DropDownButtonBounds.X) e = new MouseEventArgs(e.Button, e.Clicks, e.X, e.Y - Bounds.Y, e.Delta);
            base.OnMouseDown(e);
        }
    }

    // Holds a form's commands and joins context menus to controls.
    public class C1CommandHolder : Component, ISupportInitialize
    {
        public Collection<C1Command> Commands { get; } = new Collection<C1Command>();
        public Control Owner { get; set; }

        public void SetC1ContextMenu(Control control, C1ContextMenu menu)
        {
            control.ContextMenuStrip = menu?.Strip;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    // A context menu: Popup is raised before it opens, so handlers can set their commands' state first.
    public class C1ContextMenu : C1CommandMenu
    {
        ContextMenuStrip strip;

        public event EventHandler Popup;

        internal ContextMenuStrip Strip
        {
            get
            {
                if (strip == null)
                {
                    strip = new ContextMenuStrip();
                    strip.Items.Add(new ToolStripMenuItem()); // an empty strip would not open; Opening fills it
                    strip.Opening += (s, e) =>
                    {
                        Popup?.Invoke(this, EventArgs.Empty);
                        strip.Items.Clear();
                        strip.Items.AddRange(BuildItems());
                        e.Cancel = strip.Items.Count == 0;
                    };
                }
                return strip;
            }
        }

        public void ShowContextMenu(Control control, Point pos) { Strip.Show(control, pos); }
    }

    // A toolbar showing its links as buttons; controls of C1CommandControl commands are hosted on it.
    // The buttons are made again, after the event that changed a command, once the toolbar exists.
    public class C1ToolBar : ToolStrip, ISupportInitialize
    {
        readonly Dictionary<Control, ToolStripControlHost> hosts = new Dictionary<Control, ToolStripControlHost>();
        bool pending;

        public C1ToolBar()
        {
            CommandLinks = new C1CommandLinks(LinksChanged);
            GripStyle = ToolStripGripStyle.Hidden;
        }

        // Designer code adds the hosted controls to Controls before the links place them.
        protected override ControlCollection CreateControlsInstance() { return new ControlCollection(this); }

        public C1CommandLinks CommandLinks { get; }
        public C1CommandHolder CommandHolder { get; set; }
        public bool Movable { get; set; }
        public bool CustomizeButton { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        void LinksChanged()
        {
            if (!IsHandleCreated || pending) return;
            pending = true;
            BeginInvoke(new Action(Rebuild));
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            Rebuild();
        }

        ToolStripItem Host(C1CommandControl cmd)
        {
            // The hosted control takes its own clicks; the command raises none for them.
            if (!hosts.TryGetValue(cmd.Control, out var h)) hosts[cmd.Control] = h = new ToolStripControlHost(cmd.Control);
            return h;
        }

        void Rebuild()
        {
            pending = false;
            SuspendLayout();
            Items.Clear();
            Items.AddRange(C1CommandLinks.BuildItems(CommandLinks, Host));
            // Mono closes only the drop-down an item is picked from: the overflow list goes with it.
            foreach (ToolStripItem i in Items)
                if (i is ToolStripDropDownItem d) d.DropDown.ItemClicked += (s, e) => OverflowButton.HideDropDown();
            ResumeLayout();
        }
    }

    // The area a toolbar docks in.
    public class C1CommandDock : Panel, ISupportInitialize
    {
        public int Id { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    // Tabbed pages; a disabled page cannot be selected and SelectedIndexChanging may cancel a change.
    public class C1DockingTab : TabControl, ISupportInitialize
    {
        public event SelectedIndexChangingEventHandler SelectedIndexChanging;

        public BorderStyle BorderStyle { get; set; }
        public bool TabsShowFocusCues { get; set; }
        public int TabsSpacing { get; set; }
        public TabStyleEnum TabStyle { get; set; }
        public TabSizeModeEnum TabSizeMode { get; set; }
        public bool SelectedTabBold { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleBase { get; set; }

        bool makingPages;

        // All pages' controls are made with the tab, as user controls on pages not yet shown fill
        // themselves in their Load, which the form's code may count on: each page is selected once,
        // quietly, and the designer's page selected again.
        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            int selected = SelectedIndex;
            if (selected < 0) return;
            makingPages = true;
            try
            {
                for (int i = 0; i < TabCount; i++)
                    if (!TabPages[i].Created) SelectedIndex = i;
                SelectedIndex = selected;
            }
            finally { makingPages = false; }
        }

        protected override void OnSelectedIndexChanged(EventArgs e) { if (!makingPages) base.OnSelectedIndexChanged(e); }
        protected override void OnSelected(TabControlEventArgs e) { if (!makingPages) base.OnSelected(e); }
        protected override void OnDeselecting(TabControlCancelEventArgs e) { if (!makingPages) base.OnDeselecting(e); }
        protected override void OnDeselected(TabControlEventArgs e) { if (!makingPages) base.OnDeselected(e); }

        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            if (makingPages) return;
            if (e.TabPage != null && !e.TabPage.Enabled) e.Cancel = true;
            if (!e.Cancel && SelectedIndexChanging != null)
            {
                var a = new SelectedIndexChangingEventArgs(e.TabPageIndex);
                SelectedIndexChanging(this, a);
                e.Cancel = a.Cancel;
            }
            base.OnSelecting(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class C1DockingTabPage : TabPage
    {
        public C1DockingTabPage() { UseVisualStyleBackColor = false; }

        public string CaptionText { get; set; }
        public bool IsSelected => Parent is TabControl t && t.SelectedTab == this;
    }
}
