/*
 * Installs or removes a virtual network adapter driver by running a bundled command-line installer
 * from a per-architecture subfolder of DriverDirectory. Callers set DriverDirectory and
 * Architecture first. Install and RemoveAll then build the installer path, arguments and working
 * directory from those two values and the constants. Each starts the process, waits for it and
 * reports success only for exit code 0. An exception while starting or waiting is written to the
 * console and turned into false.
 */
using System;

namespace TelmeRio
{
    public class Driver
    {
        #region Filenames

        /// <summary>
        /// Driver name passed as the last installer argument for both install and remove.
        /// </summary>
        public const string DriverName = "tap0901";
        public const string Win32Installer = "tapinstallWin32.exe";
        public const string Win64Installer = "tapinstallWin64.exe";
        /// <summary>
        /// Inf names are joined under the \32\ or \64\ subfolder, so each must sit beside its
        /// matching installer.
        /// </summary>
        public const string Win32BitInfFile = "tapQuaneVo32.inf";
        public const string Win64BitInfFile = "tapQuaneVo64.inf";

        #endregion

        #region Variables

        /// <summary>
        /// Root folder holding the 32 and 64 subfolders. Paths are built by plain concatenation, so
        /// C:\app\driver becomes C:\app\driver\64\tapinstallWin64.exe for Win64.
        /// </summary>
        private string _DriverDirectory;
        private SysInfoArchitecture _Architecture;

        #endregion

        #region Properties

        public string DriverDirectory
        {
            get
            {
                return _DriverDirectory;
            }
            set
            {
                _DriverDirectory = value;
            }
        }

        /// <summary>
        /// Win32 starts at 1, so an Architecture that was never set has value 0, which matches
        /// neither member.
        /// </summary>
        public enum SysInfoArchitecture
        {
            Win32 = 1,
            Win64,
        }

        public SysInfoArchitecture Architecture
        {
            get
            {
                return _Architecture;
            }
            set
            {
                _Architecture = value;
            }
        }



        #endregion

        #region Methods

        /// <summary>
        /// Returns true only when the installer ran and exited with 0. Every other outcome,
        /// including any exception, returns false.
        /// </summary>
        public bool Install()
        {
            try
            {
                // The non-short-circuit & needs both conditions for this early false: an empty
                // directory together with an unset Architecture. A null DriverDirectory throws on
                // Length, and the outer catch turns that into false.
                if (((DriverDirectory.Length < 1) & (Architecture == default(SysInfoArchitecture))))
                {
                    return false;
                }

                System.Diagnostics.Process myProcess = new System.Diagnostics.Process();

                myProcess.StartInfo.Verb = "runas";
                myProcess.StartInfo.UseShellExecute = false;
                myProcess.StartInfo.CreateNoWindow = true;
                myProcess.EnableRaisingEvents = true;

                // If Architecture is neither member, FileName stays empty and Start throws, which
                // the catch reports as false.
                if (Architecture == SysInfoArchitecture.Win32)
                {
                    myProcess.StartInfo.FileName = DriverDirectory + @"\32\" + Win32Installer;
                    // The inf path is quoted so a driver directory containing spaces stays one
                    // argument, e.g. install "C:\x y\driver\64\tapQuaneVo64.inf" tap0901.
                    myProcess.StartInfo.Arguments = @"install " + "\"" + DriverDirectory + @"\32\" + Win32BitInfFile + "\" " + DriverName;
                    myProcess.StartInfo.WorkingDirectory = DriverDirectory + @"\32\";
                }
                else if (Architecture == SysInfoArchitecture.Win64)
                {
                    myProcess.StartInfo.FileName = DriverDirectory + @"\64\" + Win64Installer;
                    myProcess.StartInfo.Arguments = @"install " + "\"" + DriverDirectory + @"\64\" + Win64BitInfFile + "\" " + DriverName;
                    myProcess.StartInfo.WorkingDirectory = DriverDirectory + @"\64\";
                }

                myProcess.Start();
                // Blocks until the installer finishes; true means that it ran and exited with 0.
                myProcess.WaitForExit();
                // The exit code is read before Close, because it can no longer be read once the
                // process resources are released.
                bool installed = myProcess.ExitCode == 0;
                // Failures while releasing the process are swallowed so a finished install is
                // still reported by its exit code.
                try
                {
                    myProcess.Close();
                    myProcess = null;
                }

                catch (Exception ex)
                {
                }

                return installed;
            }

            catch (Exception ex)
            {
                // Only the exception message is printed; the caller sees just false.
                System.Console.WriteLine(ex.Message);
                return false;
            }

        }

        /// <summary>
        /// Runs the installer's remove command for the driver name; no inf file is needed, and the
        /// result is true when the process started and exited with 0.
        /// </summary>
        public bool RemoveAll()
        {
            try
            {
                System.Diagnostics.Process myProcess = new System.Diagnostics.Process();

                myProcess.StartInfo.Verb = "runas";
                myProcess.StartInfo.UseShellExecute = false;
                myProcess.StartInfo.CreateNoWindow = true;
                myProcess.EnableRaisingEvents = true;

                // Removal uses the same folder choice as Install, so the per-architecture
                // installer must exist even though no inf file is read.
                if (Architecture == SysInfoArchitecture.Win32)
                {
                    myProcess.StartInfo.FileName = DriverDirectory + @"\32\" + Win32Installer;
                    myProcess.StartInfo.Arguments = @"remove " + DriverName;
                    myProcess.StartInfo.WorkingDirectory = DriverDirectory + @"\32\";
                }
                else if (Architecture == SysInfoArchitecture.Win64)
                {
                    myProcess.StartInfo.FileName = DriverDirectory + @"\64\" + Win64Installer;
                    myProcess.StartInfo.Arguments = @"remove " + DriverName;
                    myProcess.StartInfo.WorkingDirectory = DriverDirectory + @"\64\";
                }

                myProcess.Start();
                myProcess.WaitForExit();
                bool removed = myProcess.ExitCode == 0;
                try
                {
                    myProcess.Close();
                    myProcess = null;
                }

                catch (Exception ex)
                {
                }

                return removed;
            }

            catch (Exception ex)
            {
                System.Console.WriteLine(ex.Message);
                return false;
            }

        }

        #endregion

    }
}
