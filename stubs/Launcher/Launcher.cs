// Stand-in for the Windows host's part in SerialPort.DataReceived, which Mono never raises: runs a
// program's own entry point on an STA thread while DataReceivedPoller raises the event for it.
using System;
using System.Linq;
using System.Reflection;
using System.Threading;

namespace Launcher
{
    static class Program
    {
        // Launcher.exe Program.exe [arguments...]
        static void Main(string[] args)
        {
            var entry = Assembly.LoadFrom(args[0]).EntryPoint;
            var main = new Thread(() => entry.Invoke(null, entry.GetParameters().Length == 0 ? null : new object[] { args.Skip(1).ToArray() }));
            main.SetApartmentState(ApartmentState.STA);
            DataReceivedPoller.Start();
            main.Start();
            main.Join();
        }
    }
}
