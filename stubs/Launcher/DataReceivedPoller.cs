// Stand-in for Windows raising SerialPort.DataReceived: polls the SerialPort fields of the open forms
// and, where a port is open with bytes waiting, raises the event through Mono's internal OnDataReceived.
using System;
using System.IO.Ports;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

namespace Launcher
{
    public static class DataReceivedPoller
    {
        static Thread thread;

        public static void Start()
        {
            lock (typeof(DataReceivedPoller))
            {
                if (thread != null) return;
                thread = new Thread(Poll) { IsBackground = true, Name = "DataReceived" };
                thread.Start();
            }
        }

        static void Poll()
        {
            const BindingFlags inside = BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public;
            var raise = typeof(SerialPort).GetMethod("OnDataReceived", inside, null, new[] { typeof(SerialDataReceivedEventArgs) }, null);
            var chars = Activator.CreateInstance(typeof(SerialDataReceivedEventArgs), inside, null, new object[] { SerialData.Chars }, null);
            while (true)
            {
                Thread.Sleep(10);
                try
                {
                    foreach (var form in Application.OpenForms.Cast<Form>().ToArray())
                        for (var type = form.GetType(); type != typeof(Form); type = type.BaseType)
                            foreach (var field in type.GetFields(inside | BindingFlags.DeclaredOnly).Where(f => f.FieldType == typeof(SerialPort)))
                            {
                                var port = (SerialPort)field.GetValue(form);
                                if (port != null && port.IsOpen && port.BytesToRead > 0) raise.Invoke(port, new[] { chars });
                            }
                }
                catch (Exception e)
                {
                    Console.Error.WriteLine(e);
                }
            }
        }
    }
}
