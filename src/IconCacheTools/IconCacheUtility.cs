/*
 * Holds three independent actions for the Windows icon cache: reading or writing Explorer's Max
 * Cached Icons limit, mapping .ico files so each shows itself as its icon, and deleting the
 * IconCache.db file. They share no state, and registration errors reach the caller while deletion
 * errors are only shown.
 */
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.IO;
using System.Windows.Forms;

namespace IconCacheTools
{
    [StandardModule]
    internal sealed class IconCacheUtility
    {
        public static int MaxCachedIcons
        {
            get
            {
                // A missing value yields 0x800, that is 2048, and Conversions.ToInteger also
                // accepts a value stored as a string.
                using (RegistryKey key = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer"))
                    return Conversions.ToInteger(key.GetValue("Max Cached Icons", 0x800));
            }
            set
            {
                using (RegistryKey key = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", true))
                    key.SetValue("Max Cached Icons", value);
            }
        }

        public static void RegisterIcoFileType()
        {
            try
            {
                // A missing key is created. An exception from any step stops the steps after it
                // and goes on to the caller.
                using (RegistryKey key = Registry.ClassesRoot.CreateSubKey(".ico")) key.SetValue("", "icofile");
                using (RegistryKey key = Registry.ClassesRoot.CreateSubKey("icofile")) key.SetValue("", "Icon");
                // The %1 makes each .ico file use itself as its own icon.
                using (RegistryKey key = Registry.ClassesRoot.CreateSubKey(@"icofile\DefaultIcon")) key.SetValue("", "%1");
                using (RegistryKey key = Registry.ClassesRoot.CreateSubKey(@"icofile\Shell")) key.SetValue("", "open");
            }
            catch (Exception exception)
            {
                ProjectData.SetProjectError(exception);
                throw;
            }
        }

        public static void DeleteIconCacheFile()
        {
            try
            {
                // File.Delete does not throw when the file is absent, so only errors such as a
                // locked file reach the catch.
                File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)+ @"\IconCache.db");
            }
            catch (Exception exception)
            {
                ProjectData.SetProjectError(exception);
                MessageBox.Show(exception.Message);
                ProjectData.ClearProjectError();
            }
        }
    }
}
