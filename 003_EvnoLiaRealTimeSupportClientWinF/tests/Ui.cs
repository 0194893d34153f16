using System;
using System.IO;
using System.Threading;
using System.Windows.Forms;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// The program's side for the tests: ApplicationData in a temporary folder, and one UI thread
/// running a shown main form with a menu strip and a panel, as ImageBridge gives the client.
/// </summary>
static class Ui
{
    public static readonly string ConfigHome = Path.Combine(Path.GetTempPath(), "rts-tests");
    public static Form MainForm;
    public static MenuStrip Menu;
    public static Panel Panel;
    private static SynchronizationContext _context;

    static Ui()
    {
        // Mono takes ApplicationData from XDG_CONFIG_HOME, read at each call. The folder of the
        // last run is wiped here, as the test host ends without running exit handlers.
        if (Directory.Exists(ConfigHome))
            Directory.Delete(ConfigHome, true);
        Directory.CreateDirectory(ConfigHome);
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ConfigHome);
        // The thread fills locals: it must not touch this class's fields while this static
        // constructor still runs.
        SynchronizationContext context = null;
        Form form = null;
        Panel panel = null;
        MenuStrip menu = null;
        Exception error = null;
        var shown = false;
        var ready = new ManualResetEventSlim();
        var thread = new Thread(() =>
        {
            try
            {
                SynchronizationContext.SetSynchronizationContext(new WindowsFormsSynchronizationContext());
                context = SynchronizationContext.Current;
                form = new Form { Width = 800, Height = 600 };
                panel = new Panel { Dock = DockStyle.Fill };
                menu = new MenuStrip();
                form.Controls.Add(panel);
                form.Controls.Add(menu);
                form.Shown += (s, e) => { shown = true; ready.Set(); };
                Application.Run(form);
            }
            catch (Exception e)
            {
                error = e;
            }
            finally
            {
                ready.Set();
            }
        }) { IsBackground = true };
        thread.SetApartmentState(ApartmentState.STA);
        thread.Start();
        ready.Wait();
        if (!shown)
            throw new InvalidOperationException("The UI thread ended without showing its form.", error);
        (_context, MainForm, Panel, Menu) = (context, form, panel, menu);
    }

    /// <summary>
    /// A product name of its own for a test, with its ApplicationData folder made or not.
    /// </summary>
    public static string NewProduct(bool createFolder = true)
    {
        var product = "P" + Guid.NewGuid().ToString("N");
        if (createFolder)
            Directory.CreateDirectory(AppData(product));
        return product;
    }

    public static string AppData(string product) => Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), product);

    public static T Run<T>(Func<T> func)
    {
        T result = default;
        Exception error = null;
        _context.Send(_ => { try { result = func(); } catch (Exception e) { error = e; } }, null);
        if (error != null)
            throw error;
        return result;
    }

    public static void Run(Action action) => Run(() => { action(); return 0; });
}
