// Stands in for System.Management (WMI queries): the types Global.Detect3264 uses. A query
// "select <properties> from Win32_Processor" answers from the machine it runs on.
// Not strong-named, so Mono loads this copy and not the one in its GAC.
using System.Collections;
using System.Collections.Generic;
using System.Text.RegularExpressions;

namespace System.Management
{
    public class ConnectionOptions
    {
    }

    public class ManagementScope
    {
        public ManagementScope(string path, ConnectionOptions options)
        {
        }
    }

    public class ObjectQuery
    {
        public ObjectQuery(string query)
        {
            QueryString = query;
        }

        public string QueryString { get; }
    }

    public class ManagementObjectSearcher
    {
        private readonly ObjectQuery query;

        public ManagementObjectSearcher(ManagementScope scope, ObjectQuery query)
        {
            this.query = query;
        }

        // One object per processor class instance, holding the selected properties.
        public ManagementObjectCollection Get()
        {
            Match m = Regex.Match(query.QueryString, @"select\s+(.+?)\s+from\s+(\w+)", RegexOptions.IgnoreCase);
            List<ManagementObject> found = new List<ManagementObject>();
            if (m.Groups[2].Value.Equals("Win32_Processor", StringComparison.OrdinalIgnoreCase))
            {
                ManagementObject processor = new ManagementObject();
                foreach (string name in m.Groups[1].Value.Split(','))
                    processor.properties[name.Trim()] = Processor(name.Trim());
                found.Add(processor);
            }
            return new ManagementObjectCollection(found);
        }

        // Win32_Processor.AddressWidth is the width the operating system runs with.
        private static object Processor(string name)
        {
            switch (name.ToLowerInvariant())
            {
                case "addresswidth":
                    return (ushort)(Environment.Is64BitOperatingSystem ? 64 : 32);
                default:
                    throw new NotSupportedException(name);
            }
        }
    }

    public class ManagementObjectCollection : IEnumerable
    {
        private readonly List<ManagementObject> objects;

        internal ManagementObjectCollection(List<ManagementObject> objects)
        {
            this.objects = objects;
        }

        public IEnumerator GetEnumerator()
        {
            return objects.GetEnumerator();
        }
    }

    public class ManagementObject
    {
        internal readonly Dictionary<string, object> properties = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        public object this[string propertyName]
        {
            get { return properties[propertyName]; }
        }
    }
}
