// Stand-in for the DataReceived event of System.IO.Ports.SerialPort, which the Windows runtime raises
// when bytes arrive and Mono's SerialPort never raises. Register(), called once at start-up, patches
// SerialPort.Open (Lib.Harmony) so that each open port gets a reader thread that raises DataReceived
// (SerialData.Chars) whenever more bytes are waiting than after the last handler run, one handler run
// at a time as Windows does (ReceivedBytesThreshold, which Mono lacks, stays 1). The reader ends when
// the port closes or is opened again. Where something else already raises the event for a port (the
// terminal SDK stand-in does for the port it opens), the reader leaves that port alone: it holds the
// first event of a connection until the bytes have waited 200 ms, and stops once another thread
// raises the event. So a port whose bytes are read by polling within 200 ms of arriving (PosTbk) gets
// no event until a read is slower; nothing here handles DataReceived on such a port.
// Mono's SerialPort(IContainer) also leaves the port out of the container, so a form's Dispose never
// closed its designer port: the port stayed open and its events reached the disposed form. The
// patched constructor adds the port to the container, as the Windows runtime does.
using System;
using System.ComponentModel;
using System.IO.Ports;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Threading;
using HarmonyLib;

namespace MonoSerialEvents
{
    public static class SerialEvents
    {
        private const BindingFlags Instance = BindingFlags.NonPublic | BindingFlags.Instance;

        private static readonly MethodInfo OnDataReceived = typeof(SerialPort).GetMethod(
            "OnDataReceived", Instance, null, new[] { typeof(SerialDataReceivedEventArgs) }, null);

        private static readonly ConditionalWeakTable<SerialPort, Reader> Readers = new ConditionalWeakTable<SerialPort, Reader>();

        private static bool registered;

        /// <summary>Patches SerialPort once per process, on Mono only (elsewhere the runtime raises the event).</summary>
        public static void Register()
        {
            if (registered || Type.GetType("Mono.Runtime") == null || OnDataReceived == null)
                return;
            registered = true;
            var harmony = new Harmony(typeof(SerialEvents).FullName);
            harmony.Patch(typeof(SerialPort).GetMethod(nameof(SerialPort.Open)),
                postfix: new HarmonyMethod(typeof(SerialEvents), nameof(Opened)));
            harmony.Patch(OnDataReceived, prefix: new HarmonyMethod(typeof(SerialEvents), nameof(Raising)));
            harmony.Patch(typeof(SerialPort).GetConstructor(new[] { typeof(IContainer) }),
                postfix: new HarmonyMethod(typeof(SerialEvents), nameof(Created)));
        }

        private static void Created(SerialPort __instance, IContainer container)
        {
            if (__instance.Container == null)
                container.Add(__instance);
        }

        private static void Opened(SerialPort __instance)
        {
            var reader = new Reader(__instance);
            Readers.Remove(__instance);
            Readers.Add(__instance, reader);
            reader.Thread = new Thread(reader.Run) { IsBackground = true, Name = "DataReceived " + __instance.PortName };
            reader.Thread.Start();
        }

        private static void Raising(SerialPort __instance)
        {
            if (Readers.TryGetValue(__instance, out Reader reader) && reader.Thread != Thread.CurrentThread)
                reader.RaisedElsewhere = true;
        }

        private sealed class Reader
        {
            private readonly SerialPort port;
            internal Thread Thread;
            internal volatile bool RaisedElsewhere;

            internal Reader(SerialPort port)
            {
                this.port = port;
            }

            internal void Run()
            {
                var raise = (Action<SerialDataReceivedEventArgs>)Delegate.CreateDelegate(
                    typeof(Action<SerialDataReceivedEventArgs>), port, OnDataReceived);
                var args = (SerialDataReceivedEventArgs)Activator.CreateInstance(typeof(SerialDataReceivedEventArgs),
                    Instance, null, new object[] { SerialData.Chars }, null);
                bool raised = false;
                int afterRun = 0;
                DateTime waitingSince = DateTime.MaxValue;
                try
                {
                    while (port.IsOpen && !RaisedElsewhere && Readers.TryGetValue(port, out Reader current) && current == this)
                    {
                        int waiting = port.BytesToRead;
                        if (waiting < afterRun)
                            afterRun = waiting;
                        if (waiting == 0)
                            waitingSince = DateTime.MaxValue;
                        else if (waitingSince == DateTime.MaxValue)
                            waitingSince = DateTime.UtcNow;
                        if (waiting > afterRun && (raised || DateTime.UtcNow - waitingSince >= TimeSpan.FromMilliseconds(200)))
                        {
                            raised = true;
                            raise(args);
                            afterRun = port.IsOpen ? port.BytesToRead : 0;
                        }
                        else
                            Thread.Sleep(10);
                    }
                }
                catch (Exception) when (!port.IsOpen)
                {
                    // The port was closed under the reader; a handler's other failures are not caught.
                }
            }
        }
    }
}
