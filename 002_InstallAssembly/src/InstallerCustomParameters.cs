/*
 * Holds the three custom installer values: install directory, desktop-icon flag and language. They
 * are built either from the install context's parameters at install time or from the saved state
 * dictionary at uninstall time. The shared Keys names let the uninstall constructor find what the
 * install side saved, and the values cannot change after construction.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Configuration.Install;
using System.Linq;

namespace InstallAssembly
{
    internal class InstallerCustomParameters
    {
        /// <summary>
        /// The same names key both the install-context parameters and the saved-state entries.
        /// </summary>
        public class Keys
        {
            public const string InstallDir = "InstallDir";
            public const string DesktopIcon = "DesktopIcon";
            public const string Language = "Language";
        }

        private string _InstallDir;
        public string InstallDir
        {
            get
            {
                return _InstallDir;
            }
        }

        private int _DesktopIcon;
        public int DesktopIcon
        {
            get
            {
                return _DesktopIcon;
            }
        }

        private string _Language;
        public string Language
        {
            get
            {
                return _Language;
            }            
        }

        public InstallerCustomParameters(InstallContext installContext)
        {
            _InstallDir = installContext.Parameters[Keys.InstallDir];
            // TryParse leaves 0 when the parameter is missing or non-numeric, which means no
            // desktop icon.
            Int32.TryParse(installContext.Parameters[Keys.DesktopIcon], out _DesktopIcon);
            _Language = installContext.Parameters[Keys.Language];
        }

        public InstallerCustomParameters(IDictionary savedState)
        {
            // A missing key leaves its field at the default: null for the strings and 0 for the
            // flag.
            if (savedState.Contains(Keys.InstallDir))
            {
                _InstallDir = (string)savedState[Keys.InstallDir];
            }

            if (savedState.Contains(Keys.DesktopIcon))
            {
                // The value must be a string, as written by the installer; any other type would
                // throw on the cast.
                Int32.TryParse((string)savedState[Keys.DesktopIcon], out _DesktopIcon);
            }

            if (savedState.Contains(Keys.Language))
            {
                _Language = (string)savedState[Keys.Language];
            }            
        }        
    }
}
