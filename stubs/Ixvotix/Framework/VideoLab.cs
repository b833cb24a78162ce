// Stand-in for the VideoLab base classes and property types under the C# library part (002_Ixvotix),
// which are not to be had here.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing.Design;
using Vcl;

namespace Ixvotix.VideoLab
{
    public class CommonFilter : VclComponent
    {
        public CommonFilter(IComponent root, bool FormInitSection, bool dummy) : base(root, FormInitSection, dummy) { }
        public CommonFilter(bool FormInitSection) : base(FormInitSection) { }
        public CommonFilter(IContainer container) : base(container) { }
        public CommonFilter(IComponent root) : base(root) { }
        public CommonFilter(int dummy) : base(dummy) { }
    }

    public class CommonGen : VclComponent
    {
        protected VclBinaryData fBinaryData;
        public virtual VclBinaryData InternalData { get { return fBinaryData; } set { fBinaryData = value; } }

        public CommonGen(IComponent root, bool FormInitSection, bool dummy) : base(root, FormInitSection, dummy) { }
        public CommonGen(bool FormInitSection) : base(FormInitSection) { }
        public CommonGen(IContainer container) : base(container) { }
        public CommonGen(IComponent root) : base(root) { }
        public CommonGen(int dummy) : base(dummy) { }
    }

    public class CommonROISizeFilter : VclComponent
    {
        public CommonROISizeFilter(IComponent root, bool FormInitSection, bool dummy) : base(root, FormInitSection, dummy) { }
        public CommonROISizeFilter(bool FormInitSection) : base(FormInitSection) { }
        public CommonROISizeFilter(IContainer container) : base(container) { }
        public CommonROISizeFilter(IComponent root) : base(root) { }
        public CommonROISizeFilter(int dummy) : base(dummy) { }
    }

    public class CommonROIMatrixFilterIntermidiate : VclComponent
    {
        public CommonROIMatrixFilterIntermidiate(IComponent root, bool FormInitSection, bool dummy) : base(root, FormInitSection, dummy) { }
        public CommonROIMatrixFilterIntermidiate(bool FormInitSection) : base(FormInitSection) { }
        public CommonROIMatrixFilterIntermidiate(IContainer container) : base(container) { }
        public CommonROIMatrixFilterIntermidiate(IComponent root) : base(root) { }
        public CommonROIMatrixFilterIntermidiate(int dummy) : base(dummy) { }
    }

    public class RectRegion : VclObject
    {
        public RectRegion(int handle) : base(handle) { }
        public RectRegion(IVclContainer container, int handle, RectRegion other) : base(container, handle) { }
        public RectRegion(IVclContainer container, int handle) : base(container, handle) { }
        public RectRegion(IVclContainer container, string property_name, RectRegion other) : base(container, property_name) { }
        public RectRegion(IVclContainer container, string property_name) : base(container, property_name) { }
        public RectRegion(IVclContainer container) : base(container, null) { }
        public RectRegion() { }
    }

    public class Size : VclObject
    {
        public Size(int handle) : base(handle) { }
        public Size(IVclContainer container, int handle, Size other) : base(container, handle) { }
        public Size(IVclContainer container, int handle) : base(container, handle) { }
        public Size(IVclContainer container, string property_name, Size other) : base(container, property_name) { }
        public Size(IVclContainer container, string property_name) : base(container, property_name) { }
        public Size(IVclContainer container) : base(container, null) { }
        public Size() { }
    }

    public enum DrawShapeType { Rectangle }
    public enum MorphShapeType { Rectangle }
    public enum MorphType { Erode, Dilate }
    public enum ResizeMode { Keep }

    // The layers a Draw applies, in order.
    public class DrawLayers : Collection<Ixvotix.SignalLab.DrawLayer>, IDisposable
    {
        public DrawLayers(IVclContainer owner, string name) { }
        public DrawLayers(IVclContainer owner, string name, DrawLayers other) { if (other != null) foreach (var layer in other) Add(layer); }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }

    // Settings whose values nothing here uses.
    public class Generator : IDisposable
    {
        public Generator(IVclContainer owner, string name) { }
        public Generator(IVclContainer owner, string name, Generator other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }

    public class Transparency : IDisposable
    {
        public Transparency(IVclContainer owner, string name) { }
        public Transparency(IVclContainer owner, string name, Transparency other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }

    public class WienerNoiseLevels : IDisposable
    {
        public WienerNoiseLevels(IVclContainer owner, string name) { }
        public WienerNoiseLevels(IVclContainer owner, string name, WienerNoiseLevels other) { }
        public void VCL_DestroyIntStorge() { }
        public void Dispose() { }
    }
}

namespace Ixvotix.Design.VideoLabAdditional
{
    public class LocalComponentDesigner { }
    public class LocalPropertyEditor : UITypeEditor { }
}

// Namespaces the library part imports; a type makes each one exist in the assembly.
namespace Ixvotix.PlugInLab { class Namespace { } }
namespace Ixvotix.Design.VideoLab { class Namespace { } }
namespace Ixvotix.OlekTypes { class Namespace { } }
