// Stand-in for the part of System.Management (WMI) that the client uses: a query of
// Win32_IP4RouteTable. Mono's System.Management throws NotImplementedException here. The rows come
// from the route table that the route.exe stand-in (stubs/route) keeps, one line a route,
// "destination mask gateway interface metric", in the temporary folder's elnevo-route-table.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;

namespace System.Management
{
    public class ManagementException : Exception
    {
        public ManagementException(string message) : base(message)
        {
        }
    }

    public class ManagementObject
    {
        private readonly Dictionary<string, object> _properties;

        internal ManagementObject(Dictionary<string, object> properties)
        {
            _properties = properties;
        }

        public object this[string propertyName]
        {
            get { return _properties[propertyName]; }
        }
    }

    public class ManagementObjectSearcher
    {
        private readonly string _query;

        public ManagementObjectSearcher(string scope, string queryString)
        {
            _query = queryString;
        }

        public IEnumerable Get()
        {
            if (!_query.Trim().EndsWith("FROM Win32_IP4RouteTable", StringComparison.OrdinalIgnoreCase))
            {
                throw new ManagementException("Invalid class");
            }
            List<ManagementObject> rows = new List<ManagementObject>();
            string table = Path.Combine(Path.GetTempPath(), "elnevo-route-table");
            if (!File.Exists(table))
            {
                return rows;
            }
            foreach (string line in File.ReadAllLines(table))
            {
                string[] field = line.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                if (field.Length < 5)
                {
                    continue;
                }
                rows.Add(new ManagementObject(new Dictionary<string, object>
                {
                    { "Caption", field[0] },
                    { "Destination", field[0] },
                    { "Mask", field[1] },
                    { "NextHop", field[2] },
                    { "InterfaceIndex", int.Parse(field[3]) },
                    { "Metric1", int.Parse(field[4]) },
                    { "Description", field[0] + " - " + field[1] + " - " + field[2] },
                    { "Information", "0.0" },
                }));
            }
            return rows;
        }
    }
}
