/*
 * Wraps a native "TVLImageGen" generator that produces video from an image. Picture is kept in a
 * managed field and copied to the native object whenever a handle exists, including right after
 * one is created. A Transparency child object is rebuilt with the native instance and cleaned up
 * alongside it. Construction follows the same guarded initialise-or-dispose pattern as the other
 * VideoLab components.
 */
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;

using OpenWire;
using OpenWire.Proxy;
using Vcl;
using Vcl.Native;

using Ixvotix.PlugInLab;
using Ixvotix.SignalLab;
using Ixvotix.VideoLab;
using Ixvotix.Design;
using Ixvotix.Design.VideoLab;

namespace Ixvotix.VideoLab
{
	[ ToolboxItem( true )]
	[ Description( "Generates video from image." )]
	[ ToolboxBitmap( typeof( ImageGen ))]
	[ Designer( typeof( Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner ))]
    [ TypeConverter( typeof( VCLCopmonentConverter ))]

	public class ImageGen : CommonGen
	{
		/// <summary>
		/// Managed copy of the picture, kept whether or not a native handle exists; it is the only
		/// source VCL_PopulateFromStorage pushes from.
		/// </summary>
		System.Drawing.Image		__m_VCL_Picture;
		Transparency				__m_VCL_Transparency;

		/// <summary>
		/// Pushes the cached picture once a handle exists, since the setter could only cache it
		/// while the handle was 0.
		/// </summary>
		public override void VCL_PopulateFromStorage()
		{
			if( Get_Own_Handle() != 0 )
				Access.VCL_AssignPictureProperty( Get_Own_Handle(), "Picture", __m_VCL_Picture );

			base.VCL_PopulateFromStorage();
		}
		[ Browsable( true )]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[ Description( "Image to be used for image generation." )]
		public  System.Drawing.Image		Picture
		{
			get { return __m_VCL_Picture; }
			set
			{
				// Stored first, so the getter returns the value even when no native object exists
				// yet.
				__m_VCL_Picture = value;
				if( Get_Own_Handle() != 0 )
					Access.VCL_AssignPictureProperty( Get_Own_Handle(), "Picture", value );
			}
		}
		[ Browsable( true )]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[ Description( "Specifies how the image transparency will be selected." )]
		[ Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
		public  Transparency		Transparency
		{
			get { return __m_VCL_Transparency; }
			set
			{
				Remove_VCL_Child( __m_VCL_Transparency );
				// The old child is detached, then a new Transparency is built around the incoming
				// value.
				__m_VCL_Transparency = new Transparency( this, "Transparency", value );
			}
		}
		[ Browsable( false )]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		public override VclBinaryData InternalData
		{
			get { return this.fBinaryData; }
			set
			{
				// A null value is stored as is; only a non-null block has its owner set to this
				// component.
				fBinaryData = value;
				if( fBinaryData != null )
					fBinaryData.SetOwner( this );
			}
		}
		public override void VCL_DestroyIntStorge()
		{
			// Cascades to the Transparency child before the base clean-up.
			__m_VCL_Transparency.VCL_DestroyIntStorge();

  			base.VCL_DestroyIntStorge();

		}
		public override void MakeVCLInstance( bool FromAddRange )
		{
			if( m_InUpdate != 0 )
				return;

			_VCL_InitializeDefaults( false, false );
			if( !FromAddRange )
				VCL_DestroyIntStorge();
		}

		/// <summary>
		/// Loads the library, opens the native object unless Opened is true, and rebuilds
		/// Transparency against the current handle before calling the base with Opened=true.
		/// </summary>
		protected void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
		{
			Native.TVLImageGen._LoagVCLLibrary_();
			if( !Opened )
				OpenVcl( "TVLImageGen", FormInitSection, !( !m_FromDesignMode && ( m_InUpdate != 0 )));

        	Remove_VCL_Child( __m_VCL_Transparency );
            __m_VCL_Transparency = new Transparency( this, "Transparency" );

    		base._VCL_InitializeDefaults( FormInitSection, true );
		}
		/// <summary>
		/// Passes Opened=true. m_InUpdate is raised so that MakeVCLInstance returns early, and a
		/// failure disposes the partly built base.
		/// </summary>
		public ImageGen( IComponent root, bool FormInitSection, bool dummy ) : base( root, FormInitSection, false )
		{
			bool initialized = false;
			try
			{
				++ m_InUpdate;
				_VCL_InitializeDefaults( ( root != null ), true );
				-- m_InUpdate;

				initialized = true;
			}
			finally
			{
				if( !initialized )
				    base.Dispose( true );
			}
		}
		public ImageGen( IComponent root, bool FormInitSection ) : base( root, FormInitSection, false )
		{
			bool initialized = false;
			try
			{
				++ m_InUpdate;
				_VCL_InitializeDefaults( ( root != null ), false );
				-- m_InUpdate;

				initialized = true;
			}
			finally
			{
				if( !initialized )
				    base.Dispose( true );
			}
		}
		/// <summary>
		/// No update counter is raised here, so OpenVcl gets true as its third argument.
		/// </summary>
		public ImageGen( bool FormInitSection ) : base( FormInitSection )
		{
			bool initialized = false;
			try
			{
				_VCL_InitializeDefaults( FormInitSection, false );

				initialized = true;
			}
			finally
			{
				if( !initialized )
				    base.Dispose( true );
			}
		}

		public ImageGen( IContainer container ) : base( container )
		{
			bool initialized = false;
			try
			{
				++ m_InUpdate;
				_VCL_InitializeDefaults( ( container != null ), false );
				-- m_InUpdate;

				initialized = true;
			}

			finally
			{
				if( !initialized )
				    base.Dispose( true );
			}
		}
		public ImageGen( IComponent root ) : base( root )
		{
			bool initialized = false;
			try
			{
				++ m_InUpdate;
				_VCL_InitializeDefaults( ( root != null ), false );
				-- m_InUpdate;

				initialized = true;
			}
			finally
			{
				if( !initialized )
				    base.Dispose( true );
			}


		}
		public ImageGen( int dummy ) : base ( 100 )
		{
			bool initialized = false;
			try
			{
				_VCL_InitializeDefaults( false, true );

				initialized = true;
			}
			finally
			{
				if( !initialized )
				    base.Dispose( true );
			}
		}
		public ImageGen() : base( 100 )
		{
			bool initialized = false;
			try
			{
				_VCL_InitializeDefaults( false, false );

				initialized = true;
			}
			finally
			{
				if( !initialized )
				    base.Dispose( true );
			}

		}

        /// <summary>
        /// On explicit disposal only the Transparency child is disposed here; the Picture field is
        /// not touched.
        /// </summary>
        protected override void Dispose( bool disposing )
        {
            if( !disposing )
            {
                base.Dispose( disposing );
                return;
            }

			try
			{
				// This early return still reaches the finally block, so base.Dispose(true) runs.
				if( m_IsDisposed )
					return;

				Transparency AVCL_Transparency = __m_VCL_Transparency;
				if( AVCL_Transparency != null )
					AVCL_Transparency.Dispose();
			}
			finally
			{
				base.Dispose( true );
			}
        }
	}
}
