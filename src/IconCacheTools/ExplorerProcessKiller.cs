/*
 * Forcibly ends every process named EXPLORER, one by one, and keeps going past any process that
 * fails to end.
 */
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;

namespace IconCacheTools
{
    [StandardModule]
    internal sealed class ExplorerProcessKiller
    {
        public static void KillExplorerProcesses()
        {
            Process[] processes = Process.GetProcessesByName("EXPLORER");
            int index = 0;
            while (index < processes.Length)
            {
                Process process = processes[index];
                try
                {
                    process.Kill();
                }
                catch (System.Exception exception)
                {
                    // A failed Kill, such as on a process that has already exited, is recorded and
                    // then cleared so the loop goes on.
                    ProjectData.SetProjectError(exception);
                    ProjectData.ClearProjectError();
                }
                index++;
            }
        }
    }
}
