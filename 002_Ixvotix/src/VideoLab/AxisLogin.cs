using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Runtime.InteropServices;
using Vcl.Native;
using Ixvotix.SignalLab;
using Ixvotix.Design.VideoLabAdditional;


namespace Ixvotix.VideoLab
{
    [ToolboxItem(false)]
    [Description("Login settings property.")]    
    public class AxisLogin : Vcl.VclProperty
    {
        private class __T_VCL_TMP_STORAGE__
        {
            public Vcl.VclTmpStorage<String> UserName;
            public Vcl.VclTmpStorage<String> Password;
        }

        private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;

        [return: MarshalAs(UnmanagedType.U1)]
        public override bool Get_Has_Storage()
        {
            return (__VCL_TMP_Storage__ != null);
        }

        public override void VCL_PopulateStorage([MarshalAs(UnmanagedType.U1)] bool InvalidateHandle)
        {
            if(__VCL_TMP_Storage__ == null)
            {
                var iStorage = new __T_VCL_TMP_STORAGE__();           
                if(Get_Own_Handle() != 0)
                {
                    iStorage.UserName.Set(UserName);
                    iStorage.Password.Set(Password);
                }

                __VCL_TMP_Storage__ = iStorage;
            }

            base.VCL_PopulateStorage(InvalidateHandle);
        }

        public override void VCL_PopulateFromStorage()
        {
            if((Get_Own_Handle() != 0) && (__VCL_TMP_Storage__ != null))
            {
                var iStorage = __VCL_TMP_Storage__;
                __VCL_TMP_Storage__ = null;

                if(iStorage.UserName.IsAssigned())
                    UserName = iStorage.UserName.Get();

                if(iStorage.Password.IsAssigned())
                    Password = iStorage.Password.Get();

                System.IDisposable iDisposable = iStorage as System.IDisposable;
                if(iDisposable != null)
                    iDisposable.Dispose();
            }

            base.VCL_PopulateFromStorage();
        }

        // Public Properties
        [Description("Specifies the Login user name.")]
        [DefaultValue("")]
        [Browsable(true)]
        [Editor(typeof(LocalPropertyEditor), typeof(UITypeEditor))]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public String UserName
        {
            get
            {
                if(__VCL_TMP_Storage__ != null)
                    return __VCL_TMP_Storage__.UserName.Get();

                if(Get_Own_Handle() != 0)
                    return Vcl.Native.Access.VCL_GetStringProperty(Get_VCL_Handle(), "UserName");
                
                return "";
            }
            set
            {
                if((Get_Own_Handle() == 0) && (__VCL_TMP_Storage__ == null))
                    __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 

                if(__VCL_TMP_Storage__ != null)
                    __VCL_TMP_Storage__.UserName.Set(value);
                else
                    Vcl.Native.Access.VCL_SetStringProperty(Get_VCL_Handle(), "UserName", value);
            }
        }

        [Description("Specifies the Login password.")]
        [DefaultValue("")]
        [Browsable(true)]
        [Editor(typeof(LocalPropertyEditor), typeof(UITypeEditor))]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public String Password
        {
            get
            {
                if(__VCL_TMP_Storage__ != null)
                    return __VCL_TMP_Storage__.Password.Get();

                if(Get_Own_Handle() != 0)
                    return Vcl.Native.Access.VCL_GetStringProperty(Get_VCL_Handle(), "Password");
                
                return "";
            }
            set
            {
                if((Get_Own_Handle() == 0) && (__VCL_TMP_Storage__ == null))
                    __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 

                if(__VCL_TMP_Storage__ != null)
                    __VCL_TMP_Storage__.Password.Set(value);
                else
                    Vcl.Native.Access.VCL_SetStringProperty(Get_VCL_Handle(), "Password", value);
            }
        }

        public override void VCL_DestroyIntStorge()
        {
            if(__VCL_TMP_Storage__ != null)
            {
                System.IDisposable iDisposable = __VCL_TMP_Storage__ as System.IDisposable;
                if(iDisposable != null)
                    iDisposable.Dispose();

                __VCL_TMP_Storage__ = null;
            }

            base.VCL_DestroyIntStorge();
        }

        public AxisLogin(int handle) : base(handle)
        {
        }

        public AxisLogin(Vcl.IVclContainer container, int handle, AxisLogin other) : base(container, handle, other)
        {
            try
            {
                if(container.Get_Has_Storage())
                    __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 

                if(other == null)
                    return;

                if(other.__VCL_TMP_Storage__ != null)
                {
                    if(other.__VCL_TMP_Storage__.UserName.IsAssigned())
                        UserName = other.__VCL_TMP_Storage__.UserName.Get();

                    if(other.__VCL_TMP_Storage__.Password.IsAssigned())
                        Password = other.__VCL_TMP_Storage__.Password.Get();

                    return;
                }

                if(!other.Get_Has_Storage() && (other.Get_Own_Handle() == 0))
                    return;

                UserName = other.UserName;
                Password = other.Password;
            }

            catch
            {
                base.Dispose(true);
                throw;
            }
        }

        public AxisLogin(Vcl.IVclContainer container, int handle) : base(container, handle)
        {
            try
            {
                if(!container.Get_Has_Storage())
                    return;

                __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 
            }

            catch
            {
                base.Dispose(true);
                throw;
            }
        }

        public AxisLogin(Vcl.IVclContainer container, String property_name, AxisLogin other) : base(container, property_name, other)
        {
            try
            {
                if(container.Get_Has_Storage())
                    __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 

                if(other == null)
                    return;

                if(other.__VCL_TMP_Storage__ != null)
                {
                    if(other.__VCL_TMP_Storage__.UserName.IsAssigned())
                        UserName = other.__VCL_TMP_Storage__.UserName.Get();

                    if(other.__VCL_TMP_Storage__.Password.IsAssigned())
                        Password = other.__VCL_TMP_Storage__.Password.Get();

                    return;
                }

                if(!other.Get_Has_Storage() && (other.Get_Own_Handle() == 0))
                    return;

                UserName = other.UserName;
                Password = other.Password;
            }

            catch
            {
                base.Dispose(true);
                throw;
            }
        }

        public AxisLogin(Vcl.IVclContainer container, String property_name) : base(container, property_name)
        {
            try
            {
                if(!container.Get_Has_Storage())
                    return;

                __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 
            }

            catch
            {
                base.Dispose(true);
                throw;
            }
        }

        public AxisLogin(Vcl.IVclContainer container) : base(container)
        {
            try
            {
                if(!container.Get_Has_Storage())
                    return;

                __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 
            }

            catch
            {
                base.Dispose(true);
                throw;
            }
        }

        public AxisLogin()
        {
            try
            {
                __VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__(); 
            }

            catch
            {
                base.Dispose(true);
                throw;
            }
        }

        private void Dispose_Storage()
        {
            if(m_IsDisposed)
                return;

            if(__VCL_TMP_Storage__ != null)
            {
                System.IDisposable iDisposable = __VCL_TMP_Storage__ as System.IDisposable;
                if(iDisposable != null)
                    iDisposable.Dispose();
            }
        }

        protected override void Dispose([MarshalAs(UnmanagedType.U1)] bool ADisposing)
        {
            if(!ADisposing)
            {
                base.Dispose(false);
                return;
            }

            try
            {
                Dispose_Storage();
            }

            finally
            {
                base.Dispose(true);
            }
        }
    }
}
