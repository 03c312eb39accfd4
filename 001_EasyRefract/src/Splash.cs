/*
 * A borderless white 420 by 220 window with four labels at fixed places. It sets no text, so
 * whoever shows it fills the public labels.
 */
using System.Drawing;
using System.Windows.Forms;

namespace EasyRefract
{
    /// <summary>
    /// Start window: product name, version and the producer.
    /// </summary>
    public class Splash : Form
    {
        public Label LabelProductName = new Label();
        public Label LabelVMaior = new Label();
        public Label LabelInfoGen = new Label();
        public Label LabelCodeArt = new Label();

        public Splash()
        {
            FormBorderStyle = FormBorderStyle.None;
            BackColor = Color.White;
            ClientSize = new Size(420, 220);
            // Both larger fonts reuse the family of the form's default font.
            LabelProductName.Font = new Font(Font.FontFamily, 20, FontStyle.Bold);
            LabelProductName.SetBounds(20, 20, 300, 40);
            LabelVMaior.Font = new Font(Font.FontFamily, 16);
            // Sits on the product name's row, from 320 to 410, inside the 420-wide window.
            LabelVMaior.SetBounds(320, 24, 90, 36);
            LabelInfoGen.SetBounds(20, 80, 380, 80);
            LabelCodeArt.SetBounds(20, 180, 380, 20);
            Controls.AddRange(new Control[] { LabelProductName, LabelVMaior, LabelInfoGen, LabelCodeArt });
        }
    }
}
