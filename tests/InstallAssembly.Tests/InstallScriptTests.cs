/*
 * Runs the installer's Install and Uninstall against a real temporary folder, the current user's
 * registry, and the desktop and startup folders, then checks what each one left behind. The
 * constructor gives each test a fresh folder, a cleared key and no desktop shortcut, and Dispose
 * removes them again. Parallel runs are off because the tests share the registry key and the
 * shortcut files.
 */
using System;
using System.Collections;
using System.Configuration.Install;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class InstallScriptTests : IDisposable
{
    const string KeyPath = @"Software\Skype\Phone\UI";
    /// <summary>
    /// xUnit builds a new instance for each test, so each test gets its own folder name.
    /// </summary>
    readonly string installDir = Path.Combine(Path.GetTempPath(), "install-" + Guid.NewGuid().ToString("N"));
    readonly string desktopLink = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + "\\VelvaVanSIP.lnk";
    readonly string startupLink = Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\\VelvaVanSIP.lnk";

    public InstallScriptTests()
    {
        Directory.CreateDirectory(installDir);
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop));
        File.Delete(desktopLink);
        // The false argument keeps this call from throwing when the key does not exist.
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, false);
    }

    public void Dispose()
    {
        Registry.CurrentUser.DeleteSubKeyTree(KeyPath, false);
        File.Delete(desktopLink);
        if (Directory.Exists(installDir)) Directory.Delete(installDir, true);
    }

    InstallAssembly.InstallScript Installer(string desktopIcon, string language)
    {
        var installer = new InstallAssembly.InstallScript();
        installer.Context = new InstallContext();
        installer.Context.Parameters["InstallDir"] = installDir;
        installer.Context.Parameters["DesktopIcon"] = desktopIcon;
        installer.Context.Parameters["Language"] = language;
        return installer;
    }

    // Runs the action and answers the setup's question box with the button captioned `button`;
    // returns the box's title and texts.
    static string Answer(string button, Action action)
    {
        string texts = null;
        // A Windows Forms timer ticks on the UI thread, so it still fires while the modal box runs
        // its own message loop inside action.
        var timer = new System.Windows.Forms.Timer { Interval = 100 };
        timer.Tick += (s, e) =>
        {
            var box = Application.OpenForms.OfType<InstallScript.SetupBox>().FirstOrDefault();
            if (box == null) return;
            timer.Stop();
            // The form title comes first and then each control's text, for example
            // Info|question|&Yes|&No.
            texts = box.Text + "|" + string.Join("|", box.Controls.Cast<Control>().Select(c => c.Text));
            box.Controls.OfType<Button>().First(b => b.Text == button).PerformClick();
        };
        timer.Start();
        action();
        timer.Dispose();
        return texts;
    }

    [Fact]
    public void InstallSavesTheChoicesSetsTheTimeoutMakesTheShortcutAndStartsTheWizard()
    {
        // The key exists before install, so the test can see Install set the value inside it.
        Registry.CurrentUser.CreateSubKey(KeyPath).Close();
        // A stand-in wizard that notes the folder it runs from, where it would find its assemblies.
        File.WriteAllText(Path.Combine(installDir, "wizard.cs"),
            "class Wizard { static void Main() { System.IO.File.WriteAllText(\"started\", System.AppDomain.CurrentDomain.BaseDirectory); } }");
        // The wizard is compiled with mcs and waited for, so the executable exists before Install
        // tries to start it.
        System.Diagnostics.Process.Start("mcs", "-out:" + Path.Combine(installDir, "SettingsWizard.exe") + " " + Path.Combine(installDir, "wizard.cs")).WaitForExit();
        var state = new Hashtable();

        Installer("1", "en").Install(state);

        Assert.Equal(installDir, state["InstallDir"]);
        Assert.Equal("1", state["DesktopIcon"]);
        Assert.Equal("en", state["Language"]);
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey(KeyPath).GetValue("APITimeoutDisabled"));
        Assert.Contains("TargetPath=" + installDir + "\\VelvaVanSIP.exe", File.ReadAllLines(desktopLink));
        var started = Path.Combine(installDir, "started");
        // The wizard runs on its own, so the test polls for its marker file up to 50 times at 100
        // ms, about five seconds.
        for (int i = 0; i < 50 && !File.Exists(started); i++) Thread.Sleep(100);
        // BaseDirectory ends with a separator, which is trimmed off before comparing it with the
        // folder.
        Assert.Equal(installDir, File.ReadAllText(started).TrimEnd('/'));
    }

    [Fact]
    public void InstallWithoutTheKeyOrTheIconLeavesBothAlone()
    {
        Installer("0", "en").Install(new Hashtable());

        // With no key present beforehand, the expected result is that Install creates none.
        Assert.Null(Registry.CurrentUser.OpenSubKey(KeyPath));
        Assert.False(File.Exists(desktopLink));
    }

    [Fact]
    public void UninstallRemovesTheShortcutsResetsTheTimeoutAndNoDeletesTheFolder()
    {
        Registry.CurrentUser.CreateSubKey(KeyPath).Close();
        var state = new Hashtable();
        Installer("1", "en").Install(state);
        // The startup shortcut is written only after install, so its absence afterwards shows that
        // Uninstall deletes it.
        File.WriteAllText(startupLink, "");

        // This fresh installer has no context, so uninstall has to work from the saved state
        // alone.
        var asked = Answer("&No", () => new InstallAssembly.InstallScript().Uninstall(state));

        Assert.Equal("Info|WARNING! Do you wish to keep your configuration settings?|&Yes|&No", asked);
        Assert.False(File.Exists(startupLink));
        Assert.False(File.Exists(desktopLink));
        Assert.Equal(0, Registry.CurrentUser.OpenSubKey(KeyPath).GetValue("APITimeoutDisabled"));
        Assert.False(Directory.Exists(installDir));
    }

    [Fact]
    public void UninstallAsksInRussianForRuAndYesKeepsTheFolderAndTheUsersOwnShortcut()
    {
        var state = new Hashtable();
        Installer("0", "ru").Install(state);
        // Install did not make this desktop shortcut, since the icon choice was 0, and answering
        // Yes must leave it in place.
        File.WriteAllText(desktopLink, "");

        var asked = Answer("&Да", () => new InstallAssembly.InstallScript().Uninstall(state));

        Assert.StartsWith("Информация|", asked);
        Assert.True(Directory.Exists(installDir));
        Assert.True(File.Exists(desktopLink));
    }
}
