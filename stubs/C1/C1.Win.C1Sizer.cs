// A small stand-in for the ComponentOne layout panel (C1.Win.C1Sizer), written for this project.
// A panel whose controls keep the places the designer gave them; the grid definition is kept as text.
using System.ComponentModel;
using System.Windows.Forms;

namespace C1.Win.C1Sizer
{
    public class C1Sizer : Panel, ISupportInitialize
    {
        public string GridDefinition { get; set; } = "";

        public void BeginInit() { }
        public void EndInit() { }
    }
}
