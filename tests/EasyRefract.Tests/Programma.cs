using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using EasyRefract;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// The program as Program.Main starts it (updates, translation, licence), then its MDI shown
/// unlicensed; message boxes are closed keeping their text and file dialogs get NomeFile.
/// </summary>
public class Programma : IDisposable
{
    public readonly MDI Mdi;
    public readonly List<string> Messaggi = new List<string>();
    public readonly List<Exception> Errori = new List<Exception>();
    public readonly List<string> Finestre = new List<string>();
    /// <summary>The name typed in the next file dialog (null: the dialog is cancelled).</summary>
    public string NomeFile;
    /// <summary>The button pressed in the next message boxes (Yes or No).</summary>
    public DialogResult Risposta = DialogResult.No;
    /// <summary>What the user does in the next modal window (null: closes it).</summary>
    public Action<Form> Modale;
    private readonly Timer _timer = new Timer { Interval = 100 };

    public Programma(params string[] args)
    {
        _timer.Tick += Rispondi;
        Application.ThreadException += Errore;
        _timer.Start();
        Program.cArgs = args;
        Program.aggiornamenti = new Class_Aggiornamenti("Dormeto Easy Refract", "Settings", 42);
        Dormeto.Translation.ClassTranslate.Translate().Init(42, Application.StartupPath + "\\Language", ";", true);
        Program.initRegistrationHelp();
        Mdi = new MDI();
        Mdi.Show();
        Application.DoEvents();
    }

