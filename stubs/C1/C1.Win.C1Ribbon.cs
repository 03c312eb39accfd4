// A small stand-in for the ComponentOne ribbon library (C1.Win.C1Ribbon), written for this project.
// The ribbon is a docked panel: a top bar (application menu, quick-access links, configuration
// items) over a tab strip whose pages show the groups, each laying its items out in columns as the
// ribbon does (one ToolStrip row an item). The status bar is a StatusStrip.
// Items raise Click, CheckedChanged, PressedChanged, SelectedIndexChanged, TextChanged and
// ValueChanged as a user acts on them. Visual styles are accepted and ignored.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace C1.Win.C1Ribbon
{
    public enum VisualStyle { Custom, Office2007Blue, Office2010Blue }

    [Flags]
    public enum SupportedGroupSizing { LargeImageOnly = 1, TextAlwaysVisible = 2 }

    public enum RibbonComboBoxStyle { Default, DropDownList }

    public enum FontPadding { Padding = 1 }

    public delegate void RibbonEventHandler(object sender, RibbonEventArgs e);

    public class RibbonEventArgs : EventArgs
    {
        public RibbonEventArgs(RibbonItem item) { Item = item; }
        public RibbonItem Item { get; }
    }

    /// <summary>What shows ribbon items: the ribbon and the status bar rebuild when their items change.</summary>
    internal interface IRibbonHost
    {
        void RequestLayout();
    }

    public class RibbonCollectionBase<T> : Collection<T> where T : RibbonItem
    {
        private readonly object _owner;
        private readonly bool _setParent;

        internal RibbonCollectionBase(object owner, bool setParent = true)
        {
            _owner = owner;
            _setParent = setParent;
        }

        protected override void InsertItem(int index, T item)
        {
            base.InsertItem(index, item);
            if (_setParent && item != null) item.Parent = _owner;
            Changed();
        }

        protected override void SetItem(int index, T item)
        {
            base.SetItem(index, item);
            if (_setParent && item != null) item.Parent = _owner;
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

        private void Changed()
        {
            RibbonItem.RequestLayoutOf(_owner);
        }
    }

    public class RibbonItemCollection : RibbonCollectionBase<RibbonItem>
    {
        internal RibbonItemCollection(object owner, bool setParent = true) : base(owner, setParent) { }

        /// <summary>Adds a plain button showing the text (the combo boxes' list entries).</summary>
        public RibbonButton Add(string text)
        {
            RibbonButton b = new RibbonButton(text);
            Add(b);
            return b;
        }
    }

    public class RibbonGroupCollection : RibbonCollectionBase<RibbonGroup>
    {
        internal RibbonGroupCollection(object owner) : base(owner) { }
    }

    public class RibbonTabCollection : RibbonCollectionBase<RibbonTab>
    {
        internal RibbonTabCollection(object owner) : base(owner) { }
    }

    /// <summary>Any element of the ribbon. Each item makes one ToolStripItem that shows it.</summary>
    [ToolboxItem(false)]
    public class RibbonItem : Component
    {
        private string _text = "";
        private bool _enabled = true;
        private bool _visible = true;
        private Image _smallImage;
        private Image _largeImage;
        private string _toolTip = "";
        private ToolStripItem _view;
        internal bool LargeLayout;

        public RibbonItem() { }

        internal object Parent { get; set; }

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        /// <summary>
        /// KeyTip, Description, Font and SupportedGroupSizing are stored, but nothing in this stub
        /// reads them. In the library, key tips appear over the ribbon when Alt is pressed, and the
        /// sizing flags decide how an item shrinks as its group gets smaller.
        /// </summary>
        public string KeyTip { get; set; } = "";
        public string Description { get; set; } = "";
        public bool AllowSelection { get; set; } = true;
        public SupportedGroupSizing SupportedGroupSizing { get; set; }
        public Font Font { get; set; }

        public virtual string Text
        {
            get { return _text; }
            set { _text = value ?? ""; Refresh(); }
        }

        public virtual bool Enabled
        {
            get { return _enabled; }
            set { _enabled = value; Refresh(); }
        }

        public bool Visible
        {
            get { return _visible; }
            set
            {
                if (_visible == value) return;
                _visible = value;
                Refresh();
                RequestLayout();
            }
        }

        public Image SmallImage
        {
            get { return _smallImage; }
            set { _smallImage = value; Refresh(); }
        }

        public Image LargeImage
        {
            get { return _largeImage; }
            set { _largeImage = value; Refresh(); }
        }

        public string ToolTip
        {
            get { return _toolTip; }
            set { _toolTip = value ?? ""; Refresh(); }
        }

        /// <summary>The ribbon that shows this item, if any.</summary>
        public C1Ribbon Ribbon
        {
            get
            {
                object p = Parent;
                while (p is RibbonItem) p = ((RibbonItem)p).Parent;
                return p as C1Ribbon;
            }
        }

        public event EventHandler Click;
        public event EventHandler MouseEnter;

        protected virtual void OnClick(EventArgs e)
        {
            Click?.Invoke(this, e);
            Ribbon?.RaiseRibbonEvent(this);
        }

        /// <summary>Acts as a user's click on the item.</summary>
        public virtual void PerformClick()
        {
            if (Enabled) OnClick(EventArgs.Empty);
        }

        internal static void RequestLayoutOf(object owner)
        {
            while (owner is RibbonItem) owner = ((RibbonItem)owner).Parent;
            (owner as IRibbonHost)?.RequestLayout();
        }

        protected void RequestLayout()
        {
            RequestLayoutOf(Parent);
        }

        internal ToolStripItem View
        {
            get
            {
                if (_view == null)
                {
                    _view = CreateView();
                    _view.MouseEnter += (s, e) => MouseEnter?.Invoke(this, e);
                }
                Apply(_view);
                return _view;
            }
        }

        internal virtual ToolStripItem CreateView()
        {
            return new ToolStripLabel();
        }

        /// <summary>Brings the view up to the item's properties.</summary>
        protected void Refresh()
        {
            if (_view != null) Apply(_view);
        }

        internal virtual void Apply(ToolStripItem v)
        {
            v.Text = Text;
            v.Enabled = Enabled;
            v.Available = Visible;
            v.ToolTipText = ToolTip;
            Image img = LargeLayout ? (LargeImage ?? SmallImage) : (SmallImage ?? LargeImage);
            v.Image = img;
            if (img == null) v.DisplayStyle = ToolStripItemDisplayStyle.Text;
            else if (Text.Length == 0) v.DisplayStyle = ToolStripItemDisplayStyle.Image;
            else v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText;
            v.TextImageRelation = LargeLayout ? TextImageRelation.ImageAboveText : TextImageRelation.ImageBeforeText;
            v.ImageScaling = img != null && (img.Width > 32 || img.Height > 32) ? ToolStripItemImageScaling.SizeToFit : ToolStripItemImageScaling.None;
        }

        /// <summary>Shown large in a group, alone in its column (a button with a large image).</summary>
        internal virtual bool Large { get { return false; } }

        /// <summary>Adds the views of this item to a strip (a toolbar puts its own items inline).</summary>
        internal virtual void AddViews(ToolStripItemCollection target, bool large)
        {
            LargeLayout = large;
            target.Add(View);
        }
    }

    public class RibbonSeparator : RibbonItem
    {
        internal override ToolStripItem CreateView() { return new ToolStripSeparator(); }

        internal override void Apply(ToolStripItem v) { v.Available = Visible; }
    }

    public class RibbonLabel : RibbonItem
    {
        public RibbonLabel() { }
        public RibbonLabel(string text) { Text = text; }

        public int MaxTextWidth { get; set; }
        public int MinTextWidth { get; set; }
    }

    public class RibbonButton : RibbonItem
    {
        public RibbonButton() { }
        public RibbonButton(string text) { Text = text; }

        internal override bool Large { get { return LargeImage != null; } }

        internal override ToolStripItem CreateView()
        {
            ToolStripButton b = new ToolStripButton();
            b.Click += (s, e) => PerformClick();
            return b;
        }
    }

    /// <summary>A button that stays pressed until clicked again.</summary>
    public class RibbonToggleButton : RibbonButton
    {
        private bool _pressed;

        public event EventHandler PressedChanged;

        public bool Pressed
        {
            get { return _pressed; }
            set
            {
                if (_pressed == value) return;
                _pressed = value;
                Refresh();
                PressedChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public override void PerformClick()
        {
            if (!Enabled) return;
            Pressed = !Pressed;
            OnClick(EventArgs.Empty);
        }

        internal override void Apply(ToolStripItem v)
        {
            base.Apply(v);
            ((ToolStripButton)v).Checked = _pressed;
        }
    }

    /// <summary>A check box; clicking it turns the check on or off.</summary>
    public class RibbonCheckBox : RibbonButton
    {
        private bool _checked;

        public event EventHandler CheckedChanged;

        public bool Checked
        {
            get { return _checked; }
            set
            {
                if (_checked == value) return;
                _checked = value;
                Refresh();
                CheckedChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public override void PerformClick()
        {
            if (!Enabled) return;
            Checked = !Checked;
            OnClick(EventArgs.Empty);
        }

        internal override bool Large { get { return false; } }

        internal override ToolStripItem CreateView()
        {
            CheckBox box = new CheckBox { AutoSize = true };
            box.Click += (s, e) => PerformClick();
            box.AutoCheck = false;
            return new ToolStripControlHost(box);
        }

        internal override void Apply(ToolStripItem v)
        {
            CheckBox box = (CheckBox)((ToolStripControlHost)v).Control;
            box.Text = Text;
            box.Checked = _checked;
            v.Enabled = Enabled;
            v.Available = Visible;
            v.ToolTipText = ToolTip;
        }
    }

    /// <summary>An item that holds other items.</summary>
    public class RibbonItemContainer : RibbonItem
    {
        public RibbonItemContainer()
        {
            Items = new RibbonItemCollection(this);
        }

        public RibbonItemCollection Items { get; }
    }

    /// <summary>A row of small items shown inline in its group.</summary>
    public class RibbonToolBar : RibbonItemContainer
    {
        public int MarginTop { get; set; }
        public int MarginBottom { get; set; }

        internal override void AddViews(ToolStripItemCollection target, bool large)
        {
            if (!Visible) return;
            foreach (RibbonItem item in Items) item.AddViews(target, false);
        }
    }

    /// <summary>An item that drops down a list of items.</summary>
    public class RibbonDropDownBase : RibbonItemContainer
    {
        internal override bool Large { get { return LargeImage != null; } }

        internal override ToolStripItem CreateView()
        {
            return new ToolStripDropDownButton();
        }

        internal override void AddViews(ToolStripItemCollection target, bool large)
        {
            base.AddViews(target, large);
            ToolStripDropDownItem v = (ToolStripDropDownItem)View;
            v.DropDownItems.Clear();
            foreach (RibbonItem item in Items) item.AddViews(v.DropDownItems, false);
        }
    }

    public class RibbonMenu : RibbonDropDownBase { }

    /// <summary>A button (raises Click) with a drop-down of more items.</summary>
    public class RibbonSplitButton : RibbonDropDownBase
    {
        internal override ToolStripItem CreateView()
        {
            ToolStripSplitButton b = new ToolStripSplitButton();
            b.ButtonClick += (s, e) => PerformClick();
            return b;
        }
    }

    /// <summary>A row of the application menu's panes: shows its items' text and raises Click.</summary>
    public class RibbonListItem : RibbonItemContainer
    {
        public RibbonListItem() { }

        public RibbonListItem(RibbonItem item)
        {
            Items.Add(item);
        }

        public override string Text
        {
            get
            {
                if (base.Text.Length > 0) return base.Text;
                string s = "";
                foreach (RibbonItem i in Items)
                    if (i.Text.Length > 0) s += (s.Length > 0 ? " " : "") + i.Text;
                return s;
            }
            set { base.Text = value; }
        }

        internal override ToolStripItem CreateView()
        {
            if (Items.Count == 1 && Items[0] is RibbonSeparator) return new ToolStripSeparator();
            if (!AllowSelection) return new ToolStripLabel();
            ToolStripMenuItem m = new ToolStripMenuItem();
            m.Click += (s, e) => PerformClick();
            return m;
        }

        internal override void Apply(ToolStripItem v)
        {
            base.Apply(v);
            if (v.Image == null)
                foreach (RibbonItem i in Items)
                    if (i.SmallImage != null) { v.Image = i.SmallImage; v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText; break; }
        }
    }

    /// <summary>
    /// A group of a tab: its items in columns as the ribbon lays them out (a large button alone, other
    /// items up to three one under another, a separator closing a column), each item on a ToolStrip
    /// row, and the group's caption below.
    /// </summary>
    public class RibbonGroup : RibbonItem
    {
        private FlowLayoutPanel _panel;
        private FlowLayoutPanel _columns;
        private Label _caption;
        private LinkLabel _launcher;

        public RibbonGroup()
        {
            Items = new RibbonItemCollection(this);
        }

        public RibbonItemCollection Items { get; }
        public bool HasLauncherButton { get; set; }
        public FontPadding FontPadding { get; set; }

        public event EventHandler DialogLauncherClick;

        public void PerformDialogLauncherClick()
        {
            DialogLauncherClick?.Invoke(this, EventArgs.Empty);
        }

        internal Control GetPanel()
        {
            if (_panel == null)
            {
                _panel = new FlowLayoutPanel
                {
                    FlowDirection = FlowDirection.TopDown,
                    WrapContents = false,
                    AutoSize = true,
                    AutoSizeMode = AutoSizeMode.GrowAndShrink,
                    BorderStyle = BorderStyle.FixedSingle,
                    Margin = new Padding(2),
                };
                _columns = new FlowLayoutPanel { AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, WrapContents = false, Margin = Padding.Empty };
                FlowLayoutPanel bottom = new FlowLayoutPanel { AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, WrapContents = false, Margin = Padding.Empty };
                _caption = new Label { AutoSize = true, ForeColor = SystemColors.GrayText, Margin = new Padding(3, 2, 3, 2) };
                // The dialog launcher is a "..." link placed after the caption, while the library
                // draws a small launcher icon in the corner of the group's caption bar. Either
                // way, a click raises DialogLauncherClick.
                _launcher = new LinkLabel { Text = "...", AutoSize = true, Margin = new Padding(3, 2, 3, 2) };
                _launcher.Click += (s, e) => PerformDialogLauncherClick();
                bottom.Controls.Add(_caption);
                bottom.Controls.Add(_launcher);
                _panel.Controls.Add(_columns);
                _panel.Controls.Add(bottom);
            }
            _caption.Text = Text;
            _launcher.Visible = HasLauncherButton;
            _panel.Enabled = Enabled;
            _columns.SuspendLayout();
            while (_columns.Controls.Count > 0)
            {
                Control old = _columns.Controls[0];
                foreach (Control row in old.Controls)
                    if (row is ToolStrip) ((ToolStrip)row).Items.Clear(); // the items' views are kept
                old.Dispose();
            }
            FlowLayoutPanel column = null;
            foreach (RibbonItem item in Items)
            {
                if (!item.Visible) continue;
                if (item is RibbonSeparator)
                {
                    if (column != null) _columns.Controls.Add(new Panel { Width = 1, BackColor = SystemColors.ControlDark, Margin = new Padding(2, 3, 2, 3) });
                    column = null;
                    continue;
                }
                bool large = item.Large;
                if (large || column == null || column.Controls.Count == 3)
                {
                    column = new FlowLayoutPanel { FlowDirection = FlowDirection.TopDown, WrapContents = false, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, Margin = Padding.Empty };
                    _columns.Controls.Add(column);
                }
                ToolStrip row = new ToolStrip
                {
                    GripStyle = ToolStripGripStyle.Hidden,
                    CanOverflow = false,
                    Dock = DockStyle.None,
                    AutoSize = true,
                    ImageScalingSize = new Size(32, 32),
                    RenderMode = ToolStripRenderMode.System,
                    Padding = Padding.Empty,
                    Margin = Padding.Empty,
                };
                item.AddViews(row.Items, large);
                column.Controls.Add(row);
                if (large) column = null;
            }
            int height = 0;
            foreach (Control c in _columns.Controls) height = Math.Max(height, c.PreferredSize.Height);
            foreach (Control c in _columns.Controls)
                if (c is Panel && !(c is FlowLayoutPanel)) c.Height = height - c.Margin.Vertical;
            _columns.ResumeLayout();
            return _panel;
        }

        internal override void Apply(ToolStripItem v) { }

        public override string Text
        {
            get { return base.Text; }
            set { base.Text = value; if (_caption != null) _caption.Text = base.Text; }
        }

        public override bool Enabled
        {
            get { return base.Enabled; }
            set { base.Enabled = value; if (_panel != null) _panel.Enabled = value; }
        }
    }

    /// <summary>A tab of the ribbon: a page showing its groups side by side.</summary>
    public class RibbonTab : RibbonItem
    {
        private TabPage _page;
        private FlowLayoutPanel _flow;
        private bool _selected;

        public RibbonTab()
        {
            Groups = new RibbonGroupCollection(this);
        }

        public RibbonGroupCollection Groups { get; }

        public bool Selected
        {
            get
            {
                TabControl tc = _page?.Parent as TabControl;
                return tc != null ? tc.SelectedTab == _page : _selected;
            }
            set
            {
                _selected = value;
                if (!value) return;
                TabControl tc = _page?.Parent as TabControl;
                if (tc != null) tc.SelectedTab = _page;
                else Ribbon?.SelectOnLayout(this);
            }
        }

        internal TabPage GetPage()
        {
            if (_page == null)
            {
                _page = new TabPage { UseVisualStyleBackColor = true };
                // Groups here never collapse into a drop-down when the window narrows. The page
                // scrolls sideways instead, whereas the library shrinks groups and finally
                // collapses them into buttons.
                _flow = new FlowLayoutPanel { Dock = DockStyle.Fill, WrapContents = false, AutoScroll = true };
                _page.Controls.Add(_flow);
            }
            _page.Text = Text;
            _page.Enabled = Enabled;
            _page.Tag = this;
            _flow.SuspendLayout();
            _flow.Controls.Clear();
            foreach (RibbonGroup g in Groups)
                if (g.Visible) _flow.Controls.Add(g.GetPanel());
            _flow.ResumeLayout();
            return _page;
        }

        internal override void Apply(ToolStripItem v) { }

        public override string Text
        {
            get { return base.Text; }
            set { base.Text = value; if (_page != null) _page.Text = base.Text; }
        }

        public override bool Enabled
        {
            get { return base.Enabled; }
            set { base.Enabled = value; if (_page != null) _page.Enabled = value; }
        }
    }

    /// <summary>An item made of a caption and an edit control (text, combo and numeric boxes...).</summary>
    public abstract class RibbonEditBase : RibbonItem
    {
        private Panel _panel;
        private Label _label;
        private string _caption = "";
        protected Control Editor;
        private bool _sync;

        public event EventHandler TextChanged;
        public event KeyPressEventHandler KeyPress;
        public event EventHandler Enter;
        public event EventHandler Leave;

        public string Label
        {
            get { return _caption; }
            set { _caption = value ?? ""; Refresh(); }
        }

        public int LabelWidth { get; set; } = -1;
        public int TextAreaWidth { get; set; } = 80;
        public int MaxLength { get; set; } = 32767;
        public HorizontalAlignment TextAlign { get; set; }

        protected abstract Control CreateEditor();

        protected abstract string EditorText { get; }

        protected virtual void SetEditorText(string text) { }

        internal override ToolStripItem CreateView()
        {
            _panel = new Panel();
            _label = new Label { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft };
            Editor = CreateEditor();
            Editor.TextChanged += (s, e) => { if (!_sync) Text = EditorText; };
            Editor.KeyPress += (s, e) => KeyPress?.Invoke(this, e);
            Editor.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) Commit(); };
            Editor.Enter += (s, e) => Enter?.Invoke(this, e);
            Editor.Leave += (s, e) => { Commit(); Leave?.Invoke(this, e); };
            _panel.Controls.Add(_label);
            _panel.Controls.Add(Editor);
            return new ToolStripControlHost(_panel) { AutoSize = false };
        }

        protected virtual void Commit() { }

        internal override void Apply(ToolStripItem v)
        {
            _sync = true;
            try
            {
                ApplyEditor();
                if (Editor.Text != Text) SetEditorText(Text);
            }
            finally { _sync = false; }
            int lw = _caption.Length == 0 ? 0 : (LabelWidth > 0 ? LabelWidth : TextRenderer.MeasureText(_caption, _label.Font).Width + 4);
            int h = Math.Max(Editor.PreferredSize.Height, 20);
            // The text area holds the box's longest text whole; a spin or drop-down button comes beside it.
            int area = TextAreaWidth > 0 ? TextAreaWidth : 80;
            foreach (string t in Contents) area = Math.Max(area, TextRenderer.MeasureText(t, Editor.Font).Width + 8);
            _label.Text = _caption;
            _label.SetBounds(0, 0, lw, h);
            Editor.SetBounds(lw, 0, area + ButtonWidth, h);
            _panel.Size = new Size(Editor.Right, h);
            v.Size = _panel.Size;
            v.Enabled = Enabled;
            v.Available = Visible;
            v.ToolTipText = ToolTip;
        }

        protected virtual void ApplyEditor() { }

        /// <summary>The texts the box shows.</summary>
        protected virtual string[] Contents { get { return new[] { Text }; } }

        /// <summary>The width of the box's spin or drop-down button.</summary>
        protected virtual int ButtonWidth { get { return 0; } }

        /// <summary>Keeps a new text without raising TextChanged (the caller raises its events).</summary>
        protected void StoreText(string text)
        {
            base.Text = text;
        }

        protected virtual void OnTextChanged(EventArgs e)
        {
            TextChanged?.Invoke(this, e);
        }

        public override string Text
        {
            get { return base.Text; }
            set
            {
                string v = value ?? "";
                if (v == base.Text) return;
                base.Text = v;
                OnTextChanged(EventArgs.Empty);
            }
        }
    }

    /// <summary>A text box with an optional caption; ChangeCommitted comes on Enter or on leaving it.</summary>
    public class RibbonTextBox : RibbonEditBase
    {
        private string _committed = "";

        public event EventHandler ChangeCommitted;

        public bool AcceptsReturn { get; set; }

        protected override Control CreateEditor()
        {
            return new TextBox();
        }

        protected override string EditorText { get { return Editor.Text; } }

        protected override void SetEditorText(string text) { Editor.Text = text; }

        protected override void ApplyEditor()
        {
            TextBox tb = (TextBox)Editor;
            tb.TextAlign = TextAlign;
            tb.MaxLength = MaxLength;
        }

        protected override void Commit()
        {
            if (Text == _committed) return;
            _committed = Text;
            ChangeCommitted?.Invoke(this, EventArgs.Empty);
        }
    }

    /// <summary>A combo box whose list entries are the texts of its items.</summary>
    public class RibbonComboBox : RibbonEditBase
    {
        private int _selectedIndex = -1;
        private bool _fill;

        public RibbonComboBox()
        {
            Items = new RibbonItemCollection(this);
        }

        public RibbonItemCollection Items { get; }
        public RibbonComboBoxStyle DropDownStyle { get; set; }
        public int MaxDropDownItems { get; set; } = 8;

        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex
        {
            get { return _selectedIndex < Items.Count ? _selectedIndex : -1; }
            set
            {
                if (value < -1 || value >= Items.Count) throw new ArgumentOutOfRangeException(nameof(value));
                if (value == _selectedIndex) return;
                _selectedIndex = value;
                if (value >= 0) StoreText(Items[value].Text);
                else if (DropDownStyle == RibbonComboBoxStyle.DropDownList) StoreText("");
                Refresh();
                SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
                OnTextChanged(EventArgs.Empty);
            }
        }

        public override string Text
        {
            get { return base.Text; }
            set
            {
                string v = value ?? "";
                for (int i = 0; i < Items.Count; i++)
                    if (Items[i].Text == v) { SelectedIndex = i; return; }
                if (DropDownStyle == RibbonComboBoxStyle.DropDownList) return;
                _selectedIndex = -1;
                base.Text = v;
            }
        }

        protected override Control CreateEditor()
        {
            ComboBox cb = new ComboBox();
            cb.SelectedIndexChanged += (s, e) => { if (!_fill && cb.SelectedIndex >= 0) SelectedIndex = cb.SelectedIndex; };
            return cb;
        }

        protected override string EditorText { get { return Editor.Text; } }

        protected override int ButtonWidth { get { return SystemInformation.VerticalScrollBarWidth; } }

        protected override void SetEditorText(string text)
        {
            if (((ComboBox)Editor).DropDownStyle != ComboBoxStyle.DropDownList) Editor.Text = text;
        }

        protected override void ApplyEditor()
        {
            ComboBox cb = (ComboBox)Editor;
            _fill = true;
            try
            {
                cb.DropDownStyle = DropDownStyle == RibbonComboBoxStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
                cb.MaxDropDownItems = Math.Max(1, MaxDropDownItems);
                cb.BeginUpdate();
                cb.Items.Clear();
                foreach (RibbonItem i in Items) cb.Items.Add(i.Text);
                cb.EndUpdate();
                cb.SelectedIndex = SelectedIndex;
            }
            finally { _fill = false; }
        }
    }

    /// <summary>A combo box listing the installed font families.</summary>
    public class RibbonFontComboBox : RibbonComboBox
    {
        public RibbonFontComboBox()
        {
            foreach (FontFamily f in FontFamily.Families) Items.Add(f.Name);
        }
    }

    /// <summary>A numeric up-down box.</summary>
    public class RibbonNumericBox : RibbonEditBase
    {
        private decimal _value;

        public decimal Minimum { get; set; }
        public decimal Maximum { get; set; } = 100;
        public decimal Increment { get; set; } = 1;
        public int DecimalPlaces { get; set; }
        public string Format { get; set; } = "";

        public event EventHandler ValueChanged;

        public decimal Value
        {
            get { return _value; }
            set
            {
                if (_value == value) return;
                _value = value;
                StoreText(FormatValue(value));
                Refresh();
                ValueChanged?.Invoke(this, EventArgs.Empty);
                OnTextChanged(EventArgs.Empty);
            }
        }

        private string FormatValue(decimal v)
        {
            return Format.Length > 0 ? v.ToString(Format, CultureInfo.CurrentCulture) : v.ToString("F" + DecimalPlaces, CultureInfo.CurrentCulture);
        }

        public override string Text
        {
            get { return base.Text.Length == 0 ? FormatValue(_value) : base.Text; }
            set
            {
                decimal d;
                string s = (value ?? "").Trim();
                int cut = 0;
                while (cut < s.Length && (char.IsDigit(s[cut]) || "+-.,".IndexOf(s[cut]) >= 0)) cut++;
                if (decimal.TryParse(s.Substring(0, cut), NumberStyles.Number, CultureInfo.CurrentCulture, out d)) Value = d;
            }
        }

        protected override Control CreateEditor()
        {
            NumericUpDown n = new NumericUpDown();
            // The editor's own set-up (range, then value) is no change of the box's value.
            n.ValueChanged += (s, e) => { if (!_applying) Value = n.Value; };
            return n;
        }

        protected override string EditorText { get { return FormatValue(_value); } }

        protected override string[] Contents { get { return new[] { FormatValue(Minimum), FormatValue(Maximum), Text }; } }

        protected override int ButtonWidth { get { return SystemInformation.VerticalScrollBarWidth; } }

        protected override void ApplyEditor()
        {
            NumericUpDown n = (NumericUpDown)Editor;
            _applying = true;
            n.Minimum = Math.Min(Minimum, _value);
            n.Maximum = Math.Max(Maximum, _value);
            n.Increment = Increment;
            n.DecimalPlaces = DecimalPlaces;
            // Mono's up-down box puts its spin buttons over the right end of its text.
            n.TextAlign = TextAlign == HorizontalAlignment.Right ? HorizontalAlignment.Left : TextAlign;
            n.Value = _value;
            _applying = false;
        }

        private bool _applying;
    }

    /// <summary>A track bar.</summary>
    public class RibbonTrackBar : RibbonItem
    {
        private int _value;

        public int Minimum { get; set; }
        public int Maximum { get; set; } = 100;

        public event EventHandler ValueChanged;

        public int Value
        {
            get { return _value; }
            set
            {
                if (_value == value) return;
                _value = value;
                Refresh();
                ValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        internal override ToolStripItem CreateView()
        {
            TrackBar t = new TrackBar { AutoSize = false, Height = 24, Width = 120, TickStyle = TickStyle.None };
            t.ValueChanged += (s, e) => Value = t.Value;
            return new ToolStripControlHost(t);
        }

        internal override void Apply(ToolStripItem v)
        {
            TrackBar t = (TrackBar)((ToolStripControlHost)v).Control;
            t.Minimum = Math.Min(Minimum, _value);
            t.Maximum = Math.Max(Maximum, _value);
            t.Value = _value;
            v.Enabled = Enabled;
            v.Available = Visible;
            v.ToolTipText = ToolTip;
        }
    }

    /// <summary>A colour button: the button part raises Click, the drop-down picks a colour.</summary>
    public class RibbonColorPicker : RibbonItem
    {
        private Color _color = Color.Empty;
        private Bitmap _swatch;

        public Color DefaultColor { get; set; } = Color.Black;
        public Color AutomaticColor { get; set; } = Color.Black;
        public bool ShowAutomaticColor { get; set; }

        public event EventHandler SelectedColorChanged;

        public Color Color
        {
            get { return _color; }
            set
            {
                if (_color == value) return;
                _color = value;
                Refresh();
                SelectedColorChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        /// <summary>Shows the colour dialog; a colour chosen there becomes the picker's colour.</summary>
        public void ChooseColor()
        {
            using (ColorDialog d = new ColorDialog { Color = _color.IsEmpty ? DefaultColor : _color, FullOpen = true })
                if (d.ShowDialog() == DialogResult.OK) Color = d.Color;
        }

        internal override ToolStripItem CreateView()
        {
            ToolStripSplitButton b = new ToolStripSplitButton();
            b.ButtonClick += (s, e) => PerformClick();
            // The drop-down holds only these two entries. The library's picker also shows a grid
            // of theme and standard colours to choose from directly.
            ToolStripMenuItem auto = new ToolStripMenuItem("Automatic");
            auto.Click += (s, e) => Color = AutomaticColor;
            ToolStripMenuItem more = new ToolStripMenuItem("More colors...");
            more.Click += (s, e) => ChooseColor();
            b.DropDownItems.Add(auto);
            b.DropDownItems.Add(more);
            return b;
        }

        internal override void Apply(ToolStripItem v)
        {
            base.Apply(v);
            ((ToolStripSplitButton)v).DropDownItems[0].Available = ShowAutomaticColor;
            Image src = SmallImage;
            if (_swatch == null) _swatch = new Bitmap(16, 16);
            using (Graphics g = Graphics.FromImage(_swatch))
            {
                g.Clear(Color.Transparent);
                if (src != null) g.DrawImage(src, 0, 0, 16, 12);
                using (SolidBrush b = new SolidBrush(_color.IsEmpty ? DefaultColor : _color))
                    g.FillRectangle(b, 0, src != null ? 12 : 0, 16, src != null ? 4 : 16);
            }
            v.Image = _swatch;
            v.ImageScaling = ToolStripItemImageScaling.None;
            v.TextImageRelation = TextImageRelation.ImageBeforeText;
            v.DisplayStyle = Text.Length == 0 ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText;
        }
    }

    /// <summary>The application menu: a drop-down at the left of the ribbon's top bar.</summary>
    public class RibbonApplicationMenu : RibbonItem
    {
        public RibbonApplicationMenu()
        {
            LeftPaneItems = new RibbonItemCollection(this);
            RightPaneItems = new RibbonItemCollection(this);
            BottomPaneItems = new RibbonItemCollection(this);
        }

        public RibbonItemCollection LeftPaneItems { get; }
        public RibbonItemCollection RightPaneItems { get; }
        public RibbonItemCollection BottomPaneItems { get; }
        public int DropDownWidth { get; set; }

        public event EventHandler DoubleClick;

        internal override ToolStripItem CreateView()
        {
            ToolStripDropDownButton b = new ToolStripDropDownButton { ShowDropDownArrow = false };
            b.DoubleClickEnabled = true;
            b.DoubleClick += (s, e) => DoubleClick?.Invoke(this, e);
            return b;
        }

        internal override void Apply(ToolStripItem v)
        {
            base.Apply(v);
            if (Text.Length == 0) { v.Text = "File"; v.DisplayStyle = ToolStripItemDisplayStyle.Text; }
        }

        internal override void AddViews(ToolStripItemCollection target, bool large)
        {
            base.AddViews(target, false);
            ToolStripDropDownButton b = (ToolStripDropDownButton)View;
            b.DropDownItems.Clear();
            // The left, right and bottom panes become one list here, with separators between them.
            // The library's application menu shows the left and right panes side by side and the
            // bottom pane below them.
            RibbonItemCollection[] panes = { LeftPaneItems, RightPaneItems, BottomPaneItems };
            foreach (RibbonItemCollection pane in panes)
            {
                if (pane.Count == 0) continue;
                if (b.DropDownItems.Count > 0) b.DropDownItems.Add(new ToolStripSeparator());
                foreach (RibbonItem item in pane) item.AddViews(b.DropDownItems, false);
            }
            if (DropDownWidth > 0) b.DropDown.MinimumSize = new Size(DropDownWidth, 0);
        }
    }

    /// <summary>A bar of the ribbon that holds items (configuration, top and bottom toolbars).</summary>
    public class RibbonToolBarBase : RibbonItemContainer
    {
        internal override void AddViews(ToolStripItemCollection target, bool large)
        {
            foreach (RibbonItem item in Items) item.AddViews(target, false);
        }
    }

    public class RibbonConfigToolBar : RibbonToolBarBase { }

    public class RibbonTopToolBar : RibbonToolBarBase { }

    public class RibbonBottomToolBar : RibbonToolBarBase { }

    /// <summary>The quick-access toolbar: links to items shown elsewhere; a link's click clicks the item.</summary>
    public class RibbonQat : RibbonItem
    {
        public RibbonQat()
        {
            ItemLinks = new RibbonItemCollection(this, false);
            Items = new RibbonItemCollection(this);
        }

        public RibbonItemCollection ItemLinks { get; }
        public RibbonItemCollection Items { get; }

        internal override void AddViews(ToolStripItemCollection target, bool large)
        {
            if (!Visible) return;
            foreach (RibbonItem item in Items) item.AddViews(target, false);
            foreach (RibbonItem item in ItemLinks)
            {
                RibbonItem linked = item;
                ToolStripButton b = new ToolStripButton(linked.Text, linked.SmallImage ?? linked.LargeImage);
                b.DisplayStyle = b.Image != null ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.Text;
                b.ImageScaling = ToolStripItemImageScaling.SizeToFit;
                b.ToolTipText = linked.ToolTip.Length > 0 ? linked.ToolTip : linked.Text;
                b.Enabled = linked.Enabled;
                b.Click += (s, e) => linked.PerformClick();
                target.Add(b);
            }
        }
    }

    /// <summary>The ribbon: a docked panel with a top bar and a tab strip with the groups.</summary>
    public class C1Ribbon : Control, ISupportInitialize, IRibbonHost
    {
        private readonly ToolStrip _bar;
        private readonly TabControl _tabs;
        private RibbonApplicationMenu _appMenu;
        private RibbonQat _qat;
        private RibbonConfigToolBar _config;
        private RibbonTopToolBar _top;
        private RibbonBottomToolBar _bottom;
        private bool _pending;
        private int _initCount;
        private RibbonTab _toSelect;

        public C1Ribbon()
        {
            Tabs = new RibbonTabCollection(this);
            _tabs = new TabControl { Dock = DockStyle.Fill };
            _bar = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, RenderMode = ToolStripRenderMode.System };
            Controls.Add(_tabs);
            Controls.Add(_bar);
            Dock = DockStyle.Top;
            Height = 150;
        }

        public RibbonTabCollection Tabs { get; }
        public C1.Framework.AutoSizeElement AutoSizeElement { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public bool Selectable { get; set; } = true;

        public event RibbonEventHandler RibbonEvent;

        public RibbonApplicationMenu ApplicationMenuHolder { get { return ApplicationMenu; } set { _appMenu = Own(value); RequestLayout(); } }
        public RibbonQat QatHolder { get { return Qat; } set { _qat = Own(value); RequestLayout(); } }
        public RibbonConfigToolBar ConfigToolBarHolder { get { return ConfigToolBar; } set { _config = Own(value); RequestLayout(); } }
        public RibbonTopToolBar TopToolBarHolder { get { return TopToolBar; } set { _top = Own(value); RequestLayout(); } }
        public RibbonBottomToolBar BottomToolBarHolder { get { return BottomToolBar; } set { _bottom = Own(value); RequestLayout(); } }

        public RibbonApplicationMenu ApplicationMenu { get { return _appMenu ?? (_appMenu = Own(new RibbonApplicationMenu())); } }
        public RibbonQat Qat { get { return _qat ?? (_qat = Own(new RibbonQat())); } }
        public RibbonConfigToolBar ConfigToolBar { get { return _config ?? (_config = Own(new RibbonConfigToolBar())); } }
        public RibbonTopToolBar TopToolBar { get { return _top ?? (_top = Own(new RibbonTopToolBar())); } }
        public RibbonBottomToolBar BottomToolBar { get { return _bottom ?? (_bottom = Own(new RibbonBottomToolBar())); } }

        private T Own<T>(T item) where T : RibbonItem
        {
            if (item != null) item.Parent = this;
            return item;
        }

        internal void RaiseRibbonEvent(RibbonItem item)
        {
            RibbonEvent?.Invoke(this, new RibbonEventArgs(item));
        }

        internal void SelectOnLayout(RibbonTab tab)
        {
            _toSelect = tab;
            RequestLayout();
        }

        public void BeginInit() { _initCount++; }

        public void EndInit()
        {
            if (_initCount > 0) _initCount--;
            RequestLayout();
        }

        public void RequestLayout()
        {
            if (_initCount > 0 || _pending || !IsHandleCreated) return;
            _pending = true;
            BeginInvoke((MethodInvoker)Rebuild);
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            Rebuild();
        }

        /// <summary>Shows the current tabs, groups and items.</summary>
        public void Rebuild()
        {
            _pending = false;
            SuspendLayout();
            _bar.SuspendLayout();
            _bar.Items.Clear();
            ApplicationMenu.AddViews(_bar.Items, false);
            Qat.AddViews(_bar.Items, false);
            TopToolBar.AddViews(_bar.Items, false);
            int n = _bar.Items.Count;
            ConfigToolBar.AddViews(_bar.Items, false);
            for (int i = n; i < _bar.Items.Count; i++) _bar.Items[i].Alignment = ToolStripItemAlignment.Right;
            _bar.ResumeLayout();
            // That layout measures a scaled image only once its item is on the bar, and places a
            // right-aligned item by its width before: lay the bar out again at the widths now known.
            for (int i = n; i < _bar.Items.Count; i++) _bar.Items[i].Size = _bar.Items[i].GetPreferredSize(Size.Empty);
            _bar.PerformLayout();

            RibbonTab selected = _toSelect ?? _tabs.SelectedTab?.Tag as RibbonTab;
            _toSelect = null;
            _tabs.SuspendLayout();
            _tabs.TabPages.Clear();
            foreach (RibbonTab t in Tabs)
                if (t.Visible) _tabs.TabPages.Add(t.GetPage());
            if (selected != null && selected.Visible) _tabs.SelectedTab = selected.GetPage();
            _tabs.ResumeLayout();
            // As high as the top bar, the tab strip and the highest group, with room for the scroll bar
            // of a tab wider than the window.
            int groups = 0;
            foreach (TabPage p in _tabs.TabPages)
                foreach (Control g in p.Controls[0].Controls) groups = Math.Max(groups, g.PreferredSize.Height + g.Margin.Vertical);
            Height = _bar.PreferredSize.Height + _tabs.Height - _tabs.DisplayRectangle.Height + groups + SystemInformation.HorizontalScrollBarHeight;
            ResumeLayout();
        }
    }

    /// <summary>A form that holds a ribbon.</summary>
    public class C1RibbonForm : Form
    {
        /// <summary>
        /// This is a plain Form. The library's ribbon form draws its own title bar to match the
        /// ribbon, which does not happen in this stub.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public VisualStyle VisualStyleHolder { get; set; }
    }

    /// <summary>The status bar: a StatusStrip showing the left pane's items, then the right pane's.</summary>
    public class C1StatusBar : StatusStrip, ISupportInitialize, IRibbonHost
    {
        private bool _pending;
        private int _initCount;
        private readonly ToolStripStatusLabel _spring = new ToolStripStatusLabel { Spring = true };

        public C1StatusBar()
        {
            LeftPaneItems = new RibbonItemCollection(this);
            RightPaneItems = new RibbonItemCollection(this);
        }

        public RibbonItemCollection LeftPaneItems { get; }
        public RibbonItemCollection RightPaneItems { get; }
        public int RightPaneWidth { get; set; }
        public C1.Framework.AutoSizeElement AutoSizeElement { get; set; }
        public VisualStyle VisualStyle { get; set; }

        public void BeginInit() { _initCount++; }

        public void EndInit()
        {
            if (_initCount > 0) _initCount--;
            RequestLayout();
        }

        public void RequestLayout()
        {
            if (_initCount > 0 || _pending || !IsHandleCreated) return;
            _pending = true;
            BeginInvoke((MethodInvoker)Rebuild);
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            Rebuild();
        }

        private void Rebuild()
        {
            _pending = false;
            SuspendLayout();
            Items.Clear();
            foreach (RibbonItem i in LeftPaneItems) i.AddViews(Items, false);
            Items.Add(_spring);
            foreach (RibbonItem i in RightPaneItems) i.AddViews(Items, false);
            ResumeLayout();
        }
    }
}

namespace C1.Win.C1Ribbon.Localization
{
    /// <summary>Marks the namespace, which a program imports and calls nothing from.</summary>
    public static class LocalizationNamespace { }
}
