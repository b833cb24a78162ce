/*
 * Represents the structuring shape of a morph filter as a child property object, with a shape
 * type, a two-dimensional grid of bits for custom shapes, binary data and a native editing dialog.
 * ShapeType follows the same pattern as the filter: its value sits in a private temporary storage
 * while there is no native handle, and VCL_PopulateStorage and VCL_PopulateFromStorage move it
 * from or to the native object. The grid bits and the dialog always go straight to the native
 * TVLMorphShape functions with the own handle. Constructors that receive a container create
 * storage only when the container itself has storage, and the copy constructors take over the
 * other shape's type and binary data.
 */
using System;
using System.Runtime.InteropServices;
using System.Drawing;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;
using Microsoft.Win32;

using Ixvotix.OlekTypes;

using Vcl;
using Vcl.Native;

namespace Ixvotix.VideoLab
{
	[DescriptionAttribute( "Morph shape parameters class." )]
	[ToolboxItem(false)]
	public class MorphShape : Vcl.VclProperty
	{

		#region VCL

		/// <summary>
		/// Buffers only ShapeType; the bit grid is not buffered and has no fallback when there is
		/// no handle.
		/// </summary>
		private class __T_VCL_TMP_STORAGE__
		{
			public VclTmpStorage<MorphShapeType> ShapeType;
		}
		
		private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;
		
		[return: MarshalAs(UnmanagedType.U1)]
		public override bool Get_Has_Storage()
		{
			return ( __VCL_TMP_Storage__ != null );
		}
		
		/// <summary>
		/// A snapshot of the native ShapeType is taken only when a handle exists; the storage is
		/// created once and kept until VCL_PopulateFromStorage or VCL_DestroyIntStorge clears it.
		/// </summary>
		public override void VCL_PopulateStorage( [MarshalAs(UnmanagedType.U1)]bool InvalidateHandle  )
		{
			if( __VCL_TMP_Storage__ == null )
			{
				__T_VCL_TMP_STORAGE__ TempStorage = new __T_VCL_TMP_STORAGE__();
				
				if( Get_Own_Handle() != 0 )
				{
					TempStorage.ShapeType.Set( ShapeType );
				}
				
				__VCL_TMP_Storage__ = TempStorage;
			}
			
			base.VCL_PopulateStorage( InvalidateHandle );
		}
		
		public override void VCL_PopulateFromStorage()
		{
			if( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
			{
				__T_VCL_TMP_STORAGE__ TempStorage = __VCL_TMP_Storage__;
				// Clearing the field first sends the following ShapeType assignment to the native
				// object rather than back into storage.
				__VCL_TMP_Storage__ = null;
				
				if( TempStorage.ShapeType.IsAssigned() )
				{
					ShapeType = TempStorage.ShapeType.Get();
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

		[DefaultValue( MorphShapeType.Rectangle )]
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(UITypeEditor))]
		[DescriptionAttribute( "Morph shape type." )]
		[Browsable(true)]
		public MorphShapeType ShapeType
		{
			// Sources are tried in order: storage, then the native property "ShapeType", then
			// Rectangle.
			get
			{
				if( __VCL_TMP_Storage__ != null )
					return __VCL_TMP_Storage__.ShapeType.Get();
				else if( Get_Own_Handle() != 0 )
					return (MorphShapeType)( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "ShapeType" ) );
				else
					return MorphShapeType.Rectangle;
			}
			set
			{
				// Before a handle exists the value is buffered, and the storage is made on the
				// first set.
				if( Get_Own_Handle() == 0 )
					if( __VCL_TMP_Storage__ == null )
						__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

				if( __VCL_TMP_Storage__ != null )
					__VCL_TMP_Storage__.ShapeType.Set( value );
				else
					Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "ShapeType", (int)( value ) );
			}
		}
		
