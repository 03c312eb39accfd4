// A small stand-in for the ComponentOne input panel (C1.Win.C1InputPanel), written for this project.
// The panel shows its items top to bottom as standard labels, buttons, check and radio buttons.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1InputPanel
{
    public class C1InputPanel : FlowLayoutPanel
    {
        public C1InputPanel()
        {
            FlowDirection = FlowDirection.TopDown;
            WrapContents = false;
            AutoScroll = true;
            Items = new InputComponentCollection(this);
        }

        public InputComponentCollection Items { get; }
    }

    public class InputComponentCollection : Collection<InputComponent>
    {
        private readonly C1InputPanel _panel;

        internal InputComponentCollection(C1InputPanel panel) { _panel = panel; }

        protected override void InsertItem(int index, InputComponent item)
        {
            base.InsertItem(index, item);
            _panel.Controls.Add(item.Control);
            _panel.Controls.SetChildIndex(item.Control, index);
        }

        protected override void RemoveItem(int index)
        {
            _panel.Controls.Remove(this[index].Control);
            base.RemoveItem(index);
        }

        protected override void ClearItems()
        {
            foreach (InputComponent c in this) _panel.Controls.Remove(c.Control);
            base.ClearItems();
        }
    }

    /// <summary>An item of the panel, shown by a standard control.</summary>
    public abstract class InputComponent : Component
    {
        private Control _control;
        private readonly ToolTip _tip = new ToolTip();
        private string _toolTipText = "";

        internal Control Control
        {
            get
            {
                if (_control == null)
                {
                    _control = CreateControl();
                    _control.AutoSize = true;
                    _control.Click += (s, e) => Click?.Invoke(this, e);
                }
                return _control;
            }
        }

        protected abstract Control CreateControl();

        public event EventHandler Click;

        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public string Text { get { return Control.Text; } set { Control.Text = value; } }
        public bool Enabled { get { return Control.Enabled; } set { Control.Enabled = value; } }
        public bool Visible { get { return Control.Visible; } set { Control.Visible = value; } }

        public string ToolTipText
        {
            get { return _toolTipText; }
            set { _toolTipText = value ?? ""; _tip.SetToolTip(Control, _toolTipText); }
        }
    }

    public class InputLabel : InputComponent
    {
        protected override Control CreateControl() { return new Label(); }
    }

    public class InputGroupHeader : InputComponent
    {
        protected override Control CreateControl() { return new Label { Font = new Font(Control.DefaultFont, FontStyle.Bold) }; }
    }

    public class InputButton : InputComponent
    {
        protected override Control CreateControl() { return new Button(); }
    }

    public class InputCheckBox : InputComponent
    {
        protected override Control CreateControl() { return new CheckBox(); }

        public bool Checked { get { return ((CheckBox)Control).Checked; } set { ((CheckBox)Control).Checked = value; } }
    }

    public class InputRadioButton : InputComponent
    {
        /// <summary>
        /// Each radio button is a child of the same panel, so WinForms lets only one of them be
        /// checked across the whole panel. The library's InputRadioButton groups its buttons by its
        /// GroupName instead.
        /// </summary>
        protected override Control CreateControl() { return new RadioButton(); }

        public bool Checked { get { return ((RadioButton)Control).Checked; } set { ((RadioButton)Control).Checked = value; } }
    }
}
