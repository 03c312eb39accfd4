/*
 * Integration tests of the GeoDropBox login library against a local server. ServerFixture starts
 * that server once for the class, seeds one account, points the library's Domain setting at it,
 * and removes its data folder when disposed. The tests call the async manager and API methods
 * through Run. WinForms dialogs are driven either by pumping the message loop with Pump, or by
 * timer steps inside the dialog's own modal loop with Drive.
 */
using CyveVel;
using CyveVel.Model;
using GeoDropBoxLogin;
using GeoDropBoxLogin.classes;
using Microsoft.Win32;
using System;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;
using Xunit;
using static GeoDropBoxLogin.classes.Communication;
using static GeoDropBoxLogin.classes.Languages;

/// <summary>Runs the local server on a free port with one account, and points the library at it.</summary>
public class ServerFixture : IDisposable
{
    public readonly string Data = Path.Combine(Path.GetTempPath(), "gdb-tests-" + Guid.NewGuid().ToString("N"));
    public readonly string Domain;
    public readonly GeoDropBoxServer.Server Server;

    public ServerFixture()
    {
        // A listener on port 0 gets a free port from the system. It is stopped at once so that
        // Server can bind the same port.
        var probe = new TcpListener(IPAddress.Loopback, 0);
        probe.Start();
        int port = ((IPEndPoint)probe.LocalEndpoint).Port;
        probe.Stop();
        Directory.CreateDirectory(Data);
        string avatar;
        // The 10x20 PNG avatar is stored as base64 in the user record. Job1 expects a width of 10
        // once it is cut to a circle.
        using (var bmp = new Bitmap(10, 20))
        using (var ms = new MemoryStream())
        {
            bmp.Save(ms, ImageFormat.Png);
            avatar = Convert.ToBase64String(ms.ToArray());
        }
        File.WriteAllText(Path.Combine(Data, "users.json"),
            "[{\"id\":7,\"username\":\"ada\",\"password\":\"secret\",\"firstName\":\"Ada\",\"lastName\":\"Rossi\",\"immagineProfilo\":\"" + avatar + "\"}]");
        Server = new GeoDropBoxServer.Server(port, Data);
        Server.Start();
        Domain = $"http://127.0.0.1:{port}/";
        // The library's Domain setting is changed in memory only, so the library talks to this
        // server.
        GeoDropBoxLogin.Properties.Settings.Default["Domain"] = Domain;
    }

    public void Dispose()
    {
        Server.Stop();
        Directory.Delete(Data, true);
    }
}

public class GeoDropBoxTests : IClassFixture<ServerFixture>
{
    private readonly ServerFixture fx;

    public GeoDropBoxTests(ServerFixture fx)
    {
        this.fx = fx;
        // xUnit builds a new instance for each test, so every test starts with no remembered
        // login. The false argument means no error is raised when the key is absent.
        Registry.CurrentUser.DeleteSubKeyTree(@"SOFTWARE\GeoDropBox", false);
    }

    /// <summary>
    /// Task.Run runs the async call on a thread-pool thread, so its awaits do not need the test
    /// thread's context. .Result blocks until it finishes and wraps any failure in an
    /// AggregateException.
    /// </summary>
    private static T Run<T>(Func<Task<T>> f) => Task.Run(f).Result;

    /// <summary>Lets the message loop run until the condition holds (10 s at most).</summary>
    private static void Pump(Func<bool> until)
    {
        var sw = Stopwatch.StartNew();
        // The loop gives up silently after 10 seconds, which leaves the failure to the assertions
        // that follow.
        while (!until() && sw.Elapsed.TotalSeconds < 10)
        {
            Application.DoEvents();
            Thread.Sleep(20);
        }
    }

