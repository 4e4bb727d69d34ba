// The setup host's part, as a script for Mono's csharp (its installutil does not run installer
// classes): install with the three choices, then uninstall with the state that install saved.
// Run from the repository root:  xvfb-run -a csharp -r:System.Configuration.Install -r:out/InstallAssembly.dll 002_InstallAssembly/examples/SetupHost.cs
using System.Configuration.Install;
using Microsoft.Win32;

var installDir = System.IO.Path.GetFullPath("out");
var installer = new InstallAssembly.InstallScript();
// The host hands /InstallDir, /DesktopIcon and /Language over as context parameters. They are set
// directly: Mono's InstallContext parser keeps the slash in the name and turns "1" into "true".
installer.Context = new InstallContext();
installer.Context.Parameters["InstallDir"] = installDir;
installer.Context.Parameters["DesktopIcon"] = "1";
installer.Context.Parameters["Language"] = "en";
var state = new System.Collections.Hashtable();
installer.Install(state);
foreach (System.Collections.DictionaryEntry entry in state)
    if (entry.Value is string) System.Console.WriteLine("saved " + entry.Key + " = " + entry.Value);
var desktop = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop);
System.Console.WriteLine("desktop shortcut made: " + System.IO.File.Exists(desktop + "/VelvaVanSIP.lnk"));
var key = Registry.CurrentUser.OpenSubKey(@"Software\Skype\Phone\UI");
System.Console.WriteLine("APITimeoutDisabled after install: " + (key == null ? "(no key)" : key.GetValue("APITimeoutDisabled")));
installer.Uninstall(state);  // asks whether to keep the settings: answer Yes to keep out/
System.Console.WriteLine("desktop shortcut after uninstall: " + System.IO.File.Exists(desktop + "/VelvaVanSIP.lnk"));
System.Console.WriteLine("install folder kept: " + System.IO.Directory.Exists(installDir));
