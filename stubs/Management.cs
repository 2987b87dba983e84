// Stand-in for System.Management (WMI), compiled into lock.exe off Windows, where Mono's own
// throws NotImplementedException. A Win32_PnPEntity query gives one device per COMn file in the
// working folder, named "<link target> (COMn)" as Windows names serial ports; any other class
// gives none. Only the members that MainForm calls are here.
using System;
using System.Collections.Generic;
using System.IO.Ports;
using System.Runtime.InteropServices;
using System.Text;

namespace System.Management
{
    public class ManagementObjectSearcher : IDisposable
    {
        [DllImport("libc")] static extern int readlink(string path, byte[] buf, IntPtr size);

        readonly string query;

        public ManagementObjectSearcher(string queryString) { query = queryString; }

        public List<ManagementBaseObject> Get()
        {
            var found = new List<ManagementBaseObject>();
            if (!query.Trim().EndsWith(" Win32_PnPEntity", StringComparison.OrdinalIgnoreCase)) return found;
            foreach (string port in SerialPort.GetPortNames())
            {
                byte[] target = new byte[4096];
                int n = readlink(port, target, (IntPtr)target.Length);
                string device = n > 0 ? Encoding.UTF8.GetString(target, 0, n) : port;
                found.Add(new ManagementBaseObject(device + " (" + port + ")"));
            }
            return found;
        }

        public void Dispose() { }
    }

    public class ManagementBaseObject
    {
        public ManagementBaseObject(string name) { Properties = new Dictionary<string, PropertyData> { { "Name", new PropertyData(name) } }; }
        public Dictionary<string, PropertyData> Properties { get; private set; }
    }

    public class PropertyData
    {
        public PropertyData(object value) { Value = value; }
        public object Value { get; private set; }
    }
}
