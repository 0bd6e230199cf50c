// Stand-in for the Wpd plug-in's wpd2html.exe: runs Debian's wpd2html (package libwpd-tools) on the
// WordPerfect file named by the argument and passes the HTML it writes on to standard output.
using System;
using System.Diagnostics;

namespace Wpd2Html
{
    static class Program
    {
        static int Main(string[] args)
        {
            var startInfo = new ProcessStartInfo("wpd2html", "\"" + args[0] + "\"");
            startInfo.UseShellExecute = false;
            startInfo.RedirectStandardOutput = true;
            using (Process process = Process.Start(startInfo))
            using (var output = Console.OpenStandardOutput())
            {
                process.StandardOutput.BaseStream.CopyTo(output);
                process.WaitForExit();
                return process.ExitCode;
            }
        }
    }
}
