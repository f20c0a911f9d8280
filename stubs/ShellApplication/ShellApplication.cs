// Stand-in for the Windows Shell's "Shell.Application" object, for the installer's adapter
// renaming. Namespace(49) is the Network Connections folder; its items are this machine's (or
// namespace's) network links. An item's Name reads as the link's name; setting it records the
// new connection name as the link's alias (ip link set dev <link> alias "<name>").
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Runtime.InteropServices;

namespace ShellStandIn
{
    [ProgId("Shell.Application")]
    public class ShellApplication
    {
        public object Namespace(object folder)
        {
            return System.Convert.ToInt64(folder) == 49 ? new NetworkConnectionsFolder() : null;
        }
    }

    public class NetworkConnectionsFolder
    {
        public List<NetworkConnection> Items()
        {
            List<NetworkConnection> items = new List<NetworkConnection>();
            foreach (string link in Directory.GetDirectories("/sys/class/net"))
            {
                items.Add(new NetworkConnection(Path.GetFileName(link)));
            }
            return items;
        }
    }

    public class NetworkConnection
    {
        private readonly string _link;

        public NetworkConnection(string link)
        {
            _link = link;
        }

        public string Name
        {
            get { return _link; }
            set
            {
                ProcessStartInfo info = new ProcessStartInfo("ip", "link set dev " + _link + " alias \"" + value.Replace("\"", "") + "\"");
                info.UseShellExecute = false;
                Process.Start(info).WaitForExit();
            }
        }
    }
}
