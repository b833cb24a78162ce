// Stand-in for the VCL interop layer (Vcl) under the C# library part (002_Ixvotix), which is not to be had here.
// A wrapper keeps its values in temporary storage until its native object is opened, then reads and
// writes them through Vcl.Native.Access; property objects reach the native sub-object of their owner.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Design;
using Vcl.Native;

namespace Vcl
{
    public struct VclTmpStorage<T>
    {
        T value;
        bool assigned;
        public void Set(T v) { value = v; assigned = true; }
        public T Get() { return value; }
        public bool IsAssigned() { return assigned; }
    }

    // The plumbing every wrapper shares.
    public class VclObject : Component, IVclContainer
    {
        protected int m_InUpdate;
        protected bool m_FromDesignMode;
        protected bool m_IsDisposed;
        int m_Handle;
        string m_ClassName;
        VclObject m_Owner;
        string m_Name;
        readonly List<VclObject> m_Children = new List<VclObject>();

        protected VclObject() { }
        protected VclObject(int handle) { m_Handle = handle; }
        protected VclObject(IVclContainer container, int handle) : this(container, (string)null) { m_Handle = handle; }
        protected VclObject(IVclContainer container, string name) { Attach(container as VclObject, name); }

        internal void Attach(VclObject owner, string name)
        {
            if (m_Owner != null) m_Owner.m_Children.Remove(this);
            m_Owner = owner;
            m_Name = name;
            if (owner != null) owner.m_Children.Add(this);
        }

        // 0 until the object (or its owner) is opened.
        public int Get_Own_Handle()
        {
            if (m_Handle != 0 || m_Owner == null || m_Name == null) return m_Handle;
            int owner = m_Owner.Get_Own_Handle();
            return owner == 0 ? 0 : Access.Child(owner, m_Name, this);
        }

        public int Get_VCL_Handle() { return Get_Own_Handle(); }

        public virtual bool Get_Has_Storage() { return false; }

        public virtual void VCL_PopulateStorage(bool InvalidateHandle)
        {
            foreach (VclObject child in m_Children.ToArray()) child.VCL_PopulateStorage(InvalidateHandle);
            if (InvalidateHandle && m_ClassName != null) m_Handle = 0;
        }

        public virtual void VCL_PopulateFromStorage()
        {
            foreach (VclObject child in m_Children.ToArray()) child.VCL_PopulateFromStorage();
        }

        public virtual void VCL_DestroyIntStorge() { }
        public virtual void MakeVCLInstance(bool FromAddRange) { }
        public virtual void _VCL_RegisterPins() { }
        public virtual void _VCL_UnRegisterPins() { }

        protected void _VCL_InitializeDefaults(bool FormInitSection, bool Opened) { }

        // Opens the native object now, or (while the owner form initializes) at EndInit.
        protected void OpenVcl(string className, bool FormInitSection, bool create)
        {
            m_ClassName = className;
            if (!create) return;
            if (m_Handle != 0) Access.Close(m_Handle);
            m_Handle = Access.Open(className, this);
        }

        protected void OpenPending()
        {
            if (m_ClassName == null || m_Handle != 0) return;
            m_Handle = Access.Open(m_ClassName, this);
            VCL_PopulateFromStorage();
        }

