// The language-selection dialog the Multi-Language add-in adds to a project: Main calls
// LoadSettingsAndShow before the first form opens. It offers the default language and each one the
// program has satellite resources for, unless the user turned the dialog off, and sets the UI
// culture to the choice, which is kept in the user's registry.
using System.Globalization;
using System.IO;
using System.Threading;
using System.Windows.Forms;

namespace MultiLang
{
    public class SelectLanguage : Form
    {
        ListBox lstCultures = new ListBox();
        CheckBox chkShow = new CheckBox();
        Button btOK = new Button();

        public SelectLanguage()
        {
            Text = "Select Language";
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            StartPosition = FormStartPosition.CenterScreen;
            ClientSize = new System.Drawing.Size(240, 230);
            lstCultures.SetBounds(8, 8, 224, 160);
            lstCultures.DisplayMember = "NativeName";
            chkShow.SetBounds(8, 174, 224, 20);
            chkShow.Text = "Show this dialog at startup";
            btOK.SetBounds(157, 200, 75, 23);
            btOK.Text = "OK";
            btOK.DialogResult = DialogResult.OK;
            AcceptButton = btOK;
            Controls.AddRange(new Control[] { lstCultures, chkShow, btOK });
        }

        public void LoadSettingsAndShow()
        {
            Microsoft.Win32.RegistryKey key = Application.UserAppDataRegistry;
            CultureInfo culture = new CultureInfo((string)key.GetValue("UiLanguage", Thread.CurrentThread.CurrentUICulture.Name));
            chkShow.Checked = (int)key.GetValue("ShowSelectDialog", 1) != 0;
            if (chkShow.Checked)
            {
                lstCultures.Items.Add(Thread.CurrentThread.CurrentUICulture);
                string satellite = System.Reflection.Assembly.GetEntryAssembly().GetName().Name + ".resources.dll";
                foreach (string d in Directory.GetDirectories(Application.StartupPath))
                    if (File.Exists(Path.Combine(d, satellite))) lstCultures.Items.Add(new CultureInfo(Path.GetFileName(d)));
                lstCultures.SelectedItem = culture;
                ShowDialog();
                if (lstCultures.SelectedItem != null) culture = (CultureInfo)lstCultures.SelectedItem;
                key.SetValue("UiLanguage", culture.Name);
                key.SetValue("ShowSelectDialog", chkShow.Checked ? 1 : 0);
            }
            Thread.CurrentThread.CurrentUICulture = culture;
        }
    }
}
