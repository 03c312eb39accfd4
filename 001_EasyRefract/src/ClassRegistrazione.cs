using System;
using System.Windows.Forms;
using Dormeto.Translation;

/// <summary>
/// Licence state of the program, read from the licence client: activated is FULL, a trial with
/// days left TRIAL, anything else DEMO; a licence client that cannot answer counts as TRIAL.
/// </summary>
public static class ClassRegistrazione
{
    public static string URLPATH = DormetoLicense.DormetoApi.URLGS;

    public enum EVersion
    {
        DEMO = 64,
        BASIC = 128,
        FULL = 256,
        TRIAL = 512,
        LITE = 1024
    }

    public static bool demo;
    public static NotifyIcon notifyIcon;
    public static RenbeRel.Class_WPActivation LicenzaGPA_WP;

    public static EVersion VersionWP(int idModulo = -1)
    {
        try
        {
            if (LicenzaGPA_WP.Activated)
                return EVersion.FULL;
            if (LicenzaGPA_WP.trial && LicenzaGPA_WP.CountDown > 0)
                return EVersion.TRIAL;
            return EVersion.DEMO;
        }
        catch (Exception)
        {
            return EVersion.TRIAL;
        }
    }

    /// <summary>
    /// True for FULL and LITE; DEMO and TRIAL tell the user the function is not available.
    /// </summary>
    public static bool FunzioneAbilitata(int idModulo = -1)
    {
        EVersion v = VersionWP(idModulo);
        if (v == EVersion.FULL || v == EVersion.LITE)
            return true;
        if (v != EVersion.DEMO && v != EVersion.TRIAL)
            return false;
        string msg = ClassTranslate.Translate().CurrentLanguage == "IT" ? "Questa funzione non è disponibile nella versione TRIAL." : "Function is not available in TRIAL version.";
        NotifyIcon t = notifyIcon ?? new NotifyIcon { Icon = System.Drawing.SystemIcons.Application };
        t.BalloonTipIcon = ToolTipIcon.Info;
        t.BalloonTipTitle = Application.ProductName + " TRIAL";
        t.BalloonTipText = msg;
        t.Visible = true;
        t.ShowBalloonTip(2000);
        return false;
    }

    /// <summary>
    /// Shows the activation window; a licence still not activated runs as trial while days are
    /// left and as demo after.
    /// </summary>
    public static void MostraFinestraAttivazione()
    {
        bool it = ClassTranslate.Translate().CurrentLanguage == "IT";
        if (LicenzaGPA_WP.trial)
        {
            LicenzaGPA_WP.trial = false;
            LicenzaGPA_WP.Activated = false;
        }
        string nome = Application.ProductName;
        LicenzaGPA_WP.ShowWindowActivation(ref nome, ref LicenzaGPA_WP);
        int giorni = LicenzaGPA_WP.CountDown;
        if (!LicenzaGPA_WP.Activated)
        {
            LicenzaGPA_WP.trial = true;
            demo = false;
        }
        if (LicenzaGPA_WP.trial)
        {
            if (giorni > 0)
                MessageBox.Show(((it ? "Giorni di prova rimasti" : "Trial days left") + ": " + giorni).ToUpper(), Application.ProductName);
            else
            {
                demo = true;
                MessageBox.Show((it ? "La versione trial è scaduta" : "The trial version has expired").ToUpper(), Application.ProductName);
            }
        }
    }
}