    /// <summary>
    /// Shows a dialog and plays the user's steps from a timer inside its message loop: each step
    /// runs on every tick until it returns true. The open forms are closed when the steps end or
    /// after 30 s.
    /// </summary>
    private static void Drive(Action show, params Func<bool>[] steps)
    {
        int i = 0;
        Exception error = null;
        var sw = Stopwatch.StartNew();
        var timer = new System.Windows.Forms.Timer { Interval = 100 };
        timer.Tick += (s, e) =>
        {
            // A step's exception is stored and the index jumped to the end, so the forms close and
            // the error is thrown again after show returns.
            try { if (i < steps.Length && steps[i]()) i++; }
            catch (Exception ex) { error = ex; i = steps.Length; }
            if (i == steps.Length || sw.Elapsed.TotalSeconds > 30)
            {
                timer.Stop();
                // Closing every open form ends the modal loop that show is blocked in.
                foreach (var f in Application.OpenForms.Cast<Form>().ToList())
                    f.Close();
            }
        };
        // The timer starts before show, so its ticks run inside the dialog's message loop.
        timer.Start();
        show();
        timer.Stop();
        if (error != null)
            throw error;
    }

    private static T Open<T>() where T : Form => Application.OpenForms.OfType<T>().FirstOrDefault();

    /// <summary>
    /// Calls the protected OnMouseDoubleClick by reflection, which raises the control's
    /// MouseDoubleClick handlers with a left-button, two-click event at (5, 5).
    /// </summary>
    private static void DoubleClick(Control c) =>
        typeof(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic | BindingFlags.Instance)
            .Invoke(c, new object[] { new MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0) });

    [Fact]
    public void Job1_SignIn_IsRemembered_ShowsNameAndAvatar_SignsOut()
    {
        var cm = new ControlsManager(LanguageTags.EN);
        // The true argument asks the manager to remember the login, and the new ControlsManager
        // below relies on that.
        Assert.Equal(ErrorTypes.NONE, Run(() => cm.Manager.Login("ada", "secret", true)));
        Assert.Equal("Ada Rossi", cm.Manager.GetNameSurname());
        Assert.Equal(10, cm.Manager.GetImage().Width); // the 10x20 avatar cut to a circle

        // The next start signs in with the remembered login.
        var next = new ControlsManager(LanguageTags.EN);
        var button = next.GetLoginButton();
        // Waits for both the Logged flag and a button text other than the no-user string, since
        // the remembered sign-in completes in the background.
        Pump(() => next.Logged && button.Text != GetNoUserString());
        Assert.Equal("Ada Rossi", button.Text);

        next.ShowLoggedPanel(800, 40);
        Open<LoggedPanel>().disconnectButton.PerformClick();
        Assert.False(next.Logged);
        Assert.Equal(GetNoUserString(), button.Text);
        // Signing out leaves an empty User value in the registry key rather than deleting it.
        Assert.Equal("", next.Manager.GetRegisterKey().GetValue("User"));
    }

    [Fact]
    public void Job2_BrowsesProjectsAndFolders_CreatesAProject_MarksItFavourite()
    {
        var cm = new ControlsManager(LanguageTags.EN);
        Run(() => cm.Manager.Login("ada", "secret", false));
        // The lambda returns 0 only to give Run the Task<T> it needs.
        Run(async () => { await cm.Manager.CreateNewProjectAsync(new Progetto { NomeProgetto = "Job2 site", Descrizione = "slope" }); return 0; });
        var created = Run(() => cm.Manager.GetProjectsAsync()).Single(p => p.NomeProgetto == "Job2 site");

        // A second client signs in on its own and uploads a 2-byte file under /lines/. The
        // manager's fresh project list must then show a folder named lines that contains that
        // file.
        var api = new LannoRixAPI(fx.Domain);
        Run(() => api.Login("ada", "secret"));
        Run(async () => { await api.CaricaFile(() => new MemoryStream(new byte[] { 1, 2 }), "line1.rft", "/lines/", created.Id); return 0; });
        var project = Run(() => cm.Manager.GetProjectsAsync()).Single(p => p.Id == created.Id);
        var folder = cm.Manager.GetProjectContent(project).Single();
        Assert.Equal("lines", folder.Name);
        Assert.False(folder.IsFile);
        Assert.Equal("line1.rft", folder.Data.Single().Name);

        Run(async () => { await api.SetProgettoPreferito(created.Id, true); return 0; });
        // With true, GetProgetti is expected to return only the favourite projects.
        Assert.Equal(new[] { created.Id }, Run(() => api.GetProgetti(true)).Select(p => p.Id));
    }

    [Fact]
    public void Job3_UploadsTheCurrentFile_OpensOneInTheHostProgram()
    {
        // The local folders live under the fixture's data folder, so the fixture's Dispose removes
        // them.
        string local = Path.Combine(fx.Data, "local");
        Directory.CreateDirectory(Path.Combine(local, "downloads"));
        string doc = Path.Combine(local, "survey.rft");
        File.WriteAllText(doc, "three layers");
        // The downloaded file is expected in this folder, as the final assertions check.
        Utility.FBD.SelectedPath = Path.Combine(local, "downloads");

        var cm = new ControlsManager(LanguageTags.EN);
        Run(() => cm.Manager.Login("ada", "secret", false));
        Run(async () => { await cm.Manager.CreateNewProjectAsync(new Progetto { NomeProgetto = "Job3 site" }); return 0; });
        string opened = null;
        cm.GeoDropBoxOpenEvent += (s, path) => opened = path;

        // Returns false until the explorer is open and lists the project, so Drive repeats the
        // step on later ticks.
        Func<bool> openProject = () =>
        {
            var e = Open<GDBExplorer>();
            var p = e?.list.Items.OfType<Progetto>().FirstOrDefault(x => x.NomeProgetto == "Job3 site");
            if (p == null)
                return false;
            e.list.SelectedItem = p;
            DoubleClick(e.list);
            return true;
        };
        Drive(() => cm.ShowExplorer(doc, new[] { "rft" }), openProject, () =>
        {
            Open<GDBExplorer>().saveButton.PerformClick();
            return true;
        });
        int id = Run(() => cm.Manager.GetProjectsAsync()).Single(p => p.NomeProgetto == "Job3 site").Id;
        // The server stores uploads under files/<project id>/<name>. Pump waits because the upload
        // may end after the dialog has closed.
        Pump(() => File.Exists(Path.Combine(fx.Data, "files", id.ToString(), "survey.rft")));

        Drive(() => cm.ShowExplorer(doc, new[] { "rft" }), openProject, () =>
        {
            var e = Open<GDBExplorer>();
            e.list.SelectedItem = e.list.Items.OfType<ContenutoDirectory>().Single(x => x.Name == "survey.rft");
            e.openButton.PerformClick();
            return true;
        }, () => opened != null);
        Assert.Equal(Path.Combine(local, "downloads", "survey.rft"), opened);
        Assert.Equal("three layers", File.ReadAllText(opened));
    }

    [Fact]
    public void Job4_AWrongPasswordIsRefusedWithTheFormsMessage()
    {
        var cm = new ControlsManager(LanguageTags.EN);
        string message = "";
        Drive(cm.ShowLoginForm, () =>
        {
            var f = Open<LoginForm>();
            if (f == null)
                return false;
            f.userBox.Text = "ada";
            f.passBox.Text = "wrong";
            f.loginButton.PerformClick();
            return true;
        }, () => (message = Open<LoginForm>().messageLabel.Text) != "");
        Assert.Equal("Invalid username or password", message);
        Assert.False(cm.Logged);
    }

    [Fact]
    public void AnExpiredTokenIsRefreshedAndTheCallRepeated()
    {
        var api = new LannoRixAPI(fx.Domain);
        // The login token lives for 200 ms. The lifetime is then set back to 15 minutes, so the
        // refreshed token lasts, and the 400 ms sleep lets the first token expire before the call.
        fx.Server.TokenLife = TimeSpan.FromMilliseconds(200);
        Run(() => api.Login("ada", "secret"));
        fx.Server.TokenLife = TimeSpan.FromMinutes(15);
        Thread.Sleep(400);
        Assert.NotNull(Run(() => api.GetProgetti()));
    }
}
