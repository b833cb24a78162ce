/*
 * Wraps a native "TVLGrayScale" filter that turns video to gray scale. It holds no state of its
 * own: every member only loads the library, opens the native object, and defers the rest to
 * CommonFilter.
 */
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;

using OpenWire;
using OpenWire.Proxy;
using Vcl;
using Vcl.Native;

using Ixvotix.SignalLab;
using Ixvotix.PlugInLab;
using Ixvotix.Design;
using Ixvotix.VideoLab;
using Ixvotix.Design.VideoLab;

namespace Ixvotix.VideoLab
{
	[ ToolboxItem( true )]
	[ Description( "Converts the video to gray scale." )]
	[ ToolboxBitmap( typeof( GrayScale ))]
	[ Designer( typeof( Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner ))]
    [ TypeConverter( typeof( VCLCopmonentConverter ))]

	public class GrayScale : CommonFilter
	{
		/// <summary>
		/// There is no interim state of its own to drop, so only the base clean-up runs.
		/// </summary>
		public override void VCL_DestroyIntStorge()
		{
  			base.VCL_DestroyIntStorge();

		}
		/// <summary>
		/// Skipped while a constructor holds m_InUpdate raised; otherwise it recreates the native
		/// object and, unless called from an add-range, drops interim storage.
		/// </summary>
		public override void MakeVCLInstance( bool FromAddRange )
		{
			if( m_InUpdate != 0 )
				return;

			_VCL_InitializeDefaults( false, false );
			if( !FromAddRange )
				VCL_DestroyIntStorge();
		}

		/// <summary>
		/// Opened=true means a native object is already present, so OpenVcl is skipped; the base is
		/// then told the object is open.
		/// </summary>
		protected void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
		{
			Native.TVLGrayScale._LoagVCLLibrary_();
			if( !Opened )
				OpenVcl( "TVLGrayScale", FormInitSection, !( !m_FromDesignMode && ( m_InUpdate != 0 )));


    		base._VCL_InitializeDefaults( FormInitSection, true );
		}
		/// <summary>
		/// Every constructor wraps initialisation so that an exception disposes the partly built
		/// base. The root and container overloads raise m_InUpdate during initialisation, which
		/// makes OpenVcl's third argument equal m_FromDesignMode. This overload and the int one
		/// pass Opened=true.
		/// </summary>
		public GrayScale( IComponent root, bool FormInitSection, bool dummy ) : base( root, FormInitSection, false )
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
		public GrayScale( IComponent root, bool FormInitSection ) : base( root, FormInitSection, false )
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
		public GrayScale( bool FormInitSection ) : base( FormInitSection )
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

		public GrayScale( IContainer container ) : base( container )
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
		public GrayScale( IComponent root ) : base( root )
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
		public GrayScale( int dummy ) : base ( 100 )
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
		public GrayScale() : base( 100 )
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
	}
}
