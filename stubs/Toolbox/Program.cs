// Stand-in for the toolbox main screen (MW_Main.exe), the host program that starts the
// diagnostic programs, and for the other toolbox programs they start (Adapter_Selection.exe,
// ECAS_CAN2.exe, PABS_J1939.exe, MW_Radar.exe): copies of this exe under those names.
//
// As the toolbox: Toolbox.exe <program.exe> [arguments]
//   holds the toolbox's named mutex, registers the toolbox programs under App Paths (their
//   folder is this exe's folder; MW_Main.exe's is the folder "Main" beside it), stores an adapter
//   vendor when none is stored (TOOLBOX_VENDOR sets it; TOOLBOX_VENDOR= with no value removes
//   it), then runs the program inside this process so that it sees the mutex.
// As Adapter_Selection.exe: lets the user pick the vendor and stores it.
// As any other name: a plain window that names the program it stands for.
using System;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using Microsoft.Win32;

static class Program
{
    const string MutexName = "{82F1091B-CA75-43BD-B1E1-C870612D5A57}";
    const string VendorKey = @"Software\Solmeza MIRABEX\Solmeza MIRABEX PC Diagnostics";
    const string AppPaths = @"Software\Microsoft\Windows\CurrentVersion\App Paths\";
    static readonly string[] Programs = { "Adapter_Selection.exe", "ECAS_CAN2.exe", "PABS_J1939.exe", "MW_Radar.exe" };

    [STAThread]
    static int Main(string[] args)
    {
        string self = Path.GetFileNameWithoutExtension(Application.ExecutablePath);
        if (self == "Adapter_Selection") return SelectAdapter();
        if (self != "Toolbox") { MessageBox.Show(self + ".exe (toolbox program stand-in)", self); return 0; }
        if (args.Length == 0) { Console.Error.WriteLine("usage: Toolbox.exe <program.exe> [arguments]"); return 2; }

        using (new Mutex(true, MutexName))
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory.TrimEnd('/', '\\');
            Register("MW_Main.exe", Path.Combine(dir, "Main"));
            foreach (string p in Programs) Register(p, dir);
            string vendor = Environment.GetEnvironmentVariable("TOOLBOX_VENDOR");
            using (RegistryKey key = Registry.CurrentUser.CreateSubKey(VendorKey))
            {
                if (vendor == "") key.DeleteValue("Vendor", false);
                else if (vendor != null || key.GetValue("Vendor") == null) key.SetValue("Vendor", vendor ?? "Stand-in adapter");
            }
            string exe = Path.GetFullPath(args[0]);
            string[] rest = new string[args.Length - 1];
            Array.Copy(args, 1, rest, 0, rest.Length);
            AppDomain domain = AppDomain.CreateDomain(Path.GetFileName(exe), null, new AppDomainSetup
            {
                ApplicationBase = Path.GetDirectoryName(exe),
                ConfigurationFile = exe + ".config",
            });
            // The program reads its command line as its own process would have it: exe, arguments.
            string[] line = new string[args.Length];
            line[0] = exe;
            Array.Copy(rest, 0, line, 1, rest.Length);
            mono_runtime_set_main_args(line.Length, line);
            return domain.ExecuteAssembly(exe, rest);
        }
    }

    [System.Runtime.InteropServices.DllImport("__Internal")]
    static extern int mono_runtime_set_main_args(int argc, string[] argv);

    static void Register(string exe, string folder)
    {
        Directory.CreateDirectory(folder);
        using (RegistryKey key = Registry.LocalMachine.CreateSubKey(AppPaths + exe))
            key.SetValue("Path", folder);
    }

    static int SelectAdapter()
    {
        var form = new Form { Text = "Adapter Selection", Width = 320, Height = 140 };
        var list = new ComboBox { Left = 10, Top = 10, Width = 280, DropDownStyle = ComboBoxStyle.DropDownList };
        list.Items.AddRange(new object[] { "Stand-in adapter", "RP1210 adapter", "USB-CAN adapter" });
        var ok = new Button { Text = "OK", Left = 10, Top = 50, DialogResult = DialogResult.OK };
        form.Controls.Add(list);
        form.Controls.Add(ok);
        form.AcceptButton = ok;
        using (RegistryKey key = Registry.CurrentUser.CreateSubKey(VendorKey))
        {
            list.SelectedItem = key.GetValue("Vendor") as string;
            if (list.SelectedIndex < 0) list.SelectedIndex = 0;
            if (form.ShowDialog() != DialogResult.OK) return 1;
            key.SetValue("Vendor", list.SelectedItem);
        }
        return 0;
    }
}
