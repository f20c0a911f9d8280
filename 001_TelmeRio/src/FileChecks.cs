/*
 * Reports whether all six bundled driver files exist under the driver folder of the current
 * working directory, and returns false instead of throwing.
 */
using System;

namespace TelmeRio
{
    static class FileChecks
    {
        public static bool CheckFiles()
        {
            try
            {
                string DriverDirectory = Environment.CurrentDirectory + @"\driver";
                // The non-short-circuit & evaluates every File.Exists. Files for both
                // architectures are required whatever the machine is, so a missing 64\tap0901.sys
                // alone gives false.
                if (System.IO.File.Exists(
                        DriverDirectory + @"\32\" + Driver.Win32Installer)
                    & System.IO.File.Exists(DriverDirectory + @"\64\" + Driver.Win64Installer)
                    & System.IO.File.Exists(DriverDirectory + @"\32\tap0901.cat")
                    & System.IO.File.Exists(DriverDirectory + @"\64\tap0901.sys")
                    & System.IO.File.Exists(DriverDirectory + @"\64\" + Driver.Win64BitInfFile)
                    & System.IO.File.Exists(DriverDirectory + @"\32\" + Driver.Win32BitInfFile))
                {
                    return true;
                }
                return false;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
    }
}
