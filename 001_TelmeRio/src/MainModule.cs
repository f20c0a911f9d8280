/*
 * Console entry point that chooses the driver architecture from the process pointer size and
 * prints system details. It exits with code 1 unless FileChecks finds the bundled files, then acts
 * on each command-line argument in turn. /remove runs Driver.RemoveAll. /install runs
 * Driver.Install only when NetworkAdapterList finds no matching adapter, and renames adapters
 * after a successful install. /silent skips the closing adapter list and Enter prompt, and every
 * path that reaches the end exits with code 0.
 */
using System;

namespace TelmeRio
{
    static class MainModule
    {
        #region Variables

        /// <summary>
        /// Resolved from the working directory when the class initializes. It is the same folder
        /// FileChecks inspects, so launching from another folder points both at a different driver
        /// folder.
        /// </summary>
        static string DriverDirectory = Environment.CurrentDirectory + @"\driver";
        static Driver.SysInfoArchitecture SystemArchitecture = Driver.SysInfoArchitecture.Win32;

        static bool Silent = false;
             #endregion

        #region Main

        [STAThread]
        public static void Main()
        {
            #region CheckArchitecture

            // Marshal.SizeOf(IntPtr) is 4 in a 32-bit process and 8 in a 64-bit one, giving 32 or
            // 64. A 32-bit process on a 64-bit system therefore selects Win32.
            int processBits = 32;

            try
            {
                processBits = System.Runtime.InteropServices.Marshal.SizeOf(typeof(IntPtr)) * 8;
            }

            catch (Exception ex)
            {
                processBits = 32;
            }
            if (processBits == 32)
            {
                SystemArchitecture = Driver.SysInfoArchitecture.Win32;
            }
            else if (processBits == 64)
            {
                SystemArchitecture = Driver.SysInfoArchitecture.Win64;
            }
            else
            {
                SystemArchitecture = Driver.SysInfoArchitecture.Win32;
            }

            #endregion
            Console.WriteLine("ElneVo.Me Adapter Installer");
            Console.WriteLine("-------------------------------------------------------------------");

            try
            {
                Console.WriteLine("Architecture:" + SystemArchitecture.ToString());
                // If any ComputerInfo query throws, the remaining system lines are skipped and
                // startup continues.
                Console.WriteLine(new Microsoft.VisualBasic.Devices.ComputerInfo().OSFullName);
                Console.WriteLine(new Microsoft.VisualBasic.Devices.ComputerInfo().OSVersion + " (" + new Microsoft.VisualBasic.Devices.ComputerInfo().OSPlatform + ")");
            }

            catch (Exception ex)
            {
            }

            Console.WriteLine("");


            // Exits with code 1 and no message when files are missing.
            if (!FileChecks.CheckFiles())
            {
                Environment.Exit(1);
            }

            // GetCommandLineArgs also yields the program path as its first element. Matching uses
            // Contains, so an argument such as /install_now also triggers install. Arguments are
            // handled in the order given, so "/remove /install" removes first and then installs.
            foreach (string commandValue in Environment.GetCommandLineArgs())
            {
                if (commandValue.Contains("/?"))
                {
                    string helpText = "Help:" + Environment.NewLine + "/silent - Silent switch." + Environment.NewLine + "/install - Determine architecture automatically and install appropriate QuaneVo driver." + Environment.NewLine + "/remove - Determine architecture automatically and remove all existing QuaneVo drivers." + Environment.NewLine + "(For help please contact QuaneVo Support)";
                    Console.Write(helpText);
                }
                else if (commandValue.Contains("/silent"))
                {
                    // This only changes how Main ends; messages printed before and after this
                    // argument still appear.
                    Silent = true;
                }
                else if (commandValue.Contains("/remove"))
                {
                    Driver installDriver = new Driver();
                    installDriver.Architecture = SystemArchitecture;
                    installDriver.DriverDirectory = DriverDirectory;

                    Console.WriteLine("Attempting to remove all adapters...    (" + processBits.ToString() + ")");
                    if (installDriver.RemoveAll())
                    {
                        Console.WriteLine("All adapters removed.");
                    }
                    else
                    {
                        Console.WriteLine("Adapter removal failed!");
                    }
                }
                else if (commandValue.Contains("/install"))
                {
                    NetworkAdapterList myAdapterList = new NetworkAdapterList();
                    // Counts adapters whose description contains "ElneVo"; any such adapter skips
                    // installation entirely.
                    int connectionCount = myAdapterList.AdapterList.Count;
                    if (connectionCount < 1)
                    {
                        Driver installDriver = new Driver();
                        installDriver.Architecture = SystemArchitecture;
                        installDriver.DriverDirectory = DriverDirectory;

                        Console.WriteLine("Attempting to install adapter...    (" + processBits.ToString() + ")");
                        if (installDriver.Install())
                        {
                            Console.WriteLine("Adapter Installed.");
                            // Runs only after a successful install, so the new adapter can receive
                            // its connection name.
                            NetworkAdapterRenamer.RenameAllAdapters();
                        }
                        else
                        {
                            Console.WriteLine("Adapter Failed!");
                        }
                    }
                    else
                    {
                        Console.WriteLine("Existing Adapter Installed!");
                    }
                }
            }

            // A fresh list is built here so the printout reflects any install or removal done
            // above.
            if (!Silent)
            {
                NetworkAdapterList myAdapterList = new NetworkAdapterList();
                Console.Write(myAdapterList.ToString());
                Console.WriteLine("Press Enter/Return key to exit...");
                Console.ReadLine();
                Environment.Exit(0);
            }
            else
            {
                Environment.Exit(0);
            }
        }

               #endregion

    }
}
