/*
 * Collects the system's network interfaces whose description contains "ElneVo" into NetworkAdapter
 * entries and formats them as a text listing. The list is filled only once, in the constructor, so
 * a new instance is needed to see adapters added or removed later. Errors while enumerating are
 * swallowed, keeping whatever was gathered so far.
 */
using System;
using System.Collections.Generic;
using System.Text;

namespace TelmeRio
{
    public class NetworkAdapterList
    {
        private List<NetworkAdapter> _AdapterList = new List<NetworkAdapter>();

        #region Properties

        public List<NetworkAdapter> AdapterList
        {
            get
            {
                return _AdapterList;
            }
            set
            {
                _AdapterList = value;
            }
        }

        #endregion

        #region Methods

        /// <summary>
        /// The header is printed even for an empty list. Each adapter adds a "Description | Name"
        /// line, a GUID line and a separator.
        /// </summary>
        public override string ToString()
        {
            StringBuilder returnString = new StringBuilder();

            returnString.AppendLine("Adapter List:");
            returnString.AppendLine("-------------------------------------------------------------------");
            foreach (NetworkAdapter adapter in AdapterList)
            {
                returnString.AppendLine(adapter.Description + "  |  " + adapter.Name);
                returnString.AppendLine("GUID: " + adapter.GUID);
                returnString.AppendLine("-------------------------------------------------------------------");
            }

            return returnString.ToString();
        }



        #endregion

        #region Constructors

        public NetworkAdapterList()
        {
            // Any exception ends the scan silently and leaves the adapters already added in the
            // list.
            try
            {
                System.Net.NetworkInformation.NetworkInterface[] myNetworkArray;
                myNetworkArray = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces();
                if (myNetworkArray != null)
                {
                    if (myNetworkArray.Length < 1)
                    {
                        return;
                    }
                    foreach (System.Net.NetworkInformation.NetworkInterface currentInterface in myNetworkArray)
                    {
                        // Contains is case-sensitive, so a description with different casing is
                        // not collected.
                        if (currentInterface.Description.Contains("ElneVo"))
                        {
                            // The statistics result is not used, and an exception from this call
                            // leaves the adapter in the list.
                            try
                            {
                                currentInterface.GetIPv4Statistics();
                            }
                            catch (Exception ex)
                            {
                            }

                            // The GUID field takes the interface Id.
                            AdapterList.Add(new NetworkAdapter
                            {
                                Name = currentInterface.Name,
                                Description = currentInterface.Description,
                                GUID = currentInterface.Id
                            });
                        }
                    }
                }
            }

            catch (Exception ex)
            {
            }
        }

        #endregion
    }
}
