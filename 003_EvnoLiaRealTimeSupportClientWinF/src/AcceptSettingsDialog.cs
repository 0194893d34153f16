using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    /// <summary>
    /// Lists the settings a support user pushed, each with its current and requested value and a
    /// check box, and lets the user choose which ones to apply.
    /// </summary>
    public partial class AcceptSettingsDialog : Form
    {
        private const string _FMT_REQUESTED_BY = "{0} asks to change the following settings. Tick the ones to apply:";

        private readonly Dictionary<string, (string current, string requested)> _settings;

        public AcceptSettingsDialog(Dictionary<string, (string current, string requested)> settings, string requestedBy)
        {
            _settings = settings;
            InitializeComponent();
            lblRequestedBy.Text = string.Format(_FMT_REQUESTED_BY, requestedBy);
            foreach (var setting in settings)
            {
                // Every setting starts ticked, so Apply alone accepts the whole request.
                lvSettings.Items.Add(new ListViewItem(new[] { setting.Key, setting.Value.current, setting.Value.requested }) { Name = setting.Key, Checked = true });
            }
        }

        /// <summary>
        /// The ticked settings with their requested values once applied; none when cancelled.
        /// </summary>
        public IDictionary<string, string> AcceptedSettings =>
            DialogResult != DialogResult.OK
                ? new Dictionary<string, string>()
                : lvSettings.CheckedItems.Cast<ListViewItem>().ToDictionary(i => i.Name, i => _settings[i.Name].requested);

        /// <summary>
        /// Shows the dialog modally and returns the accepted settings. Pushed settings arrive on a
        /// hub thread, so the dialog is shown on the thread of the program's first open form, which
        /// owns it.
        /// </summary>
        public static IDictionary<string, string> AskToAcceptSettings(Dictionary<string, (string current, string requested)> settings, string requestedBy)
        {
            var owner = Application.OpenForms.Cast<Form>().FirstOrDefault();
            if (owner != null && owner.InvokeRequired)
            {
                return (IDictionary<string, string>)owner.Invoke(new Func<IDictionary<string, string>>(() => AskToAcceptSettings(settings, requestedBy)));
            }

            using (var dialog = new AcceptSettingsDialog(settings, requestedBy))
            {
                dialog.ShowDialog(owner);
                return dialog.AcceptedSettings;
            }
        }
    }
}
