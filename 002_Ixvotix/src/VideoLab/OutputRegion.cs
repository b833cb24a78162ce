/*
 * Describes the size of an output region as a resize mode with a width and height, built on
 * RectRegion. When a handle exists each value is read and written on the native object by property
 * name; otherwise it is held in a private temporary storage, and the getters fall back to Keep,
 * 240 and 180 when there is neither. VCL_PopulateStorage copies the three native values into
 * storage and VCL_PopulateFromStorage writes back those that were assigned, and each method then
 * calls the base so the RectRegion part follows. Constructors mirror the container's storage
 * state, and the copy constructors carry over the other region's mode, width and height.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;
using Microsoft.Win32;

using Ixvotix.OlekTypes;

using Vcl;
using Vcl.Native;

namespace Ixvotix.VideoLab
{
	[DescriptionAttribute( "Output region size property." )]
	[ToolboxItem(false)]
	public class OutputRegion : Ixvotix.VideoLab.RectRegion
	{

		#region VCL

		/// <summary>
		/// One slot per property; a slot left unassigned is skipped when values are pushed to the
		/// native object.
		/// </summary>
		private class __T_VCL_TMP_STORAGE__
		{
			public VclTmpStorage<ResizeMode> Mode;
			public VclTmpStorage<ushort> Width;
			public VclTmpStorage<ushort> Height;
		}
		
		private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;
		
		[return: MarshalAs(UnmanagedType.U1)]
		public override bool Get_Has_Storage()
		{
			return ( __VCL_TMP_Storage__ != null );
		}
		
		/// <summary>
		/// All three values are read through the getters, which take the native branch here because
		/// the storage is still null.
		/// </summary>
		public override void VCL_PopulateStorage( [MarshalAs(UnmanagedType.U1)]bool InvalidateHandle  )
		{
			if( __VCL_TMP_Storage__ == null )
			{
				__T_VCL_TMP_STORAGE__ TempStorage = new __T_VCL_TMP_STORAGE__();
				
				if( Get_Own_Handle() != 0 )
				{
					TempStorage.Mode.Set( Mode );
					TempStorage.Width.Set( Width );
					TempStorage.Height.Set( Height );
				}
				
				__VCL_TMP_Storage__ = TempStorage;
			}
			
			// The RectRegion part runs after this class has taken its snapshot.
			base.VCL_PopulateStorage( InvalidateHandle );
		}
		
		public override void VCL_PopulateFromStorage()
		{
			if( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
			{
				__T_VCL_TMP_STORAGE__ TempStorage = __VCL_TMP_Storage__;
				// Cleared before the assignments so the setters write to the native object; Mode
				// is applied before Width and Height.
				__VCL_TMP_Storage__ = null;
				
				if( TempStorage.Mode.IsAssigned() )
				{
					Mode = TempStorage.Mode.Get();
				}
				
				if( TempStorage.Width.IsAssigned() )
				{
					Width = TempStorage.Width.Get();
				}
				
				if( TempStorage.Height.IsAssigned() )
				{
					Height = TempStorage.Height.Get();
				}
				
				IDisposable TempObject = TempStorage as IDisposable;
				if( TempObject != null )
				{
					TempObject.Dispose();
				}
			}
			
			base.VCL_PopulateFromStorage();
		}

		#endregion

		#region Properties

		[Browsable(true)]
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[DefaultValue( ResizeMode.Keep )]
		[Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(UITypeEditor))]
		[DescriptionAttribute( "Specifies the resize mode of the region." )]
		public ResizeMode Mode
		{
			get
			{
				// Storage first, then the native "Mode" integer cast to ResizeMode, then Keep.
				if( __VCL_TMP_Storage__ != null )
					return __VCL_TMP_Storage__.Mode.Get();
				else if( Get_Own_Handle() != 0 )
					return (ResizeMode)( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Mode" ) );
				else
					return ResizeMode.Keep;
			}
			set
			{
				// Before a handle exists the mode is buffered, and the storage is created on the
				// first set.
				if( Get_Own_Handle() == 0 )
					if( __VCL_TMP_Storage__ == null )
						__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

				if( __VCL_TMP_Storage__ != null )
					__VCL_TMP_Storage__.Mode.Set( value );
				else
					Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "Mode", (int)( value ) );
			}
		}
		
		[Browsable(true)]
		[DescriptionAttribute( "Specifies the Width of the region." )]
		[DefaultValue( 240 )]
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(UITypeEditor))]
		public ushort Width
		{
			get
			{
				// The native integer is cast to ushort, so in an unchecked context only the low 16
				// bits remain: 70000 would read back as 4464.
				if( __VCL_TMP_Storage__ != null )
					return __VCL_TMP_Storage__.Width.Get();
				else if( Get_Own_Handle() != 0 )
					return (ushort)( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Width" ) );
				else
					return 240;
			}
			set
			{
				// Before a handle exists the width is buffered, and the storage is created on the
				// first set.
				if( Get_Own_Handle() == 0 )
					if( __VCL_TMP_Storage__ == null )
						__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

				// With a handle the ushort widens to int for the native call, so any value from 0
				// to 65535 passes unchanged.
				if( __VCL_TMP_Storage__ != null )
					__VCL_TMP_Storage__.Width.Set( value );
				else
					Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "Width", value );
			}
		}
		
		[DescriptionAttribute( "Specifies the Height of the region." )]
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[DefaultValue( 180 )]
		[Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(UITypeEditor))]
		[Browsable(true)]
		public ushort Height
		{
			get
			{
				// Same source order as Width, with 180 as the fallback when there is neither
				// storage nor handle.
				if( __VCL_TMP_Storage__ != null )
					return __VCL_TMP_Storage__.Height.Get();
				else if( Get_Own_Handle() != 0 )
					return (ushort)( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Height" ) );
				else
					return 180;
			}
			set
			{
				// Buffered before a handle exists; otherwise written to the native "Height"
				// property as an int.
				if( Get_Own_Handle() == 0 )
					if( __VCL_TMP_Storage__ == null )
						__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

				if( __VCL_TMP_Storage__ != null )
					__VCL_TMP_Storage__.Height.Set( value );
				else
					Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "Height", value );
			}
		}

		#endregion
		
		#region VCL

		/// <summary>
		/// Drops the buffered mode, width and height, then the RectRegion storage through the base.
		/// </summary>
		public override void VCL_DestroyIntStorge()
		{
			if( __VCL_TMP_Storage__ != null )
			{
				IDisposable TempObject = __VCL_TMP_Storage__ as IDisposable;
				if( TempObject != null )
				{
					TempObject.Dispose();
				}
				__VCL_TMP_Storage__ = null;
			}

			base.VCL_DestroyIntStorge();
		}

		#endregion
		
		#region Constructor / Destructor

        /// <summary>
        /// Wraps an existing handle; no storage is created.
        /// </summary>
        public OutputRegion( int handle ) : base( handle )
		{
		}
		
		/// <summary>
		/// Storage is created first when the container has it, so the copied values are buffered;
		/// otherwise the setters write to this region's native object, or to storage made on demand
		/// when there is no handle.
		/// </summary>
		public OutputRegion( IVclContainer container, int handle, OutputRegion other ) : base( container, handle, other )
		{
			bool Complete = false;
			
            try
            {
				if( container.Get_Has_Storage() )
				{
					__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				}
			
				if( other == null )
				{
					Complete = true;
					return;
				}
			
				// A buffered source gives only its assigned values, and the constructor stops
				// there without reading the source's live properties.
				if( other.__VCL_TMP_Storage__ != null )
				{
					if( other.__VCL_TMP_Storage__.Mode.IsAssigned() )
					{
						Mode = other.__VCL_TMP_Storage__.Mode.Get();
					}
					if( other.__VCL_TMP_Storage__.Width.IsAssigned() )
					{
						Width = other.__VCL_TMP_Storage__.Width.Get();
					}
					if( other.__VCL_TMP_Storage__.Height.IsAssigned() )
					{
						Height = other.__VCL_TMP_Storage__.Height.Get();
					}
					Complete = true;
					return;
				}
				else if( !other.Get_Has_Storage() && ( other.Get_Own_Handle() == 0 ) )
				{
					Complete = true;
					return;
				}
				
				// Otherwise the three values are read through the source's getters and assigned in
				// the order mode, width, height.
				Mode = other.Mode;
				Width = other.Width;
				Height = other.Height;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Storage is made only when the container buffers as well.
		/// </summary>
		public OutputRegion( IVclContainer container, int handle ) : base( container, handle )
		{
			bool Complete = false;
			
            try
            {
				if( !container.Get_Has_Storage() )
				{
					Complete = true;
					return;
				}
				
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}
		
		/// <summary>
		/// Same copying rules as the handle-based copy constructor, with the child addressed by
		/// property name; unlike MorphShape, no binary data is copied.
		/// </summary>
		public OutputRegion( IVclContainer container, String property_name, OutputRegion other) : base( container, property_name, other )
		{
			bool Complete = false;
			
            try
            {
				if( container.Get_Has_Storage() )
				{
					__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				}
			
				if( other == null )
				{
					Complete = true;
					return;
				}
			
				if( other.__VCL_TMP_Storage__ != null )
				{
					if( other.__VCL_TMP_Storage__.Mode.IsAssigned() )
					{
						Mode = other.__VCL_TMP_Storage__.Mode.Get();
					}
					if( other.__VCL_TMP_Storage__.Width.IsAssigned() )
					{
						Width = other.__VCL_TMP_Storage__.Width.Get();
					}
					if( other.__VCL_TMP_Storage__.Height.IsAssigned() )
					{
						Height = other.__VCL_TMP_Storage__.Height.Get();
					}
					Complete = true;
					return;
				}
				else if( !other.Get_Has_Storage() && ( other.Get_Own_Handle() == 0 ) )
				{
					Complete = true;
					return;
				}
				
				Mode = other.Mode;
				Width = other.Width;
				Height = other.Height;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Storage is made only when the container buffers as well.
		/// </summary>
		public OutputRegion( IVclContainer container, String property_name ) : base( container, property_name )
		{
			bool Complete = false;
			
            try
            {
				if( !container.Get_Has_Storage() )
				{
					Complete = true;
					return;
				}
				
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Storage is made only when the container buffers as well.
		/// </summary>
		public OutputRegion( IVclContainer container ) : base( container )
		{
			bool Complete = false;
			
            try
            {
				if( !container.Get_Has_Storage() )
				{
					Complete = true;
					return;
				}
				
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}
		
		/// <summary>
		/// Without a container the region always starts buffered, so values set before a handle
		/// exists are kept.
		/// </summary>
		public OutputRegion() : base()
		{
			bool Complete = false;
			
            try
            {
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Returns at once when already disposed; otherwise releases the storage if it is
		/// disposable.
		/// </summary>
		void Destructor()
		{
			if( m_IsDisposed )
				return;

			if( __VCL_TMP_Storage__ != null )
			{
				{
					IDisposable TempObject = __VCL_TMP_Storage__ as IDisposable;
					if( TempObject != null )
					{
						TempObject.Dispose();
					}
				}
			}
		}

		/// <summary>
		/// This class's members are released first, and the finally block keeps the base disposal
		/// running if that throws.
		/// </summary>
		protected override void Dispose( [MarshalAs(UnmanagedType.U1)] bool Disposing )
		{
			if( Disposing )
			{
				try
				{
					Destructor();
				}
				finally
				{
					base.Dispose( Disposing );
				}
			}
			else
				base.Dispose( Disposing );
		}

		#endregion
	}
}
