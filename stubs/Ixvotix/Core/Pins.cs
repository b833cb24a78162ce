// Stand-in for the OpenWire pin layer of the component library, which is not to be had here.
// A SourcePin feeds every SinkPin connected to it; a SinkPin hands what it receives to its owner.
using System;
using System.Collections.Generic;

namespace OpenWire
{
    // The designers' saved pin links; they live in resources that are not here.
    public class PinConnections { }
}

namespace OpenWire.Proxy
{
    public class Pin : IDisposable
    {
        public Pin() { }
        public Pin(object owner, string name) { Owner = owner; Name = name; }

        public object Owner { get; set; }
        public string Name { get; set; }
        public OpenWire.PinConnections ConnectionData { get; set; }

        public static void OWPinRegister(Pin pin) { }
        public static void OWPinDeleted(Pin pin) { if (pin != null) pin.Dispose(); }

        public virtual void Dispose() { }
    }

    public class SourcePin : Pin
    {
        readonly List<SinkPin> sinks = new List<SinkPin>();

        public SourcePin() { }
        public SourcePin(object owner, string name) : base(owner, name) { }
        // Takes over the links of the pin it replaces.
        public SourcePin(object owner, string name, SourcePin other) : base(owner, name)
        {
            if (other != null) foreach (SinkPin sink in other.Sinks) sink.Connect(this);
        }

        public SinkPin[] Sinks { get { lock (sinks) return sinks.ToArray(); } }

        public void Connect(SinkPin sink) { if (sink != null) sink.Connect(this); }

        // Delivers data to every connected sink, on the calling thread.
        public void Send(object data) { foreach (SinkPin sink in Sinks) sink.Receive(data); }

        internal void Attach(SinkPin sink) { lock (sinks) if (!sinks.Contains(sink)) sinks.Add(sink); }
        internal void Detach(SinkPin sink) { lock (sinks) sinks.Remove(sink); }

        public override void Dispose() { foreach (SinkPin sink in Sinks) sink.Disconnect(); }
    }

    public class SinkPin : Pin
    {
        public SinkPin() { }
        public SinkPin(object owner, string name) : base(owner, name) { }
        // Takes over the link and the handler of the pin it replaces.
        public SinkPin(object owner, string name, SinkPin other) : base(owner, name)
        {
            if (other == null) return;
            Received = other.Received;
            SourcePin source = other.Source;
            other.Disconnect();
            Connect(source);
        }

        public SourcePin Source { get; private set; }

        // The owner's handler for what arrives on this pin.
        public Action<object> Received { get; set; }

        public void Connect(SourcePin source)
        {
            if (Source == source) return;
            Disconnect();
            Source = source;
            if (source != null) source.Attach(this);
        }

        public void Disconnect()
        {
            SourcePin source = Source;
            Source = null;
            if (source != null) source.Detach(this);
        }

        public void Receive(object data)
        {
            Action<object> handler = Received;
            if (handler != null) handler(data);
        }

        public override void Dispose() { Disconnect(); }
    }

    public class StatePin : Pin
    {
        public StatePin() { }
        public StatePin(object owner, string name) : base(owner, name) { }
        public StatePin(object owner, string name, StatePin other) : base(owner, name) { }
    }
}
