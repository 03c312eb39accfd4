// A small stand-in for the ComponentOne list library (the C1Combo drop-down), written for this
// project from the way its forms call it, on the standard ComboBox. Visual styles are ignored.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1List
{
    public enum VisualStyle { Custom, System, Office2007Blue, Office2007Black, Office2007Silver, Office2010Blue, Office2010Black, Office2010Silver }
    public enum ComboStyleEnum { DropdownCombo, SimpleCombo, DropdownList }
    public enum DataModeEnum { Normal, AddItem, Storage }

    public class C1Combo : ComboBox, ISupportInitialize
    {
        public DataModeEnum DataMode { get; set; }
        public ComboStyleEnum ComboStyle
        {
            get => DropDownStyle == ComboBoxStyle.DropDownList ? ComboStyleEnum.DropdownList : DropDownStyle == ComboBoxStyle.Simple ? ComboStyleEnum.SimpleCombo : ComboStyleEnum.DropdownCombo;
            set => DropDownStyle = value == ComboStyleEnum.DropdownList ? ComboBoxStyle.DropDownList : value == ComboStyleEnum.SimpleCombo ? ComboBoxStyle.Simple : ComboBoxStyle.DropDown;
        }
        public char AddItemSeparator { get; set; } = ';';
        public List<Image> Images { get; } = new List<Image>();
        public string PropBag { get; set; }
        public string Caption { get; set; }
        public bool CaptionVisible { get; set; }
        public bool ColumnHeaders { get; set; }
        public bool ExtendRightColumn { get; set; }
        public Color DeadAreaBackColor { get; set; }
        public Color EditorBackColor { get => BackColor; set => BackColor = value; }
        public Color EditorForeColor { get => ForeColor; set => ForeColor = value; }
        public Font EditorFont { get => Font; set => Font = value; }
        public long MatchEntryTimeout { get; set; }
        public Cursor MouseCursor { get => Cursor; set => Cursor = value; }
        public Color RowSubDividerColor { get; set; }
        public CharacterCasing CharacterCasing { get; set; }
        public VisualStyle VisualStyle { get; set; }

        // The text of the selected row (the plain ComboBox gives the highlighted part of the edit box).
        public new string SelectedText => SelectedIndex >= 0 ? GetItemText(SelectedItem) : Text;

        public void AddItem(string item) { Items.Add(item); }
        public void ClearItems() { Items.Clear(); }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
