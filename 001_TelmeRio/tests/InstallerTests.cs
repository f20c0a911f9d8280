using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Xunit;

namespace TelmeRio.Tests
{
    // Runs the installer through the README's start command, inside the project's namespace.
    public class InstallerTests
    {
        static readonly string Root = FindRoot();

        static string FindRoot()
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(dir, "001_TelmeRio", "start.sh")))
            {
                dir = Path.GetDirectoryName(dir.TrimEnd('/'));
            }
            return dir;
        }

        static string Run(string command, string arguments, string runFolder = null, string input = "", int exitCode = 0)
        {
            ProcessStartInfo info = new ProcessStartInfo(command, arguments);
            info.UseShellExecute = false;
            info.RedirectStandardOutput = true;
            info.RedirectStandardInput = true;
            info.WorkingDirectory = Root;
            if (runFolder != null)
            {
                info.EnvironmentVariables["TELMERIO_RUN"] = runFolder;
            }
            using (Process process = Process.Start(info))
            {
                process.StandardInput.Write(input);
                process.StandardInput.Close();
                string output = process.StandardOutput.ReadToEnd();
                Assert.True(process.WaitForExit(60000));
                Assert.Equal(exitCode, process.ExitCode);
                return output;
            }
        }

        static string Installer(string switches, string runFolder = null, string input = "", int exitCode = 0)
        {
            return Run("bash", "001_TelmeRio/start.sh " + switches, runFolder, input, exitCode);
        }

        static string[] Adapters()
        {
            return Run("ip", "-n elnevo -o link show").Split('\n').Where(l => l.Contains("ElneVo")).ToArray();
        }

        [Fact]
        public void InstallCreatesNamedAdapterOnceAndRemoveDeletesIt()
        {
            Installer("/silent /remove");

            // Without the right to make adapters the driver installer fails, and so does the install.
            string denied = Run("bash", "-c \"cd run/telmerio && MONO_IOMAP=all ip netns exec elnevo setpriv --bounding-set -net_admin mono TelmeRio.exe /silent /install\"");
            Assert.Contains("Adapter Failed!", denied);
            Assert.Empty(Adapters());

            string output = Installer("/silent /install");
            Assert.Contains("Architecture:Win64", output);
            Assert.Contains("Adapter Installed.", output);
            string[] adapters = Adapters();
            Assert.Single(adapters);
            Assert.Contains("alias QuaneVo Connection ", adapters[0]);

            Assert.Contains("Existing Adapter Installed!", Installer("/silent /install"));
            Assert.Single(Adapters());

            Assert.Contains("All adapters removed.", Installer("/silent /remove"));
            Assert.Empty(Adapters());
        }

        [Fact]
        public void HelpSwitchPrintsHelp()
        {
            Assert.Contains("/install - Determine architecture automatically", Installer("/silent /?"));
        }

        [Fact]
        public void MissingDriverFileEndsRunBeforeInstalling()
        {
            string runFolder = Path.Combine(Path.GetTempPath(), "telmerio-" + Guid.NewGuid().ToString("N"));
            Installer("/silent /?", runFolder);
            File.Delete(Path.Combine(runFolder, "driver", "64", "tap0901.sys"));
            Installer("/silent /remove");

            string output = Installer("/silent /install", runFolder, "", 1);

            Assert.DoesNotContain("Attempting", output);
            Assert.Empty(Adapters());
            Directory.Delete(runFolder, true);
        }

        [Fact]
        public void WithoutSilentListsAdaptersAndWaitsForEnter()
        {
            Installer("/silent /install");

            string output = Installer("", null, "\n");

            Assert.Contains("Adapter List:", output);
            Assert.Contains("ElneVo0  |  ElneVo0", output);
            Assert.Contains("Press Enter/Return key to exit...", output);
        }
    }
}
