using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.IO;
using System.Windows.Forms;

namespace IconCacheTools
{
    /// <summary>
    /// A StandardModule is a module of static members only, so callers use the members without
    /// naming an instance.
    /// </summary>
    [StandardModule]
    internal sealed class IconCacheUtility
    {
        public static int MaxCachedIcons
        {
            get
            {
                // When the value is absent, 0x800 (2048) is returned.
                return Conversions.ToInteger(Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer").GetValue("Max Cached Icons", 0x800));
            }
            set
            {
                // The key is opened writable, which needs rights on HKEY_LOCAL_MACHINE.
                Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", true).SetValue("Max Cached Icons", value);
            }
        }

        public static void RegisterIcoFileType()
        {
            try
            {
                // An exception from any step stops the steps after it, and the catch drops it
                // without a message.
                Registry.ClassesRoot.OpenSubKey(".ico", true).SetValue("", "icofile");
                Registry.ClassesRoot.OpenSubKey("icofile", true).SetValue("", "Icon");
                Registry.ClassesRoot.OpenSubKey(@"icofile\DefaultIcon", true).SetValue("", "%1");
                Registry.ClassesRoot.OpenSubKey(@"icofile\Shell", true).SetValue("", "open");
            }
            catch (Exception exception1)
            {
                ProjectData.SetProjectError(exception1);
                ProjectData.ClearProjectError();
            }
        }

        public static void DeleteIconCacheFile()
        {
            try
            {
                // A missing file does not throw; only other errors, such as a file still in use,
                // reach the message box.
                File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)+ @"\IconCache.db");
            }
            catch (Exception exception1)
            {
                ProjectData.SetProjectError(exception1);
                Exception exception = exception1;
                MessageBox.Show(exception.Message);
                ProjectData.ClearProjectError();
            }
        }
    }
}
