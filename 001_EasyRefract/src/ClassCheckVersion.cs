/*
 * Checks for a program update without blocking the caller. CheckAsyncUpdates runs Controlla on a
 * BackgroundWorker, and Controlla copies the licence client's answers into private fields. When
 * the work finishes, the completion handler sets IsInizialized and raises Complete with those
 * fields. A failed check only appends to Errore. Complete still fires, carrying the defaults or
 * any values read before the exception.
 */
using System;
using System.ComponentModel;

/// <summary>
/// Snapshot of one update check, handed to Complete subscribers.
/// </summary>
public class CheckVersionEventArgs : EventArgs
{
    public bool Aggiornabile;
    public string VersioneAggiornamento;
    public string UrlDownload;
    public DateTime AggiornamentoScadeIl;

    public CheckVersionEventArgs(bool aggiornabile, string versioneAggiornamento, string urlDownload, DateTime aggiornamentoScadeIl)
    {
        Aggiornabile = aggiornabile;
        VersioneAggiornamento = versioneAggiornamento;
        UrlDownload = urlDownload;
        AggiornamentoScadeIl = aggiornamentoScadeIl;
    }
}

/// <summary>
/// Asks the licence client, in the background, whether an update of the program is available.
/// </summary>
public class ClassCheckVersion
{
    private readonly RenbeRel.Class_WPActivation _licenza;
    private bool _aggiornabile;
    private string _versioneAggiornamento;
    private string _urlDownload;
    private DateTime _scadenza;

    /// <summary>
    /// Exception messages from every check, one per line. It is never cleared, so messages build up
    /// across checks.
    /// </summary>
    public string Errore = "";
    public bool IsInizialized;

    public event EventHandler<CheckVersionEventArgs> Complete;

    public ClassCheckVersion(ref RenbeRel.Class_WPActivation licenza, string versioneAttuale)
    {
        _licenza = licenza;
    }

    public void CheckAsyncUpdates()
    {
        BackgroundWorker worker = new BackgroundWorker();
        // DoWork runs on a thread-pool thread, so Controlla must not touch the user interface.
        worker.DoWork += (s, e) => Controlla();
        // Runs after Controlla has finished, so the fields are complete by the time Complete reads
        // them.
        worker.RunWorkerCompleted += (s, e) =>
        {
            IsInizialized = true;
            Complete?.Invoke(this, new CheckVersionEventArgs(_aggiornabile, _versioneAggiornamento, _urlDownload, _scadenza));
        };
        worker.RunWorkerAsync();
    }

    private void Controlla()
    {
        try
        {
            // The update properties are read only after CheckUpdates has been called.
            _licenza.CheckUpdates();
            _aggiornabile = _licenza.UpdateAvailable;
            _versioneAggiornamento = _licenza.UpdateVersion;
            _urlDownload = _licenza.UpdateLinkExe;
            _scadenza = _licenza.ExpirationForuser;
        }
        catch (Exception ex)
        {
            // The newline is added only when Errore already holds text, so the first message has
            // no leading blank line.
            Errore += (Errore.Length > 0 ? Environment.NewLine : "") + ex.Message;
        }
    }
}