    private void Rispondi(object sender, EventArgs e)
    {
        foreach (Form f in Application.OpenForms.Cast<Form>().ToArray())
        {
            FileDialog dialogo = f.GetType().GetField("owner", BindingFlags.NonPublic | BindingFlags.Instance)?.GetValue(f) as FileDialog;
            if (dialogo != null)
            {
                Type t = typeof(FileDialog);
                if (NomeFile == null)
                    t.GetMethod("OnClickCancelButton", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(dialogo, new object[] { null, EventArgs.Empty });
                else
                {
                    ((ComboBox)t.GetField("fileNameComboBox", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(dialogo)).Text = NomeFile;
                    t.GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(dialogo, new object[] { null, EventArgs.Empty });
                }
                continue;
            }
            FieldInfo testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
            if (testo != null)
            {
                Messaggi.Add((string)testo.GetValue(f));
                f.DialogResult = Risposta;
                f.Close();
            }
            else if (f != Mdi && f.Visible && f.Modal)
            {
                Finestre.Add(f.GetType().Name);
                Action<Form> azione = Modale ?? (x => x.Close());
                Modale = null;
                azione(f);
            }
        }
    }

    private void Errore(object sender, System.Threading.ThreadExceptionEventArgs e)
    {
        Errori.Add(e.Exception);
    }

    /// <summary>Calls a method of the MDI, as its event handlers do.</summary>
    public object Chiama(string metodo, params object[] argomenti)
    {
        MethodInfo m = typeof(MDI).GetMethods(BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.Public)
            .First(x => x.Name == metodo && x.GetParameters().Length == argomenti.Length);
        object r = m.Invoke(Mdi, argomenti);
        Application.DoEvents();
        return r;
    }

    /// <summary>The user clicks a command or button handled by the given method.</summary>
    public void Clic(string gestore)
    {
        MethodInfo m = typeof(MDI).GetMethod(gestore, BindingFlags.NonPublic | BindingFlags.Instance);
        Type tipo = m.GetParameters()[1].ParameterType;
        object e = tipo == typeof(C1.Win.C1Command.ClickEventArgs) ? new C1.Win.C1Command.ClickEventArgs(null, null) : EventArgs.Empty;
        Chiama(gestore, null, e);
    }

    /// <summary>
    /// The user clicks the arrow of the toolbar's item whose text holds testo (in the overflow list
    /// when it does not fit), then the item of its drop-down whose text holds voce.
    /// </summary>
    public void Barra(string testo, string voce)
    {
        Application.DoEvents();
        ToolStrip barra = Campo<C1.Win.C1Command.C1ToolBar>("c1ToolBar1");
        ToolStripDropDownItem item = barra.Items.OfType<ToolStripDropDownItem>().First(i => i.Text.Contains(testo));
        if (item.Placement == ToolStripItemPlacement.Overflow)
            Clicca(barra, barra.OverflowButton.Bounds);
        Rectangle r = item.Bounds;
        Clicca(item.GetCurrentParent() ?? barra, new Rectangle(r.Right - 6, r.Y, 6, r.Height));
        Clicca(item.DropDown, item.DropDown.Items.Cast<ToolStripItem>().First(i => i.Text.Contains(voce)).Bounds);
    }

    /// <summary>A click of the mouse in the middle of r on a toolbar, overflow list or drop-down.</summary>
    private static void Clicca(ToolStrip strip, Rectangle r)
    {
        foreach (string evento in new[] { "OnMouseMove", "OnMouseDown", "OnMouseUp" })
            typeof(Control).GetMethod(evento, BindingFlags.NonPublic | BindingFlags.Instance, null, new[] { typeof(MouseEventArgs) }, null)
                .Invoke(strip, new object[] { new MouseEventArgs(evento == "OnMouseMove" ? MouseButtons.None : MouseButtons.Left, 1, r.X + r.Width / 2, r.Y + r.Height / 2, 0) });
        Application.DoEvents();
    }

    public T Campo<T>(string nome)
    {
        return (T)typeof(MDI).GetField(nome, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(Mdi);
    }

    internal ClassProgetto Progetto { get { return ClassPub.Progetto; } }

    public void Dispose()
    {
        Application.ThreadException -= Errore;
        _timer.Stop();
        Mdi.Dispose();
        _timer.Dispose();
    }

    /// <summary>
    /// Writes a SEG-2 shot on 24 geophones 2 m apart (x = 2..48 m): a 5 m layer at 500 m/s over a
    /// 2000 m/s refractor, the source at xSorgente; 1000 samples 0.25 ms apart, with a little noise
    /// before the first arrival.
    /// </summary>
    public static string ScriviScoppio(double xSorgente)
    {
        MemoryStream ms = new MemoryStream();
        BinaryWriter w = new BinaryWriter(ms);
        int n = 24, campioni = 1000, blocco = 128;
        w.Write((ushort)0x3A55); w.Write((short)1); w.Write((short)(4 * n)); w.Write((short)n);
        w.Write((byte)1); w.Write(new byte[] { 0, 0 }); w.Write((byte)1); w.Write(new byte[] { 10, 0 });
        w.Write(new byte[18]);
        int primo = 32 + 4 * n;
        for (int i = 0; i < n; i++)
            w.Write(primo + i * (blocco + 4 * campioni));
        Random rnd = new Random(1);
        for (int i = 0; i < n; i++)
        {
            double x = 2 * (i + 1);
            long inizio = ms.Position;
            w.Write((ushort)0x4422); w.Write((short)blocco); w.Write(4 * campioni); w.Write(campioni); w.Write((byte)2);
            w.Write(new byte[19]);
            Stringa(w, "SAMPLE_INTERVAL 0.00025");
            Stringa(w, "RECEIVER_LOCATION " + x + " 0");
            Stringa(w, "SOURCE_LOCATION " + xSorgente);
            w.Write((short)0);
            w.Write(new byte[blocco - (ms.Position - inizio)]);
            double arrivo = PrimoArrivo(Math.Abs(x - xSorgente));
            for (int k = 0; k < campioni; k++)
            {
                double t = k * 0.00025 - arrivo;
                w.Write(t < 0 ? rnd.Next(-3, 4) : (int)(1000 * Math.Sin(2 * Math.PI * 50 * t) * Math.Exp(-20 * t)) + 3);
            }
        }
        string f = Path.Combine(Path.GetTempPath(), "er-" + Guid.NewGuid().ToString("N") + ".sg2");
        File.WriteAllBytes(f, ms.ToArray());
        return f;
    }

    /// <summary>First arrival at distance d: the direct wave or the head wave of the refractor.</summary>
    public static double PrimoArrivo(double d)
    {
        double v1 = 500, v2 = 2000, h = 5;
        return Math.Min(d / v1, d / v2 + 2 * h * Math.Sqrt(v2 * v2 - v1 * v1) / (v1 * v2));
    }

    private static void Stringa(BinaryWriter w, string s)
    {
        byte[] t = System.Text.Encoding.ASCII.GetBytes(s + "\0");
        w.Write((ushort)(t.Length + 2));
        w.Write(t);
    }
}
