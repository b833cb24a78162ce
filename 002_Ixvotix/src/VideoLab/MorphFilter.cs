/*
 * Wraps a native erode/dilate video filter object as a designer-visible component that exposes the
 * morph type and a nested morph shape. Each property value lives either in the native object,
 * reached through its handle and a named integer property, or in a private temporary storage
 * object while no handle exists. VCL_PopulateStorage copies native values into that storage and
 * VCL_PopulateFromStorage writes them back once a handle exists, so calling them around a handle
 * rebuild keeps the values. Every constructor goes through _VCL_InitializeDefaults, which loads
 * the native library, may open the native object and creates the MorphShape child.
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
	[DesignerAttribute(typeof(Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner))]
	[ToolboxItem(true),TypeConverter(typeof(VCLCopmonentConverter))]
	[ToolboxBitmap(typeof(MorphFilter )), DescriptionAttribute( "Erodes or deludes the video." )]
	public class MorphFilter : CommonROIMatrixFilterIntermidiate
	{

		#region VCL

		/// <summary>
		/// Buffers values set while there is no native handle; only MorphType is held here, because
		/// MorphShape keeps a storage of its own.
		/// </summary>
		private class __T_VCL_TMP_STORAGE__
		{
			public VclTmpStorage<MorphType> MorphType;
		}
		
		private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;
		
		[return: MarshalAs(UnmanagedType.U1)]
		public override bool Get_Has_Storage()
		{
			return ( __VCL_TMP_Storage__ != null );
		}
		
		/// <summary>
		/// The storage is created only once; when a native handle exists the current MorphType is
		/// read into it first, otherwise no value is set into it. The base class then does its own
		/// part.
		/// </summary>
		public override void VCL_PopulateStorage( [MarshalAs(UnmanagedType.U1)]bool InvalidateHandle  )
		{
			if( __VCL_TMP_Storage__ == null )
			{
				__T_VCL_TMP_STORAGE__ TempStorage = new __T_VCL_TMP_STORAGE__();
				
				if( Get_Own_Handle() != 0 )
				{
					TempStorage.MorphType.Set( MorphType );
				}
				
				__VCL_TMP_Storage__ = TempStorage;
			}
			
			base.VCL_PopulateStorage( InvalidateHandle );
		}
		
		public override void VCL_PopulateFromStorage()
		{
			// Nothing of this class is restored unless a handle exists and values are buffered.
			if( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
			{
				__T_VCL_TMP_STORAGE__ TempStorage = __VCL_TMP_Storage__;
				// The storage is cleared before the setter runs, so the MorphType setter takes its
				// native branch instead of writing back into the storage.
				__VCL_TMP_Storage__ = null;
				
				// Only values that were actually set are pushed, so an unassigned entry leaves the
				// native value as it is.
				if( TempStorage.MorphType.IsAssigned() )
				{
					MorphType = TempStorage.MorphType.Get();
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

		/// <summary>
		/// Child property object for the shape; created in _VCL_InitializeDefaults and replaced by
		/// the MorphShape setter.
		/// </summary>
		MorphShape __m_VCL_MorphShape;
		/// <summary>
		/// Setting the shape removes the current child and builds a new MorphShape bound to this
		/// filter under the name "MorphShape", copying settings from the given value; the assigned
		/// object itself is not kept.
		/// </summary>
		[Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(UITypeEditor))]
		[DescriptionAttribute( "The Morph shape to be used." )]
		[Browsable(true)]
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		public MorphShape MorphShape { get { return __m_VCL_MorphShape; } set { Remove_VCL_Child(__m_VCL_MorphShape); __m_VCL_MorphShape = new Ixvotix.VideoLab.MorphShape( this, "MorphShape", value ); } }
		
		[Browsable(true)]
		[DescriptionAttribute( "The Morph type to be used - Erode or Dilate." )]
		[DefaultValue( MorphType.Erode )]
        	[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(UITypeEditor))]public MorphType MorphType
		{
			// Reads from storage first, then from the native object by the name "MorphType", and
			// falls back to Erode when there is neither.
			get
			{
				if( __VCL_TMP_Storage__ != null )
					return __VCL_TMP_Storage__.MorphType.Get();
				else if( Get_Own_Handle() != 0 )
					return (MorphType)( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "MorphType" ) );
				else
					return MorphType.Erode;
			}
			set
			{
				// Without a handle a storage is created on demand, so a value set before the
				// native object exists is kept and later applied by VCL_PopulateFromStorage.
				if( Get_Own_Handle() == 0 )
					if( __VCL_TMP_Storage__ == null )
						__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

				// With a handle and no storage the value goes straight to the native object as an
				// integer.
				if( __VCL_TMP_Storage__ != null )
					__VCL_TMP_Storage__.MorphType.Set( value );
				else
					Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "MorphType", (int)( value ) );
			}
		}

		#endregion
		
		#region VCL

		/// <summary>
		/// Drops this filter's buffered values and those of the shape child, then lets the base
		/// class drop its own.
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

			__m_VCL_MorphShape.VCL_DestroyIntStorge();
			base.VCL_DestroyIntStorge();
		}

		public override void MakeVCLInstance( [MarshalAs(UnmanagedType.U1)] bool FromAddRange )
		{
            // Skipped while an update is in progress, that is while m_InUpdate is above zero, as
            // inside the counting constructors.
            if( m_InUpdate == 0 )
			{
				// Re-runs initialization, which opens the native object and replaces the shape
				// child with a new one; storage is destroyed afterwards unless the call comes from
				// AddRange.
				_VCL_InitializeDefaults( false, false );
				if( ! FromAddRange )
					VCL_DestroyIntStorge();
			}
		}

		/// <summary>
		/// The native library is loaded before OpenVcl, and the shape child is replaced after the
		/// open step and before the base defaults run; the base always receives true for Opened.
		/// </summary>
		protected void _VCL_InitializeDefaults( [MarshalAs(UnmanagedType.U1)] bool FormInitSection,
		[MarshalAs(UnmanagedType.U1)] bool Opened		 )
		{
			Ixvotix.VideoLab.Native.TVLMorphFilter._LoagVCLLibrary_();
			if( ! Opened )
				base.OpenVcl( "TVLMorphFilter", FormInitSection, !( ! m_FromDesignMode && ( m_InUpdate != 0 ) ) );
			Remove_VCL_Child(__m_VCL_MorphShape);
			__m_VCL_MorphShape = new Ixvotix.VideoLab.MorphShape( this, "MorphShape" );
			base._VCL_InitializeDefaults( FormInitSection, true);
		}

		#endregion
		
		#region Constructor / Destructor

        /// <summary>
        /// Passes true for Opened, so OpenVcl is not called here; the Unused argument is ignored
        /// and false goes to the base.
        /// </summary>
        public MorphFilter(System.ComponentModel.IComponent root,
		[MarshalAs(UnmanagedType.U1)] bool FormInitSection,
		[MarshalAs(UnmanagedType.U1)] bool Unused ) : base( root, FormInitSection, false)
		{
			// If initialization throws, Complete stays false and the finally block disposes the
			// partly built object before the exception continues.
			bool Complete = false;
			try
            {
				// m_InUpdate is raised around initialization, which changes the flag given to
				// OpenVcl and makes MakeVCLInstance do nothing if it is called meanwhile.
				m_InUpdate ++;
				_VCL_InitializeDefaults( ( root != null ), true );
				m_InUpdate --;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}
		
        public MorphFilter(System.ComponentModel.IComponent root, [MarshalAs(UnmanagedType.U1)] bool FormInitSection ) : base( root, FormInitSection, false)
		{
			bool Complete = false;
			try
            {
				m_InUpdate ++;
				_VCL_InitializeDefaults( ( root != null ), false );
				m_InUpdate --;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Unlike the component constructors it leaves m_InUpdate as it is and passes
		/// FormInitSection straight through.
		/// </summary>
		public MorphFilter(
		[MarshalAs(UnmanagedType.U1)] bool FormInitSection ) : base( FormInitSection )
		{
			bool Complete = false;
			
            try
            {
				_VCL_InitializeDefaults( FormInitSection, false );
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}
		
        public MorphFilter( System.ComponentModel.IContainer container ) : base( container )
		{
			bool Complete = false;
			try
            {
				m_InUpdate ++;
				_VCL_InitializeDefaults( ( container != null ), false );
				m_InUpdate --;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

        public MorphFilter( System.ComponentModel.IComponent root ) : base( root )
		{
			bool Complete = false;
			try
            {
				m_InUpdate ++;
				_VCL_InitializeDefaults( ( root != null ), false );
				m_InUpdate --;
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Passes 100 to the base and true for Opened, so no OpenVcl is done here; the int argument
		/// is ignored.
		/// </summary>
		public MorphFilter( int Unused ) : base( 100 )
		{
			bool Complete = false;
			
            try
            {
				_VCL_InitializeDefaults( false, true );
				Complete = true;
			}
				
			finally
			{
				if( !Complete )
					base.Dispose( true );
			}
		}

		/// <summary>
		/// Passes 100 to the base and opens the native object through _VCL_InitializeDefaults.
		/// </summary>
		public MorphFilter() : base( 100 )
		{
			bool Complete = false;
			
            try
            {
				_VCL_InitializeDefaults( false, false );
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
		/// disposable and disposes the shape child.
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

			{
				IDisposable TempObject = __m_VCL_MorphShape;
				if( TempObject != null )
					TempObject.Dispose();
			}
		}

		/// <summary>
		/// The finally block makes base.Dispose run even if releasing this class's members throws.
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
