// Stand-in for the native engine under the C# library part (002_Ixvotix), which is not to be had here:
// one object per opened class, found by handle, keeping its named property values. The devices
// answer as idle ones would: no frames arrive, no errors are raised.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;

namespace Vcl.Native
{
    public static class Access
    {
        static readonly Dictionary<int, Dictionary<string, object>> objects = new Dictionary<int, Dictionary<string, object>>();
        static int lastHandle;

        // A new native object starts from the defaults its wrapper declares.
        internal static int Open(string className, object wrapper)
        {
            var values = new Dictionary<string, object>();
            values[""] = className;
            foreach (PropertyInfo p in wrapper.GetType().GetProperties())
                foreach (DefaultValueAttribute d in p.GetCustomAttributes(typeof(DefaultValueAttribute), true))
                    values[p.Name] = d.Value is KnownColor ? Color.FromKnownColor((KnownColor)d.Value).ToArgb() : d.Value;
            lock (objects)
            {
                objects[++lastHandle] = values;
                return lastHandle;
            }
        }

        internal static void Close(int handle) { lock (objects) objects.Remove(handle); }

        static Dictionary<string, object> Values(int handle)
        {
            Dictionary<string, object> values;
            if (!objects.TryGetValue(handle, out values))
                throw new InvalidOperationException("No native object has the handle " + handle + ".");
            return values;
        }

        internal static object Get(int handle, string name)
        {
            object value;
            lock (objects) Values(handle).TryGetValue(name, out value);
            return value;
        }

        internal static void Set(int handle, string name, object value) { lock (objects) Values(handle)[name] = value; }

        // The native object a class-typed property holds, opened on first use.
        internal static int Child(int handle, string name, object wrapper)
        {
            lock (objects)
            {
                object child = Get(handle, "@" + name);
                if (child != null) return (int)child;
                int h = Open(name, wrapper);
                Set(handle, "@" + name, h);
                return h;
            }
        }

        public static double VCL_GetDoubleProperty(int handle, string name) { return Convert.ToDouble(Get(handle, name)); }
        public static void VCL_SetDoubleProperty(int handle, string name, double value) { Set(handle, name, value); }
        public static string VCL_GetStringProperty(int handle, string name) { return Convert.ToString(Get(handle, name)); }
        public static void VCL_SetStringProperty(int handle, string name, string value) { Set(handle, name, value); }
        public static float VCL_GetFloatProperty(int handle, string name) { return Convert.ToSingle(Get(handle, name)); }
        public static void VCL_SetFloatProperty(int handle, string name, float value) { Set(handle, name, value); }
        public static int VCL_GetIntegerProperty(int handle, string name) { return unchecked((int)Convert.ToInt64(Get(handle, name))); }
        public static void VCL_SetIntegerProperty(int handle, string name, int value) { Set(handle, name, value); }
        public static uint VCL_GetCardinalProperty(int handle, string name) { return unchecked((uint)Convert.ToInt64(Get(handle, name))); }
        public static void VCL_SetCardinalProperty(int handle, string name, uint value) { Set(handle, name, value); }
        public static void VCL_AssignPictureProperty(int handle, string name, Image value) { Set(handle, name, value == null ? null : value.Clone()); }

        // Colours travel as ARGB values.
        public static Color GetFromAlphaColorVCL(uint value) { return Color.FromArgb(unchecked((int)value)); }
        public static Color GetFromColorVCL(int value) { return Color.FromArgb(value); }
        public static int GetVCLColor(Color value) { return value.ToArgb(); }
    }
}

namespace Ixvotix.VideoLab.Native
{
    using Vcl.Native;

    // The Axis camera: it keeps what it is told; with no network here it never delivers a frame.
    public static class TVLAxisCapture
    {
        public static void _LoagVCLLibrary_() { }
        public static bool GetEnabled(int handle) { return Convert.ToBoolean(Access.Get(handle, "Enabled")); }
        public static void SetEnabled(int handle, bool value) { Access.Set(handle, "Enabled", value); }
        public static void Open(int handle) { Access.Set(handle, "Opened", true); }
        public static void Close(int handle) { Stop(handle); Access.Set(handle, "Opened", false); }
        public static void Start(int handle) { Access.Set(handle, "Started", true); }
        public static void Stop(int handle) { Access.Set(handle, "Started", false); }
    }

    public static class TVLSnapshot
    {
        public static void _LoagVCLLibrary_() { }
        // An idle filter has no frame to take.
        public static bool TakeSnapshot(int handle) { Access.Get(handle, ""); return false; }
    }

    public static class TVLDraw
    {
        public static void _LoagVCLLibrary_() { }
        public static void Start(int handle) { Access.Set(handle, "Started", true); }
        public static void Stop(int handle) { Access.Set(handle, "Started", false); }
        // Draws the layers over the waiting frame; an idle filter has none.
        public static void Pump(int handle) { Access.Get(handle, ""); }
    }

    public static class TVLMorphShape
    {
        public static bool GetItem(int handle, uint x, uint y) { return Convert.ToBoolean(Access.Get(handle, "Items[" + x + "," + y + "]")); }
        public static void SetItem(int handle, uint x, uint y, bool value) { Access.Set(handle, "Items[" + x + "," + y + "]", value); }
        // No dialog can be shown here: it reads as cancelled.
        public static bool ShowDialog(int handle) { Access.Get(handle, ""); return false; }
    }

    public static class TVLDrawPictureLayer { public static void _LoagVCLLibrary_() { } }
    public static class TVLResize { public static void _LoagVCLLibrary_() { } }
    public static class TVLWienerFilter { public static void _LoagVCLLibrary_() { } }
    public static class TVLDrawShapeLayer { public static void _LoagVCLLibrary_() { } }
    public static class TVLDrawTextLayer { public static void _LoagVCLLibrary_() { } }
    public static class TVLCrop { public static void _LoagVCLLibrary_() { } }
    public static class TVLGrayScale { public static void _LoagVCLLibrary_() { } }
    public static class TVLDrawMarkersLayer { public static void _LoagVCLLibrary_() { } }
    public static class TVLImageGen { public static void _LoagVCLLibrary_() { } }
    public static class TVLDrawXYFloatLayer { public static void _LoagVCLLibrary_() { } }
    public static class TVLMorphFilter { public static void _LoagVCLLibrary_() { } }
}

namespace Ixvotix.VideoLab.Native.VLAxisCapture
{
    using Vcl.Native;

    // Links a native event of an object to its dispatcher; the idle device never raises one.
    public abstract class _EventBase_
    {
        protected object mOwner;
        protected _EventBase_(object aOwner) { mOwner = aOwner; }
        protected void AddReffInt(int aHandle, string aEventName) { if (aHandle != 0) Access.Set(aHandle, aEventName, this); }
        public void ClearReff(int aHandle, string aEventName) { if (aHandle != 0) Access.Set(aHandle, aEventName, null); }
    }

    public abstract class _ErrorEventBase_ : _EventBase_
    {
        protected _ErrorEventBase_(object aOwner) : base(aOwner) { }
        public abstract void Delegate(int P1, string P2, int P3, ref bool P4);
    }

    public abstract class _WarningEventBase_ : _EventBase_
    {
        protected _WarningEventBase_(object aOwner) : base(aOwner) { }
        public abstract void Delegate(int P1, string P2, int P3);
    }

    public abstract class _AxisOnErrorEventBase_ : _EventBase_
    {
        protected _AxisOnErrorEventBase_(object aOwner) : base(aOwner) { }
        public abstract void Delegate(int P1, string P2, int P3);
    }
}