        protected void Remove_VCL_Child(object child)
        {
            VclObject obj = child as VclObject;
            if (obj != null && obj.m_Owner == this) obj.Attach(null, null);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && !m_IsDisposed)
            {
                m_IsDisposed = true;
                Attach(null, null);
                if (m_ClassName != null && m_Handle != 0) Access.Close(m_Handle);
                m_Handle = 0;
            }
            base.Dispose(disposing);
        }
    }

    public class VclComponent : VclObject, ISupportInitialize
    {
        public VclComponent(IComponent root, bool FormInitSection, bool dummy) { }
        public VclComponent(bool FormInitSection) { }
        public VclComponent(IContainer container) { if (container != null) container.Add(this); }
        public VclComponent(IComponent root) { }
        public VclComponent(int dummy) { }

        public void BeginInit() { m_InUpdate++; }
        public void EndInit() { if (--m_InUpdate == 0) OpenPending(); }
    }

    public class VclProperty : VclObject
    {
        protected VclBinaryData fBinaryData;
        public virtual VclBinaryData InternalData { get { return fBinaryData; } set { fBinaryData = value; } }

        public VclProperty(int handle) : base(handle) { }
        public VclProperty(IVclContainer container, int handle, VclProperty other) : base(container, handle) { }
        public VclProperty(IVclContainer container, int handle) : base(container, handle) { }
        public VclProperty(IVclContainer container, string property_name, VclProperty other) : base(container, property_name) { }
        public VclProperty(IVclContainer container, string property_name) : base(container, property_name) { }
        public VclProperty(IVclContainer container) : base(container, null) { }
        public VclProperty() { }
    }

    public class VclCollectionItem : VclObject
    {
        public VclCollectionItem(int handle) : base(handle) { }
        public VclCollectionItem(IVclContainer container, int handle, VclCollectionItem other) : base(container, handle) { }
        public VclCollectionItem(IVclContainer container, int handle) : base(container, handle) { }
        public VclCollectionItem(IVclContainer container, string property_name, VclCollectionItem other) : base(container, property_name) { }
        public VclCollectionItem(IVclContainer container, string property_name) : base(container, property_name) { }
        public VclCollectionItem(IVclContainer container) : base(container, null) { }
        public VclCollectionItem() { }

        // Sends stored values to the native item once it exists.
        public virtual void VCLUpdate() { VCL_PopulateFromStorage(); }
    }

    // Items are native sub-objects of the collection, each under a name of its own.
    public abstract class VclCollectionProperty<T> : VclObject where T : VclCollectionItem
    {
        static int lastItem;
        readonly List<T> items = new List<T>();

        public VclCollectionProperty(int handle) : base(handle) { }
        public VclCollectionProperty(IVclContainer container, int handle, VclCollectionProperty<T> other) : base(container, handle) { CopyItems(other); }
        public VclCollectionProperty(IVclContainer container, int handle) : base(container, handle) { }
        public VclCollectionProperty(IVclContainer container, string property_name, VclCollectionProperty<T> other) : base(container, property_name) { CopyItems(other); }
        public VclCollectionProperty(IVclContainer container, string property_name) : base(container, property_name) { }
        public VclCollectionProperty(IVclContainer container) : base(container, null) { }
        public VclCollectionProperty() { }

        protected abstract T CreateInstance(IVclContainer container, string property_name, T other);
        protected abstract T CreateInstance(int CollectionItem);
        protected abstract T CreateInstance();

        static string NewItemName() { return "Items" + System.Threading.Interlocked.Increment(ref lastItem); }

        void CopyItems(VclCollectionProperty<T> other)
        {
            if (other != null)
                foreach (T item in other.items.ToArray()) items.Add(CreateInstance(this, NewItemName(), item));
        }

        protected IList List { get { return items; } }
        public int Count { get { return items.Count; } }

        protected T GetItem(int index) { return items[index]; }
        protected void SetItem(int index, T value)
        {
            Remove_VCL_Child(items[index]);
            items[index] = value;
            value.Attach(this, NewItemName());
            value.VCLUpdate();
        }

        protected T IntAdd()
        {
            T item = CreateInstance();
            Add(item);
            return item;
        }

        protected void Insert(int index, T value)
        {
            items.Insert(index, value);
            value.Attach(this, NewItemName());
            value.VCLUpdate();
        }

        protected void Add(T value) { Insert(items.Count, value); }
        protected T Add() { return IntAdd(); }
        public virtual void Add(int count) { for (int i = 0; i < count; i++) IntAdd(); }
        protected void AddRange(T[] value) { foreach (T item in value) Add(item); }
        protected void Remove(int index) { Remove(items[index]); }
        protected void Remove(T value)
        {
            items.Remove(value);
            Remove_VCL_Child(value);
        }

        public override void VCL_DestroyIntStorge()
        {
            foreach (T item in items) item.VCL_DestroyIntStorge();
            base.VCL_DestroyIntStorge();
        }
    }

    public class VCLCopmonentConverter : TypeConverter { }
    public class VclAlphaColorEditor : UITypeEditor { }
    public class VCLCustomCollectionEditor<TCollection, TItem> : UITypeEditor
    {
        public VCLCustomCollectionEditor(Type type) { }
    }
}