		/// <summary>
		/// Exposed to other .NET languages as Items; X, Y and the own handle go unchanged to the
		/// native GetItem and SetItem, and no range check is made here.
		/// </summary>
		[System.Runtime.CompilerServices.IndexerName("Items")]
		[Browsable(false)]
		[DescriptionAttribute( "Two dimensional array of bits for defining custom Morph shape." )]
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )]
		public bool this[ uint X, uint Y ]
		{
			[return: MarshalAs(UnmanagedType.U1)]
			get
			{
				return Ixvotix.VideoLab.Native.TVLMorphShape.GetItem( Get_Own_Handle(), X, Y );
			}
			[param: MarshalAs(UnmanagedType.U1)]
			set
			{
				Ixvotix.VideoLab.Native.TVLMorphShape.SetItem( Get_Own_Handle(), X, Y, value );
			}
		}
		
        	/// <summary>
        	/// Hidden from the property grid but serialized; the setter makes this shape the owner
        	/// of the assigned data, and a null value is stored without that step.
        	/// </summary>
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[Browsable(false)]
		public override VclBinaryData InternalData
		{
			get
			{
				return fBinaryData;
			}
			
			set
			{
				fBinaryData = value;
				if( fBinaryData != null ) fBinaryData.SetOwner( this );
			}
		}

		#endregion

		#region Methods

		/// <summary>
		/// Opens the native editor for this shape using the own handle and returns the bool that
		/// the native call gives back.
		/// </summary>
		[return: MarshalAs(UnmanagedType.U1)]
		public bool ShowDialog()
		{
			return Ixvotix.VideoLab.Native.TVLMorphShape.ShowDialog( Get_Own_Handle() );
		}
		
		#endregion
		
		#region VCL

		/// <summary>
		/// Clears only this shape's buffered type before the base class runs; the owning
		/// MorphFilter calls this when it drops its own storage.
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
        /// Wraps an existing handle without creating storage.
        /// </summary>
        public MorphShape( int handle ) : base( handle )
		{
		}
		
		/// <summary>
		/// Storage is created first when the container has storage, so the ShapeType assignment
		/// below lands in storage rather than in the native object.
		/// </summary>
		public MorphShape( IVclContainer container, int handle, MorphShape other ) : base( container, handle, other )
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
			
				// From a buffered source only an assigned type is copied; otherwise the live value
				// is read when the source has storage or a handle.
				if( other.__VCL_TMP_Storage__ != null )
				{
					if( other.__VCL_TMP_Storage__.ShapeType.IsAssigned() )
					{
						ShapeType = other.__VCL_TMP_Storage__.ShapeType.Get();
					}
				}
				else if( other.Get_Has_Storage() || ( other.Get_Own_Handle() != 0 ) )
				{
					ShapeType = other.ShapeType;
					
				}
				// The same binary data object is taken over, and the setter makes this shape its
				// owner.
				InternalData = other.InternalData;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Storage mirrors the container: none is made when the container works on native values.
		/// </summary>
		public MorphShape( IVclContainer container, int handle ) : base( container, handle )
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
		/// property name; MorphFilter's MorphShape setter uses this form.
		/// </summary>
		public MorphShape( IVclContainer container, String property_name, MorphShape other) : base( container, property_name, other )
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
					if( other.__VCL_TMP_Storage__.ShapeType.IsAssigned() )
					{
						ShapeType = other.__VCL_TMP_Storage__.ShapeType.Get();
					}
				}
				else if( other.Get_Has_Storage() || ( other.Get_Own_Handle() != 0 ) )
				{
					ShapeType = other.ShapeType;
					
				}
				InternalData = other.InternalData;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// MorphFilter's _VCL_InitializeDefaults uses this form, so a new shape buffers exactly
		/// when the filter does.
		/// </summary>
		public MorphShape( IVclContainer container, String property_name ) : base( container, property_name )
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

		public MorphShape( IVclContainer container ) : base( container )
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
		/// With no container the shape always buffers its values.
		/// </summary>
		public MorphShape() : base()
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
		/// Returns at once if already disposed; otherwise releases the storage when it is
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
		/// The finally block keeps the base disposal running even if releasing the storage throws.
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
