// Stand-in for the SignalLab types under the C# library part (002_Ixvotix), which are not to be had here.
using System;
using System.ComponentModel;
using Vcl;

namespace Ixvotix.SignalLab
{
    public class DrawLayer : VclComponent
    {
        public DrawLayer(IComponent root, bool FormInitSection, bool dummy) : base(root, FormInitSection, dummy) { }
        public DrawLayer(bool FormInitSection) : base(FormInitSection) { }
        public DrawLayer(IContainer container) : base(container) { }
        public DrawLayer(IComponent root) : base(root) { }
        public DrawLayer(int dummy) : base(dummy) { }
    }

    public delegate void ErrorEvent(object Sender, ErrorEventArgs Args);
    public delegate void WarningEvent(object Sender, WarningEventArgs Args);

    public class ErrorEventArgs : EventArgs
    {
        public ErrorEventArgs(string message, int code, bool handled) { Message = message; ErrorCode = code; Handled = handled; }
        public string Message { get; private set; }
        public int ErrorCode { get; private set; }
        public bool Handled { get; set; }
    }

    public class WarningEventArgs : EventArgs
    {
        public WarningEventArgs(string message, int code) { Message = message; ErrorCode = code; }
        public string Message { get; private set; }
        public int ErrorCode { get; private set; }
    }

    public enum CoordinateMode { Normalized = 1 }
    public enum DisplayMarkerShape { }

    // The layers' drawing settings; none of their values is used here.
    public class GPOptionalMultiPen : IDisposable
    {
        public GPOptionalMultiPen(IVclContainer owner, string name) { }
        public GPOptionalMultiPen(IVclContainer owner, string name, GPOptionalMultiPen other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }

    public class GPBrush : IDisposable
    {
        public GPBrush(IVclContainer owner, string name) { }
        public GPBrush(IVclContainer owner, string name, GPBrush other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }

    public class GPSize : IDisposable
    {
        public GPSize(IVclContainer owner, string name) { }
        public GPSize(IVclContainer owner, string name, GPSize other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }

    public class GPFont : IDisposable
    {
        public GPFont(IVclContainer owner, string name) { }
        public GPFont(IVclContainer owner, string name, GPFont other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }

    public class GPImage : IDisposable
    {
        public GPImage(IVclContainer owner, string name) { }
        public GPImage(IVclContainer owner, string name, GPImage other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }
}
