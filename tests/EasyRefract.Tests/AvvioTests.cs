/*
 * Runs the program start through Programma and drives the MDI as a user would. A new project gets
 * a description and an attached image, is saved under a temporary name, is replaced by a new one,
 * and is reopened from the recent list. Then the saved project is deserialized, given an extra
 * entry and written to a second file, and opening that file must fail.
 */
using System;
using System.IO;
using System.Linq;
using EasyRefract;
using Xunit;

public class AvvioTests
{
    [Fact]
    public void Avvio_MdiStartsUnlicensedWithANewProjectThatSavesAndReopensFromTheRecentList()
    {
        using (Programma p = new Programma())
        {
            // The licence check of the start throws (hidden strings) and the start's catch shows it.
            Assert.Single(p.Messaggi);
            // The shot tabs built by the start run no save, so no TRIAL notice.
            Assert.Equal("", p.Campo<System.Windows.Forms.NotifyIcon>("notifyIcon1").BalloonTipText);
            // A new project starts with exactly one pick entry.
            Assert.Single(p.Progetto.pick);
            p.Campo<System.Windows.Forms.TextBox>("TbDescrizione").Text = "Linea 1";
            // The file dialog opened by the attach button takes NomeFile, so the 30x20 PNG written
            // here becomes the attachment whose size is checked after reopening.
            p.NomeFile = Path.Combine(Path.GetTempPath(), "er-" + Guid.NewGuid().ToString("N") + ".png");
            new System.Drawing.Bitmap(30, 20).Save(p.NomeFile, System.Drawing.Imaging.ImageFormat.Png);
            p.Clic("c1ButtonAllegaFoto_Click");
            string f = Path.Combine(Path.GetTempPath(), "er-" + Guid.NewGuid().ToString("N") + ".rft");
            p.NomeFile = f;
            p.Clic("ribbonButtonSalvaConNome_Click");
            Assert.True(File.Exists(f));
            // New empties the description, so "Linea 1" can later come only from the saved file.
            p.Clic("New_Click");
            Assert.Equal("", p.Progetto.Descrizione);
            var recenti = p.Campo<System.Collections.Specialized.StringCollection>("_ListaRecenti");
            Assert.Equal(f, recenti[0]);
            // The recent-list handler takes the path to open from the item's Tag.
            p.Chiama("Rbi_Click", new C1.Win.C1Ribbon.RibbonListItem { Tag = f }, EventArgs.Empty);
            Assert.Equal("Linea 1", p.Progetto.Descrizione);
            Assert.Equal(new System.Drawing.Size(30, 20), p.Progetto.AllegatoImage.Size);
            Assert.Contains(Path.GetFileName(f), p.Mdi.Text);
            Assert.Empty(p.Errori);

            // A project file that holds a type the format does not have is not opened.
            MemoryStream ms = null;
            // DecompressFile hands back the saved file's content as a stream, and that stream
            // deserializes to a single Hashtable.
            ClassProgetto.DecompressFile(ref f, ref ms);
            var formatter = new System.Runtime.Serialization.Formatters.Binary.BinaryFormatter();
            var ht = (System.Collections.Hashtable)formatter.Deserialize(ms);
            ht["Altro"] = new Version(1, 0);
            string g = Path.Combine(Path.GetTempPath(), "er-" + Guid.NewGuid().ToString("N") + ".rft");
            using (FileStream fs = File.Create(g))
                formatter.Serialize(fs, ht);
            // Open returns false for this file, and the current project afterwards has an empty
            // description.
            Assert.False((bool)p.Chiama("Open", g, ""));
            Assert.Equal("", p.Progetto.Descrizione);
        }
    }
}
