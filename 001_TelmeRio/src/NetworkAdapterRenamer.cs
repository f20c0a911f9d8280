/*
 * Gives matching adapters a "QuaneVo Connection N" name through the Windows shell's network
 * connections folder. RenameAllAdapters first asks QuaneVoConnectionCount how many adapters
 * already carry a QuaneVo name, and renames only when that count is 0. It then matches each
 * eligible interface to a shell item by its current name and sets the new name through late-bound
 * COM calls. Failures anywhere are swallowed.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using Microsoft.VisualBasic.CompilerServices;
namespace TelmeRio
{
    static class NetworkAdapterRenamer
    {
        /// <summary>
        /// Counts interfaces whose description contains "ElneVo" and whose name contains "QuaneVo".
        /// It returns 1 when no interfaces are reported and 0 on an exception, which
        /// RenameAllAdapters reads as skip and proceed respectively.
        /// </summary>
        public static int QuaneVoConnectionCount()
        {
            try
            {
                System.Net.NetworkInformation.NetworkInterface[] myNetworkArray;
                myNetworkArray = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces();
                if (myNetworkArray == null || myNetworkArray.Length < 1)
                {
                    return 1;
                }
                else
                {
                    int returnValue = 0;

                    foreach (System.Net.NetworkInformation.NetworkInterface currentInterface in myNetworkArray)
                    {
                        if (currentInterface.Description.Contains("ElneVo")
                            && currentInterface.Name.Contains("QuaneVo"))
                        {
                            returnValue = returnValue + 1;
                        }
                    }
                    return returnValue;
                }

            }
            catch (Exception ex)
            {
                return 0;
            }
        }
        public static void RenameAllAdapters()
        {
            try
            {
                int connectionCount = QuaneVoConnectionCount();

                // A single adapter that already has a QuaneVo name stops all other adapters from
                // being renamed.
                if (connectionCount > 0)
                {
                    return;
                }

                if (connectionCount == 0)
                {
                    System.Net.NetworkInformation.NetworkInterface[] myNetworkArray;
                    myNetworkArray = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces();
                    if (myNetworkArray != null)
                    {
                        // i counts every interface, not just matches, so the first matching
                        // adapter at position 3 becomes "QuaneVo Connection 3".
                        int i = 1;
                        foreach (System.Net.NetworkInformation.NetworkInterface currentInterface in myNetworkArray)
                        {
                            if (currentInterface.Description.Contains("ElneVo") && !currentInterface.Name.Contains("QuaneVo Connection"))
                            {

                                // A new shell object and item enumeration are created for every
                                // matching interface.
                                object objShellApplication = Microsoft.VisualBasic.Interaction.CreateObject("Shell.Application", "");
                                var netConnectionsFolder = NewLateBinding.LateGet(objShellApplication, null, "Namespace", new object[] { 49L }, null, null, null);

                                var collection = NewLateBinding.LateGet(netConnectionsFolder, null, "Items", new object[] { }, null, null, null);

                                foreach (var netConnection in (System.Collections.IEnumerable)collection)
                                {
                                    // Compares each shell item's name with the interface's current
                                    // name as case-sensitive text. Every item with that exact name
                                    // is renamed.
                                    if (Operators.ConditionalCompareObjectEqual(NewLateBinding.LateGet(netConnection, null, "Name", new object[] { }, null, null, null), currentInterface.Name, false))
                                    {
                                        NewLateBinding.LateSet(netConnection, null, "Name", new object[] { @"QuaneVo Connection " + Conversions.ToString(i) }, null, null);
                                    }
                                }

                            }
                            i = i + 1;
                        }
                    }
                }
            }

            catch (Exception ex)
            {
            }
        }
    }
}
