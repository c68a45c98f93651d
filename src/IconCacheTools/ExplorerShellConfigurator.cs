/*
 * Restores Explorer's shell settings by writing fixed keys and values under HKEY_CLASSES_ROOT. It
 * covers every file type, directories, folders, drives, the Computer and Recycle Bin class
 * entries, the New menu templates and a Send To handler. The methods are static and share no
 * state, so each can be called alone and in any order; running one again writes the same data
 * again. CreateSubKey opens a key that exists or creates it, so named values are overwritten while
 * other values already under those keys stay. Each method swallows registry failures through the
 * VB ProjectData helpers, so callers get no signal, and writes made before the failure stay in
 * place.
 */
using System;
using System.Drawing;
using System.Diagnostics;
using System.Threading;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.IO;
using System.ServiceProcess;

namespace IconCacheTools
{
    /// <summary>
    /// The VB StandardModule attribute makes the type behave as a VB module, so VB code can call
    /// these methods without naming the type; every member here is static.
    /// </summary>
    [Microsoft.VisualBasic.CompilerServices.StandardModule]
    sealed class ExplorerShellConfigurator
    {
        /// <summary>
        /// Writes under the "*" key, whose settings the shell applies to every file type. Every
        /// line reopens the key through CreateSubKey instead of holding one handle, so each write
        /// stands alone. If one write throws, the writes before it stay and the rest of the list is
        /// skipped, which can leave the "*" key half-updated.
        /// </summary>
        static public void SetAllFilesRegistryDefaults()
        {
            try
            {
            // AlwaysShowExt, NoRecentDocs and NoStaticDefaultVerb get empty string data. The shell
            // reads these names as flags, so the name being present is what counts.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("AlwaysShowExt", "");
            // Each "prop:" value is a semicolon-separated list of property names that the shell
            // shows in one view or dialog. The lists, including the "~" and "*" prefixes on some
            // names, are stored exactly as written here.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("ConflictPrompt", "prop:System.ItemTypeText;System.Size;System.DateModified;System.DateCreated");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("ContentViewModeForBrowse", "prop:~System.ItemNameDisplay;System.ItemTypeText;~System.LayoutPattern.PlaceHolder;~System.LayoutPattern.PlaceHolder;System.DateModified;System.Size");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("ContentViewModeForSearch", "prop:~System.ItemNameDisplay;~System.ItemFolderPathDisplay;~System.LayoutPattern.PlaceHolder;System.ItemTypeText;System.DateModified;System.Size");
            // The two layout pattern values go with the ContentViewModeForBrowse and
            // ContentViewModeForSearch lists above. Both use "delta" for files.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("ContentViewModeLayoutPatternForBrowse", "delta");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("ContentViewModeLayoutPatternForSearch", "delta");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("ExtendedTileInfo", "prop:System.ItemTypeText;System.Size;System.DateModified;System.OfflineAvailability");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("FullDetails", "prop:System.PropGroup.FileSystem;System.ItemNameDisplay;System.ItemTypeText;System.ItemFolderPathDisplay;System.Size;System.DateCreated;System.DateModified;System.FileAttributes;*System.OfflineAvailability;*System.OfflineStatus;*System.SharedWith;*System.FileOwner;*System.ComputerName");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("InfoTip", "prop:System.ItemTypeText;System.Size;System.DateModified");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("NoRecentDocs", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("NoStaticDefaultVerb", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("PreviewDetails", "prop:System.DateModified;System.Size;System.DateCreated;*System.OfflineAvailability;*System.OfflineStatus;*System.SharedWith");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("PreviewTitle", "prop:System.ItemNameDisplay;System.ItemTypeText");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("QuickTip", "prop:System.ItemTypeText;System.Size;System.DateModified");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("SetDefaultsFor", "prop:System.Author;System.Document.DateCreated");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*").SetValue("TileInfo", "prop:System.ItemTypeText;System.Size;System.DateModified");
            // OpenWithList entries consist only of the subkey name, which is the program's
            // executable name. Creating the key is enough, so no value is set.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\OpenWithList\\Excel.exe");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\OpenWithList\\IExplore.exe");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\OpenWithList\\MSPaint.exe");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\OpenWithList\\Notepad.exe");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\OpenWithList\\Winword.exe");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\OpenWithList\\WordPad.exe");
            // This verb has no command subkey. The DropTarget subkey on the next line names the
            // COM class that carries it out.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shell\\removeproperties").SetValue("ProgrammaticAccessOnly", "Apartment");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shell\\removeproperties\\DropTarget").SetValue("CLSID", "{09a28848-0e97-4cef-b950-cea037161155}");
            // Context menu handlers take two forms here: a subkey named by a CLSID with a
            // descriptive default value, or a descriptive subkey whose default value is the CLSID.
            // Both forms are kept as they are.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\ContextMenuHandlers\\{90AA3A4E-1CBA-4233-B8BB-535773D48449}").SetValue("", "Taskband Pin");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\ContextMenuHandlers\\{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}").SetValue("", "Start Menu Pin");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\ContextMenuHandlers\\BriefcaseMenu").SetValue("", "{85BBD920-42A0-1069-A2E4-08002B30309D}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\ContextMenuHandlers\\Open With").SetValue("", "{09799AFB-AD67-11d1-ABCD-00C04FC30936}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\ContextMenuHandlers\\Open With EncryptionMenu").SetValue("", "{A470F8CF-A1E8-4f65-8335-227475AA5C46}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\ContextMenuHandlers\\Sharing").SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}");
            // This handler is registered only by its CLSID subkey name, with no default value.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\PropertySheetHandlers\\{1F2E5C40-9550-11CE-99D2-00AA006E086C}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\PropertySheetHandlers\\{3EA48300-8CF6-101B-84FB-666CCB9BCD32}").SetValue("", "OLE DocFile Property Page");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\PropertySheetHandlers\\{883373C3-BF89-11D1-BE35-080036B11A03}").SetValue("", "Summary Properties Page");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\PropertySheetHandlers\\BriefcasePage").SetValue("", "{85BBD920-42A0-1069-A2E4-08002B30309D}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("*\\shellex\\PropertySheetHandlers\\CryptoSignMenu").SetValue("", "{7444C719-39BF-11D1-8CD9-00C04FC29D45}");
                // Returning inside the try ends the method after the last write. When a write
                // fails, control goes to the catch and the method ends there instead.
                return;
            }
            catch(System.Exception e)
            {
                // The exception is stored in the VB Err object and cleared at once, so the method
                // returns normally and the caller never learns that a write failed.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Restores the Directory class, which covers file-system folders. The first block writes
        /// through one key handle, and the later lines reopen subkeys by path. As in the other
        /// methods, any failure stops the remaining writes and is swallowed.
        /// </summary>
        static public void SetDirectoryRegistryDefaults()
        {
            try
            {
            // CreateSubKey opens Directory for writing, creating it if it is absent. It throws
            // without write access to HKEY_CLASSES_ROOT, in which case nothing in this method is
            // written.
            Microsoft.Win32.RegistryKey directoryKey = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory");
            // An empty name sets the key's default value.
            directoryKey.SetValue("", "File Folder");
            directoryKey.SetValue("AlwaysShowExt", "");
            // EditFlags is stored as a four-byte REG_BINARY exactly as listed. Drive uses the same
            // bytes, while Folder writes 3 instead of 1 as its second byte.
            directoryKey.SetValue("EditFlags", new byte[]
            {
                210,
                1,
                0,
                0
            }, Microsoft.Win32.RegistryValueKind.Binary);
            // The "@dll,-id" form is an indirect string: the shell loads the resource string with
            // that ID from the DLL instead of showing the text as stored.
            directoryKey.SetValue("FriendlyTypeName", "@shell32.dll,-10152");
            directoryKey.SetValue("FullDetails", "prop:System.PropGroup.Description;System.DateCreated;System.FileCount;System.TotalFileSize");
            directoryKey.SetValue("InfoTip", "prop:System.Comment;System.DateCreated");
            directoryKey.SetValue("NoRecentDocs", "");
            directoryKey.SetValue("PreviewDetails", "prop:System.DateModified;*System.SharedWith;*System.OfflineAvailability;*System.OfflineStatus");
            directoryKey.SetValue("PreviewTitle", "prop:System.ItemNameDisplay;System.ItemType");
            // The cmd verb is written identically in three places: the directory background here,
            // Directory\shell\cmd and Drive\shell\cmd. A change to one should be repeated in the
            // other two.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\Background\\shell\\cmd").SetValue("", "@shell32.dll,-8506");
            // Extended and NoWorkingDirectory are presence flags. With Extended present, the verb
            // appears only when the context menu is opened with Shift held.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\Background\\shell\\cmd").SetValue("Extended", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\Background\\shell\\cmd").SetValue("NoWorkingDirectory", "");
            // The shell replaces %V with the folder's path. /k keeps cmd open after pushd switches
            // to that folder, and pushd also maps a network path to a temporary drive letter. /s
            // governs how cmd strips the outer quotes.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\Background\\shell\\cmd\\command").SetValue("", "cmd.exe /s /k pushd \"%V\"");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\Background\\shellex\\ContextMenuHandlers\\Gadgets").SetValue("", "{6B9228DA-9C15-419e-856C-19E768A13BDC}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\Background\\shellex\\ContextMenuHandlers\\New").SetValue("", "{D969A300-E7FF-11d0-A93B-00A0C90F2719}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\Background\\shellex\\ContextMenuHandlers\\Sharing").SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}");
            // ExpandString stores REG_EXPAND_SZ, so %SystemRoot% is expanded when the shell reads
            // the icon path. The text after the comma is the icon index in the DLL; Directory and
            // Folder use 3, Drive uses 8.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\DefaultIcon").SetValue("", "%SystemRoot%\\System32\\shell32.dll,3", Microsoft.Win32.RegistryValueKind.ExpandString);
            // The default value of a shell key names the default verb, and here it is set to
            // "none".
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell").SetValue("", "none");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell\\cmd").SetValue("", "@shell32.dll,-8506");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell\\cmd").SetValue("Extended", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell\\cmd").SetValue("NoWorkingDirectory", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell\\cmd\\command").SetValue("", "cmd.exe /s /k pushd \"%V\"");
            // With no RegistryValueKind, the int 128 is stored as a DWORD. Drive passes DWord
            // explicitly for the same value, with the same result.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell\\find").SetValue("SuppressionPolicy", 128);
            // The find command keeps a default command string and also sets DelegateExecute, which
            // names a COM class that runs the verb.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell\\find\\command").SetValue("", "%SystemRoot%\\Explorer.exe", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shell\\find\\command").SetValue("DelegateExecute", "{a015411a-f97d-4ef3-8425-8a38d022aebc}");
            // These handlers are registered only through their CLSID subkey names.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\ContextMenuHandlers\\{596AB062-B4D2-4215-9F74-E9109B0A8153}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\ContextMenuHandlers\\EncryptionMenu").SetValue("", "{A470F8CF-A1E8-4f65-8335-227475AA5C46}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\ContextMenuHandlers\\Offline Files").SetValue("", "{474C98EE-CF3D-41f5-80E3-4AAB0AB04301}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\ContextMenuHandlers\\Sharing").SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}");
            // Copy hook handlers are listed by a subkey name with the handler's CLSID as the
            // default value.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\CopyHookHandlers\\FileSystem").SetValue("", "{217FC9C0-3AEA-1069-A2DB-08002B30309D}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\CopyHookHandlers\\Sharing").SetValue("", "{40dd6e20-7c17-11ce-a804-00aa003ca9f6}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\PropertySheetHandlers\\{1F2E5C40-9550-11CE-99D2-00AA006E086C}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\PropertySheetHandlers\\{4a7ded0a-ad25-11d0-98a8-0800361b1103}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\PropertySheetHandlers\\{596AB062-B4D2-4215-9F74-E9109B0A8153}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\PropertySheetHandlers\\{ECCDF543-45CC-11CE-B9BF-0080C87CDBA6}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\PropertySheetHandlers\\{ef43ecfe-2ab9-4632-bf21-58909dd177f0}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\PropertySheetHandlers\\Offline Files").SetValue("", "{7EFA68C6-086B-43e1-A2D2-55A113531240}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Directory\\shellex\\PropertySheetHandlers\\Sharing").SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}");
                // Same early return as in the method above, reached only when every write
                // succeeds.
                return;
            }
            catch(System.Exception e)
            {
                // The failure is recorded and cleared, and the remaining Directory writes are
                // skipped.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Restores the Folder class, which covers shell folders in general and not only
        /// file-system ones. It sets view properties, the open and explore verbs, handlers and the
        /// New-folder template.
        /// </summary>
        static public void SetFolderRegistryDefaults()
        {
            try{
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("", "Folder");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("ContentViewModeForBrowse", "prop:~System.ItemNameDisplay;~System.LayoutPattern.PlaceHolder;~System.LayoutPattern.PlaceHolder;~System.LayoutPattern.PlaceHolder;System.DateModified");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("ContentViewModeForSearch", "prop:~System.ItemNameDisplay;System.DateModified;~System.ItemFolderPathDisplay");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("ContentViewModeLayoutPatternForBrowse", "delta");
            // Browse uses the "delta" layout while search uses "alpha", unlike the "*" key, which
            // uses "delta" for both.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("ContentViewModeLayoutPatternForSearch", "alpha");
            // Same four-byte EditFlags layout as Directory, with 3 as the second byte.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("EditFlags", new byte[]
            {
                210,
                3,
                0,
                0
            }, Microsoft.Win32.RegistryValueKind.Binary);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("FullDetails", "prop:System.PropGroup.Description;System.ItemNameDisplay;System.ItemType;System.Size");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("NoRecentDocs", "");
            // The string "0" is written with DWord kind, so SetValue converts it to the integer 0.
            // A non-numeric string here would throw and skip every later Folder write.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("ThumbnailCutoff", "0", Microsoft.Win32.RegistryValueKind.DWord);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder").SetValue("TileInfo", "prop:System.Title;System.PropGroup.Description;System.ItemType");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\DefaultIcon").SetValue("", "%SystemRoot%\\System32\\shell32.dll,3", Microsoft.Win32.RegistryValueKind.ExpandString);
            // The LaunchExplorerFlags DWORDs are 24 for explore, 3 for opennewprocess and 1 for
            // opennewwindow, written as given.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\explore").SetValue("LaunchExplorerFlags", 24, Microsoft.Win32.RegistryValueKind.DWord);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\explore").SetValue("MultiSelectModel", "Document");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\explore").SetValue("ProgrammaticAccessOnly", "");
            // The explore command has only DelegateExecute and no default command string. open, on
            // the lines below, has both.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\explore\\command").SetValue("DelegateExecute", "{11dbb47c-a525-400b-9e80-a54615a090c0}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\open").SetValue("MultiSelectModel", "Document");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\open\\command").SetValue("", "%SystemRoot%\\Explorer.exe", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\open\\command").SetValue("DelegateExecute", "{11dbb47c-a525-400b-9e80-a54615a090c0}");
            // opennewprocess is marked Extended, so it appears only on a Shift context menu.
            // ExplorerHost names a COM class for the new process.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewprocess").SetValue("ExplorerHost", "{ceff45ee-c862-41de-aee2-a022c81eda92}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewprocess").SetValue("Extended", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewprocess").SetValue("LaunchExplorerFlags", 3, Microsoft.Win32.RegistryValueKind.DWord);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewprocess").SetValue("MUIVerb", "@shell32.dll,-8518");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewprocess").SetValue("MultiSelectModel", "Document");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewprocess\\command").SetValue("DelegateExecute", "{11dbb47c-a525-400b-9e80-a54615a090c0}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewwindow").SetValue("LaunchExplorerFlags", 1, Microsoft.Win32.RegistryValueKind.DWord);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewwindow").SetValue("MUIVerb", "@shell32.dll,-8517");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewwindow").SetValue("MultiSelectModel", "Document");
            // OnlyInBrowserWindow is a presence flag limiting where opennewwindow is offered.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewwindow").SetValue("OnlyInBrowserWindow", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shell\\opennewwindow\\command").SetValue("DelegateExecute", "{11dbb47c-a525-400b-9e80-a54615a090c0}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shellex\\ContextMenuHandlers\\BriefcaseMenu").SetValue("", "{85BBD920-42A0-1069-A2E4-08002B30309D}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shellex\\ContextMenuHandlers\\Library Location").SetValue("", "{3dad6c5d-2167-4cae-9914-f99e41c12cfa}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shellex\\ContextMenuHandlers\\Offline Files").SetValue("", "{474C98EE-CF3D-41f5-80E3-4AAB0AB04301}");
            // This drag-and-drop handler is registered only by its CLSID subkey name.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shellex\\DragDropHandlers\\{BD472F60-27FA-11cf-B8B4-444553540000}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shellex\\PropertySheetHandlers\\BriefcasePage").SetValue("", "{85BBD920-42A0-1069-A2E4-08002B30309D}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\shellex\\PropertySheetHandlers\\Offline Files").SetValue("", "{7EFA68C6-086B-43e1-A2D2-55A113531240}");
            // The Folder ShellNew values here match the first block of ResetNewItemTemplates; keep
            // the two in step. This method does not delete ShellNew first, so extra values already
            // stored there remain.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("Directory", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("IconPath", "%SystemRoot%\\system32\\shell32.dll,3", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("ItemName", "@shell32.dll,-30396");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("MenuText", "@shell32.dll,-30317");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("NonLFNFileSpec", "@shell32.dll,-30319");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew\\Config").SetValue("AllDrives", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew\\Config").SetValue("IsFolder", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew\\Config").SetValue("NoExtension", "");
                // Reached only after every Folder write has succeeded.
                return;
            }
            catch (System.Exception e)
            {
                // The failure is recorded and cleared, and the remaining Folder writes are
                // skipped.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Restores the Drive class: view properties, Enhanced Storage commands, cmd and find
        /// verbs, BitLocker verbs, and context menu and property sheet handlers.
        /// </summary>
        static public void SetDriveRegistryDefaults()
        {
            try
            {
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("", "Drive");
            // The browse layout for drives lists the free space and file system properties along
            // with the name.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("ContentViewModeForBrowse", "prop:~System.ItemNameDisplay;~System.PercentFull;~System.LayoutPattern.PlaceHolder;~System.LayoutPattern.PlaceHolder;~System.Volume.FileSystem;~System.Computer.DecoratedFreeSpace");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("ContentViewModeLayoutPatternForBrowse", "delta");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("EditFlags", new byte[]
            {
                210,
                1,
                0,
                0
            }, Microsoft.Win32.RegistryValueKind.Binary);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("InfoTip", "prop:System.FreeSpace;System.Capacity");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("PreviewDetails", "prop:*System.PercentFull;System.FreeSpace;System.Capacity;System.Volume.FileSystem");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("PreviewTitle", "prop:System.ItemNameDisplay;System.ItemType");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive").SetValue("TileInfo", "prop:*System.PercentFull;System.Computer.DecoratedFreeSpace;System.Volume.FileSystem");
            // Lock and Unlock use the same ExplorerCommandHandler CLSID and differ only by subkey
            // name and description. CommandStateSync is written as a presence flag.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\Commands\\Shell\\Windows.EnhancedStorage.Lock").SetValue("", "Enhanced Storage Lock Command");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\Commands\\Shell\\Windows.EnhancedStorage.Lock").SetValue("CommandStateSync", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\Commands\\Shell\\Windows.EnhancedStorage.Lock").SetValue("ExplorerCommandHandler", "{CC55EE92-FE67-43C9-95E7-E646918A4A04}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\Commands\\Shell\\Windows.EnhancedStorage.Unlock").SetValue("", "Enhanced Storage Unlock Command");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\Commands\\Shell\\Windows.EnhancedStorage.Unlock").SetValue("CommandStateSync", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\Commands\\Shell\\Windows.EnhancedStorage.Unlock").SetValue("ExplorerCommandHandler", "{CC55EE92-FE67-43C9-95E7-E646918A4A04}");
            // The drive icon is index 8 in shell32.dll, expanded from REG_EXPAND_SZ when it is
            // read.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\DefaultIcon").SetValue("", "%SystemRoot%\\System32\\shell32.dll,8", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell").SetValue("", "none");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\cmd").SetValue("", "@shell32.dll,-8506");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\cmd").SetValue("Extended", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\cmd").SetValue("NoWorkingDirectory", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\cmd\\command").SetValue("", "cmd.exe /s /k pushd \"%V\"");
            // Each BitLocker action is a pair of verbs: one plain and one with the "-elev" suffix.
            // The indirect string contains %SystemRoot%, so it must be REG_EXPAND_SZ for the path
            // to resolve.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde").SetValue("", "@%SystemRoot%\\System32\\fvewiz.dll,-920", Microsoft.Win32.RegistryValueKind.ExpandString);
            // AppliesTo is a property query that decides when the verb shows. Within a pair, the
            // plain verb requires BitlockerRequiresAdmin False and the "-elev" one requires True,
            // so a drive matches at most one verb of each pair.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde").SetValue("AppliesTo", "System.Volume.BitlockerProtection:=2 AND System.Volume.BitlockerRequiresAdmin:=System.StructuredQueryType.Boolean#False");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde").SetValue("MultiSelectModel", "Single");
            // The shell replaces %1 with the drive's path. The trailing letter (T here, U for
            // manage, V for resume) is passed to the wizard unchanged.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde\\command").SetValue("", "%SystemRoot%\\System32\\BitLockerWizard.exe %1 T", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde-elev").SetValue("", "@%SystemRoot%\\System32\\fvewiz.dll,-920", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde-elev").SetValue("AppliesTo", "System.Volume.BitlockerProtection:=2 AND System.Volume.BitlockerRequiresAdmin:=System.StructuredQueryType.Boolean#True");
            // HasLUAShield is a presence flag that shows the elevation shield on the verb.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde-elev").SetValue("HasLUAShield", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde-elev").SetValue("MultiSelectModel", "Single");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\encrypt-bde-elev\\command").SetValue("", "%SystemRoot%\\System32\\BitLockerWizardElev.exe %1 T", Microsoft.Win32.RegistryValueKind.ExpandString);
            // LegacyDisable is written as a presence flag on the drive's find verb.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\find").SetValue("LegacyDisable", "");
            // Same SuppressionPolicy DWORD as Directory\shell\find, here with its kind given
            // explicitly.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\find").SetValue("SuppressionPolicy", 128, Microsoft.Win32.RegistryValueKind.DWord);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\find\\command").SetValue("", "%SystemRoot%\\Explorer.exe", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\find\\command").SetValue("DelegateExecute", "{a015411a-f97d-4ef3-8425-8a38d022aebc}");
            // The manage pair applies when the protection value is 1, 3 or 5. HideIfDisabled
            // removes the verb instead of greying it.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde").SetValue("", "@%SystemRoot%\\System32\\fvewiz.dll,-949", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde").SetValue("AppliesTo", "(System.Volume.BitLockerProtection:=1 OR System.Volume.BitLockerProtection:=3 OR System.Volume.BitLockerProtection:=5) AND System.Volume.BitLockerRequiresAdmin:=System.StructuredQueryType.Boolean#False");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde").SetValue("HideIfDisabled", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde").SetValue("MultiSelectModel", "Single");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde\\command").SetValue("", "%SystemRoot%\\System32\\BitLockerWizard.exe %1 U", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde-elev").SetValue("", "@%SystemRoot%\\System32\\fvewiz.dll,-949", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde-elev").SetValue("AppliesTo", "(System.Volume.BitLockerProtection:=1 OR System.Volume.BitLockerProtection:=3 OR System.Volume.BitLockerProtection:=5) AND System.Volume.BitLockerRequiresAdmin:=System.StructuredQueryType.Boolean#True");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde-elev").SetValue("HasLUAShield", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde-elev").SetValue("HideIfDisabled", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde-elev").SetValue("MultiSelectModel", "Single");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\manage-bde-elev\\command").SetValue("", "%SystemRoot%\\System32\\BitLockerWizardElev.exe %1 U", Microsoft.Win32.RegistryValueKind.ExpandString);
            // The resume pair applies at protection value 5, which the manage query also accepts,
            // so both verbs can show for the same drive.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde").SetValue("", "@%SystemRoot%\\System32\\fvewiz.dll,-921", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde").SetValue("AppliesTo", "System.Volume.BitlockerProtection:=5 AND System.Volume.BitlockerRequiresAdmin:=System.StructuredQueryType.Boolean#False");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde").SetValue("MultiSelectModel", "Single");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde\\command").SetValue("", "%SystemRoot%\\System32\\BitLockerWizard.exe %1 V", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde-elev").SetValue("", "@%SystemRoot%\\System32\\fvewiz.dll,-921", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde-elev").SetValue("AppliesTo", "System.Volume.BitlockerProtection:=5 AND System.Volume.BitlockerRequiresAdmin:=System.StructuredQueryType.Boolean#True");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde-elev").SetValue("HasLUAShield", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde-elev").SetValue("MultiSelectModel", "Single");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\resume-bde-elev\\command").SetValue("", "%SystemRoot%\\System32\\BitLockerWizardElev.exe %1 V", Microsoft.Win32.RegistryValueKind.ExpandString);
            // Unlock has only one verb and no "-elev" variant. Its indirect string points at a
            // resource inside the executable itself.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\unlock-bde").SetValue("", "@%SystemRoot%\\System32\\BdeUnlockWizard.exe,-100", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\unlock-bde").SetValue("AppliesTo", "System.Volume.BitLockerProtection:=6");
            // DefaultAppliesTo is written as a presence flag alongside the AppliesTo query.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\unlock-bde").SetValue("DefaultAppliesTo", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\unlock-bde").SetValue("MultiSelectModel", "Single");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shell\\unlock-bde\\command").SetValue("", "%SystemRoot%\\System32\\BdeUnlockWizard.exe %1", Microsoft.Win32.RegistryValueKind.ExpandString);
            // Several drive handlers are registered only by their CLSID subkey names, with no
            // values.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\ContextMenuHandlers\\{59099400-57FF-11CE-BD94-0020AF85B590}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\ContextMenuHandlers\\{596AB062-B4D2-4215-9F74-E9109B0A8153}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\ContextMenuHandlers\\{D6791A63-E7E2-4fee-BF52-5DED8E86E9B8}").SetValue("", "Portable Devices Menu");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\ContextMenuHandlers\\{fbeb8a05-beee-4442-804e-409d6c4515e9}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\ContextMenuHandlers\\EnhancedStorageShell").SetValue("", "{2854F705-3548-414C-A113-93E27C808C85}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\ContextMenuHandlers\\Sharing").SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}");
            // The int 32 is stored as a DWORD because no kind is passed. The value is written as
            // given.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\FolderExtensions\\{fbeb8a05-beee-4442-804e-409d6c4515e9}").SetValue("DriveMask", 32);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{1F2E5C40-9550-11CE-99D2-00AA006E086C}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{4a7ded0a-ad25-11d0-98a8-0800361b1103}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{55B3A0BD-4D28-42fe-8CFB-FA3EDFF969B8}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{596AB062-B4D2-4215-9F74-E9109B0A8153}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{5F5295E0-429F-1069-A2E2-08002B30309D}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{7988B573-EC89-11cf-9C00-00AA00A14F56}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{ECCDF543-45CC-11CE-B9BF-0080C87CDBA6}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{ef43ecfe-2ab9-4632-bf21-58909dd177f0}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\{fbeb8a05-beee-4442-804e-409d6c4515e9}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Drive\\shellex\\PropertySheetHandlers\\Sharing").SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}");
                // Reached only after every Drive write has succeeded.
                return;
            }
            catch (System.Exception e)
            {
                // The failure is recorded and cleared, and the remaining Drive writes are skipped.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Registers the Send To context menu handler and then runs regsvr32 on shdoc401.dll. The
        /// registry write comes first, so if it throws, regsvr32 is never started.
        /// </summary>
        static public void RegisterSendToHandler()
        {
            try
            {
            // AllFilesystemObjects is applied by the shell to both files and folders, so one entry
            // serves both.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\\shellex\\ContextMenuHandlers\\Send To").SetValue("", "{7BA4C740-9E81-11CF-99D3-00AA004AE837}");
            // /s suppresses regsvr32's message boxes, so a registration failure is not shown. /i
            // makes regsvr32 call the DLL's DllInstall entry point. Process.Start returns at once
            // without waiting for the exit code; the returned Process is disposed at once.
            using (Process.Start("regsvr32", "/s /i shdoc401.dll")) { }
                // Reached once regsvr32 has been launched; the method does not wait for it to
                // finish.
                return;
            }
            catch(System.Exception e)
            {
                // A failure to start regsvr32 is swallowed here too, so the caller cannot tell
                // whether registration ran.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Rebuilds the New menu templates for seven entries: Folder, .lnk, .contact, .jnt\jntfile,
        /// Briefcase, .bmp and .txt. Each one is deleted and then recreated, with delete and write
        /// in separate try blocks. A template whose key is missing or cannot be deleted is
        /// therefore still rewritten, and a failure on one template does not stop the ones after
        /// it. Deleting first clears stale values that plain writes would leave behind.
        /// </summary>
        static public void ResetNewItemTemplates()
        {
            try
            {
            // DeleteSubKeyTree removes ShellNew together with its Config subkey. It throws if the
            // key does not exist, and that exception is swallowed so the rebuild still runs.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("Folder\\ShellNew");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            // DoEvents handles pending window messages on the calling thread between the delete
            // and the rewrite. Event handlers can run inside this call, so only code that
            // tolerates re-entry should call this method from a UI thread.
            System.Windows.Forms.Application.DoEvents();
            try
            {
            // Same values as the Folder\ShellNew block in SetFolderRegistryDefaults.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("Directory", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("IconPath", "%SystemRoot%\\system32\\shell32.dll,3", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("ItemName", "@shell32.dll,-30396");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("MenuText", "@shell32.dll,-30317");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew").SetValue("NonLFNFileSpec", "@shell32.dll,-30319");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew\\Config").SetValue("AllDrives", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew\\Config").SetValue("IsFolder", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Folder\\ShellNew\\Config").SetValue("NoExtension", "");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            try
            {
            // Removes the shortcut template and its Config subkey before rewriting them.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(".lnk\\ShellNew");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            System.Windows.Forms.Application.DoEvents();
            try
            {
            // The shortcut template uses a Handler CLSID together with NullFile. DontRename,
            // written under Config, is a presence flag.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".lnk\\ShellNew").SetValue("Handler", "{ceefea1b-3e29-4ef1-b34c-fec79c4f70af}");
            // A negative number after the comma refers to an icon by resource ID rather than by
            // position; here it is -16769.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".lnk\\ShellNew").SetValue("IconPath", "%SystemRoot%\\system32\\shell32.dll,-16769", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".lnk\\ShellNew").SetValue("ItemName", "@shell32.dll,-30397");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".lnk\\ShellNew").SetValue("MenuText", "@shell32.dll,-30318");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".lnk\\ShellNew").SetValue("NullFile", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".lnk\\ShellNew\\Config").SetValue("DontRename", "");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            try
            {
            // DeleteSubKey, unlike DeleteSubKeyTree, throws if the key has subkeys or is missing.
            // In that case the old key stays, and the writes below only overwrite their three
            // named values.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey(".contact\\ShellNew");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            System.Windows.Forms.Application.DoEvents();
            try
            {
            // REG_EXPAND_SZ allows %programFiles% to expand. Windows environment variable names
            // are case-insensitive, so the lowercase spelling resolves the same as %ProgramFiles%.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".contact\\ShellNew").SetValue("command", "\"%programFiles%\\Windows Mail\\Wab.exe\"/CreateContact \"%1\"", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".contact\\ShellNew").SetValue("iconpath", "%ProgramFiles%\\Windows Mail\\wab.exe,1", Microsoft.Win32.RegistryValueKind.ExpandString);
            // The menu text is an indirect string whose DLL path contains %CommonProgramFiles%, so
            // it is also stored as REG_EXPAND_SZ.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".contact\\ShellNew").SetValue("MenuText", "@%CommonProgramFiles%\\system\\wab32res.dll,-10203", Microsoft.Win32.RegistryValueKind.ExpandString);
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            try
            {
            // Deletes only the ShellNew key nested under .jnt\jntfile, using the non-tree delete.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey(".jnt\\jntfile\\ShellNew");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            System.Windows.Forms.Application.DoEvents();
            try
            {
            // The journal template runs a command and names a file; both the command and the
            // ItemName resource path expand %ProgramFiles%.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".jnt\\jntfile\\ShellNew").SetValue("Command", "\"%ProgramFiles%\\Windows Journal\\Journal.exe\" /n 0", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".jnt\\jntfile\\ShellNew").SetValue("FileName", "journal.jnt");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".jnt\\jntfile\\ShellNew").SetValue("ItemName", "@\"%ProgramFiles%\\Windows Journal\\Journal.exe\",-3079", Microsoft.Win32.RegistryValueKind.ExpandString);
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            try
            {
            // The Briefcase template is removed as a whole tree, including Config.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("Briefcase\\ShellNew");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            System.Windows.Forms.Application.DoEvents();
            try
            {
            // Briefcase, like Folder, is marked as a folder template through Directory and
            // Config\IsFolder, and it adds a Handler CLSID.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Briefcase\\ShellNew").SetValue("Directory", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Briefcase\\ShellNew").SetValue("Handler", "{85BBD920-42A0-1069-A2E4-08002B30309D}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Briefcase\\ShellNew").SetValue("IconPath", "%SystemRoot%\\system32\\syncui.dll,0", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Briefcase\\ShellNew").SetValue("ItemName", "@%SystemRoot%\\system32\\shell32.dll,-6493", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Briefcase\\ShellNew\\Config").SetValue("IsFolder", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Briefcase\\ShellNew\\Config").SetValue("NoExtension", "");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            try
            {
            // Uses the non-tree delete, as for .contact and .txt.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey(".bmp\\ShellNew");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            System.Windows.Forms.Application.DoEvents();
            try
            {
            // NullFile makes the shell create an empty file for this entry. ItemName is an
            // indirect string into mspaint.exe.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".bmp\\ShellNew").SetValue("ItemName", "@%systemroot%\\system32\\mspaint.exe,-59414", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".bmp\\ShellNew").SetValue("NullFile", "");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            try
            {
            // Removes the text file template before it is rewritten with the same two values.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey(".txt\\ShellNew");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
            System.Windows.Forms.Application.DoEvents();
            try
            {
            // Same pattern as .bmp: an indirect ItemName from notepad.exe plus NullFile for an
            // empty new file.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".txt\\ShellNew").SetValue("ItemName", "@%SystemRoot%\\system32\\notepad.exe,-470", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".txt\\ShellNew").SetValue("NullFile", "");
            }
            catch (System.Exception e)
            {
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Restores the class entry for the Computer shell folder: its name, tooltip, icon,
        /// in-process server and its find and Manage verbs. Any failure stops the remaining writes
        /// and is swallowed.
        /// </summary>
        static public void SetComputerClsidDefaults()
        {
            try
            {
            // The class path is built once, and each subkey is addressed by appending to it.
            string name = "CLSID\\{20d04fe0-3aea-1069-a2d8-08002b30309d}";
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("", "Computer");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("InfoTip", "@%SystemRoot%\\system32\\shell32.dll,-22913", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("LocalizedString", "@%SystemRoot%\\system32\\shell32.dll,-9216", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\DefaultIcon").SetValue("", "%SystemRoot%\\System32\\imageres.dll,-109", Microsoft.Win32.RegistryValueKind.ExpandString);
            // InProcServer32's default value is the server DLL path, stored as REG_EXPAND_SZ.
            // ThreadingModel is set to Apartment.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\InProcServer32").SetValue("", "%SystemRoot%\\system32\\shell32.dll", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\InProcServer32").SetValue("ThreadingModel", "Apartment");
            // As for Directory and Drive, the shell key's default verb is set to "none".
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell").SetValue("", "none");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\find").SetValue("", "@%SystemRoot%\\system32\\shell32.dll,-8503", Microsoft.Win32.RegistryValueKind.ExpandString);
            // The same find verb setup as Directory and Drive, with SuppressionPolicy 128 as a
            // DWORD.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\find").SetValue("SuppressionPolicy", 128, Microsoft.Win32.RegistryValueKind.DWord);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\find\\command").SetValue("", "%SystemRoot%\\Explorer.exe", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\find\\command").SetValue("DelegateExecute", "{a015411a-f97d-4ef3-8425-8a38d022aebc}");
            // Manage uses the same indirect string for its default value and for MUIVerb, and it
            // shows the elevation shield.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\Manage").SetValue("", "@%systemroot%\\system32\\mycomput.dll,-400", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\Manage").SetValue("HasLUAShield", "");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\Manage").SetValue("MUIVerb", "@%systemroot%\\system32\\mycomput.dll,-400", Microsoft.Win32.RegistryValueKind.ExpandString);
            // 1073741884 is below int.MaxValue, so it passes as a positive int and is stored as a
            // DWORD. The value is written as given.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\Manage").SetValue("SuppressionPolicy", 1073741884, Microsoft.Win32.RegistryValueKind.DWord);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\Manage\\command").SetValue("", "%SystemRoot%\\system32\\CompMgmtLauncher.exe", Microsoft.Win32.RegistryValueKind.ExpandString);
                // Reached only after every Computer entry has been written.
                return;
            }
            catch(System.Exception e)
            {
                // The failure is recorded and cleared, and the remaining Computer writes are
                // skipped.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
        /// <summary>
        /// Restores the class entry for the Recycle Bin: its AppID, text, sort index, icons,
        /// in-process server, empty verb, property sheet and folder attributes. Failures are
        /// swallowed as in the other methods.
        /// </summary>
        static public void SetRecycleBinClsidDefaults()
        {
            try
            {
            string name = "CLSID\\{645FF040-5081-101B-9F08-00AA002F954E}";
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("", "Recycle Bin");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("AppID", "{E10F6C3A-F1AE-4ADC-AA9D-2FE65525666E}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("InfoTip", "@%SystemRoot%\\system32\\shell32.dll,-22915", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("LocalizedString", "@%SystemRoot%\\system32\\shell32.dll,-8964", Microsoft.Win32.RegistryValueKind.ExpandString);
            // SortOrderIndex is written as the DWORD 120.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name).SetValue("SortOrderIndex", 120, Microsoft.Win32.RegistryValueKind.DWord);
            // DefaultIcon has separate Empty and Full values for the two states of the bin, and
            // its default value matches Empty (-55, while Full uses -54).
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\DefaultIcon").SetValue("", "%SystemRoot%\\System32\\imageres.dll,-55", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\DefaultIcon").SetValue("Empty", "%SystemRoot%\\System32\\imageres.dll,-55", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\DefaultIcon").SetValue("Full", "%SystemRoot%\\System32\\imageres.dll,-54", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\InProcServer32").SetValue("", "%SystemRoot%\\system32\\shell32.dll", Microsoft.Win32.RegistryValueKind.ExpandString);
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\InProcServer32").SetValue("ThreadingModel", "Apartment");
            // The empty verb has no command string. DelegateExecute runs it and
            // CommandStateHandler decides its state. Icon has no "@", so it is a plain icon
            // reference.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\empty").SetValue("CommandStateHandler", "{c9298eef-69dd-4cdd-b153-bdbc38486781}");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\empty").SetValue("Description", "@shell32.dll,-31332");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\empty").SetValue("Icon", "shell32.dll,-254");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\empty").SetValue("MUIVerb", "@shell32.dll,-10564");
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shell\\empty\\command").SetValue("DelegateExecute", "{48527bb3-e8de-450b-8910-8c4099cb8624}");
            // The property sheet handler subkey uses the same CLSID as the Recycle Bin class
            // itself.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\shellex\\PropertySheetHandlers\\{645FF040-5081-101B-9F08-00AA002F954E}");
            // ShellFolder Attributes is stored as a four-byte REG_BINARY with the bytes exactly as
            // listed.
            Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(name + "\\ShellFolder").SetValue("Attributes", new byte[]
            {
                64,
                1,
                0,
                32
            }, Microsoft.Win32.RegistryValueKind.Binary);
                // Reached only after every Recycle Bin entry, including the attributes, has been
                // written.
                return;
            }
            catch(System.Exception e)
            {
                // The failure is recorded and cleared, and the remaining Recycle Bin writes are
                // skipped.
                ProjectData.SetProjectError(e);
                ProjectData.ClearProjectError();
            }
        }
    }
}
