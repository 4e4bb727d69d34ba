/*
 * Custom installer action run by the installer host. On install it reads the install directory,
 * desktop-icon flag and language from the install context, saves them in the state dictionary,
 * sets a per-user registry value, optionally writes a desktop shortcut, and then starts a settings
 * wizard from the install directory. On uninstall it rebuilds the same parameters from the saved
 * state, deletes the startup and desktop shortcuts, and resets the registry value to 0. It then
 * asks the user whether to keep their settings, and an answer of No deletes the whole install
 * directory. Shortcut, registry, wizard and directory steps run inside catch-all blocks, so their
 * failures do not stop the install or uninstall.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration.Install;
using System.Linq;
using System.IO;
using System.Windows.Forms;
using Microsoft.Win32;
using System.Diagnostics;
using IWshRuntimeLibrary;
using File = System.IO.File;

namespace InstallAssembly
{
    /// <summary>
    /// RunInstaller(true) lets installer tools find this class and run it as a custom action.
    /// </summary>
    [RunInstaller(true)]
    public class InstallScript: Installer
    {
        /// <summary>
        /// Filled from the install directory just before the wizard starts, and empty until then.
        /// </summary>
        private string ProductPath = String.Empty;
        private const string WizardExe = "SettingsWizard.exe";
        /// <summary>
        /// Base name shared by the Startup and desktop .lnk files and by the executable the desktop
        /// shortcut targets.
        /// </summary>
        private const string Product = "VelvaVanSIP";
     
        public InstallScript(): base()
        {
        }        

        public override void Install(IDictionary stateSaver)
        {
            InstallerCustomParameters customParameters = new InstallerCustomParameters(Context);
            // Uninstall gets no install-context values, so it reads these entries back from the
            // saved state instead.
            SaveCustomParametersInStateSaverDictionary(stateSaver, customParameters);

            try
            {                
                // Writes 1 to a per-user DWORD, and Uninstall writes 0 to the same value.
                SetAPITimeout(1);                        
            
                // Only the exact value 1 creates a shortcut, and a missing or non-numeric flag
                // parses to 0.
                if (customParameters.DesktopIcon == 1)
                {
                    CreateDesktopIcon(customParameters);
                }
            }
            catch { }

            // The base Install runs after the custom state has been added to stateSaver.
            base.Install(stateSaver);

            // Called after base.Install, so if the base step throws, the wizard is never started.
            StartWizard(customParameters);
        }        
        
        public override void Uninstall(IDictionary savedState)
        {            
            // Built from saved state because the uninstall context does not carry the install-time
            // parameters.
            InstallerCustomParameters customParameters = new InstallerCustomParameters(savedState);                
           
            base.Uninstall(savedState);

            try
            {                
                RemoveFromStartUp();
                RemoveDesktopIcon(customParameters);                
                SetAPITimeout(0);
            }
            catch { }

            // Called outside the catch-all block, so the keep-settings prompt still follows
            // cleanup when a cleanup step throws.
            RequestCompletelyRemove(customParameters);
        }     
         
        /// <summary>
        /// Each key is overwritten if present and added otherwise, because IDictionary.Add throws
        /// on an existing key. DesktopIcon is stored as a string, for example 1 becomes "1", which
        /// the savedState constructor casts and parses back.
        /// </summary>
        private void SaveCustomParametersInStateSaverDictionary(IDictionary stateSaver, InstallerCustomParameters customParameters)
        { 
            if (stateSaver.Contains(InstallerCustomParameters.Keys.InstallDir))
            {
                stateSaver[InstallerCustomParameters.Keys.InstallDir] = customParameters.InstallDir;
            }
            else
            {
                stateSaver.Add(InstallerCustomParameters.Keys.InstallDir, customParameters.InstallDir);
            }

            if (stateSaver.Contains(InstallerCustomParameters.Keys.DesktopIcon))
            {
                stateSaver[InstallerCustomParameters.Keys.DesktopIcon] = customParameters.DesktopIcon.ToString();
            }
            else
            {
                stateSaver.Add(InstallerCustomParameters.Keys.DesktopIcon, customParameters.DesktopIcon.ToString());
            }            

            if (stateSaver.Contains(InstallerCustomParameters.Keys.Language))
            {
                stateSaver[InstallerCustomParameters.Keys.Language] = customParameters.Language;
            }
            else
            {
                stateSaver.Add(InstallerCustomParameters.Keys.Language, customParameters.Language);
            }
        }

        private void SetAPITimeout(int value)
        {
            // OpenSubKey returns null when the key does not exist, and in that case nothing is
            // written and no key is created.
            using (RegistryKey key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(@"Software\Skype\Phone\UI", true))
            {
                if (key != null)
                    key.SetValue("APITimeoutDisabled", value, RegistryValueKind.DWord);
            }
        }

        private void StartWizard(InstallerCustomParameters customParameters)
        {
            try
            {
                ProductPath = customParameters.InstallDir; 
                
                // For InstallDir C:\App this checks C:\App\SettingsWizard.exe, so the wizard
                // starts only if that file is present.
                if (File.Exists(ProductPath + "\\" + WizardExe))
                {
                  Process _process = new Process();
                  _process.EnableRaisingEvents = true;                
                  _process.StartInfo.WorkingDirectory = ProductPath;
                  _process.StartInfo.FileName = Path.Combine(ProductPath, WizardExe);
                  // Suppresses the system error dialog if the process cannot be started, and any
                  // exception is swallowed below.
                  _process.StartInfo.ErrorDialog = false;                                
                  // The installer does not wait for the wizard to exit.
                  _process.Start();
                }
            }
            catch (Exception)
            {
            }
        }

        private void RemoveFromStartUp()
        {
            string startup = Environment.GetFolderPath(Environment.SpecialFolder.Startup);

            try
            {
                // Looks in the current user's Startup folder for a shortcut named after the
                // product and deletes it if present.
                if (File.Exists(startup + "\\" + Product + ".lnk"))
                {
                    File.Delete(startup + "\\" + Product + ".lnk");
                }
            }
            catch { }
        }

        private void CreateDesktopIcon(InstallerCustomParameters customParameters)
        {
            string Desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop);

            try
            {
                // Shortcut creation goes through the Windows Script Host COM shell object.
                WshShell wshShell = new WshShell();

                // Any older shortcut with the same name is removed first, so the new one is
                // written from scratch.
                if (File.Exists(Desktop + "\\" + Product + ".lnk"))
                {
                    File.Delete(Desktop + "\\" + Product + ".lnk");
                }

                IWshShortcut MyShortcut = (IWshShortcut)wshShell.CreateShortcut(Desktop + "\\" + Product + ".lnk");
                // For InstallDir C:\App the target is C:\App\ plus the product name plus ".exe",
                // and the working directory is the same folder.
                MyShortcut.TargetPath = customParameters.InstallDir + "\\" + Product + ".exe";
                // Window style 1 opens the target in a normal window.
                MyShortcut.WindowStyle = 1;
                MyShortcut.Description = Product + " " + Application.ProductVersion;
                MyShortcut.WorkingDirectory = customParameters.InstallDir;
                MyShortcut.IconLocation = customParameters.InstallDir + @"\mobigater.ico";
                MyShortcut.Save();
            }
            catch { }
        }

        private void RemoveDesktopIcon(InstallerCustomParameters customParameters)
        {
            string Desktop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop);

            try
            {
                // The shortcut is deleted only when the saved flag is 1, so it is left in place if
                // the icon option was not chosen.
                if ((customParameters.DesktopIcon == 1) && (File.Exists(Desktop + "\\" + Product + ".lnk")))
                {
                    File.Delete(Desktop + "\\" + Product + ".lnk");
                }
            }
            catch { }
        }

        private void RequestCompletelyRemove(InstallerCustomParameters customParameters)
        {
            string title;
            string text; 
            string yes; 
            string no;

            // Only "ru" selects the alternate captions, and any other value, including null, falls
            // to the English ones.
            switch (customParameters.Language)
            {
                case "ru":
                    title = "Информация";
                    text = "ВНИМАНИЕ! Искате ли да запазите настройките си?";
                    yes = "&Да";
                    no = "&Не";                
                    break;
                default:
                    title = "Info";                
                    text = "WARNING! Do you wish to keep your configuration settings?";
                    yes = "&Yes";
                    no = "&No";                    
                break;
            }

            // The ampersands in the button captions mark keyboard access keys.
            global::InstallScript.SetupBox setupBox = new global::InstallScript.SetupBox(title, text, yes, no);

            // Only a No result, meaning "don't keep settings", deletes files, and Yes or any other
            // result leaves the install directory in place.
            if (setupBox.ShowDialog() == DialogResult.No)
            {
                CompletelyRemove(customParameters);
            }
            setupBox = null;
        }

        private void CompletelyRemove(InstallerCustomParameters customParameters)
        {
            try
            {                
                // Deletes the directory recursively with everything inside it, and a null
                // InstallDir makes Exists return false, so nothing is deleted.
                if (Directory.Exists(customParameters.InstallDir))
                {
                    Directory.Delete(customParameters.InstallDir, true);
                }                
            }
            catch { }     
        }       
    }
}
