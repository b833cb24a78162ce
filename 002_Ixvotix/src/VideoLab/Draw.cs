/*
 * Wraps a native "TVLDraw" filter object as a designable component that draws a collection of
 * layers over video frames. The native instance is reached through a handle:
 * _VCL_InitializeDefaults opens it and builds the clock pin and the Layers, Generator and
 * AspectRatio child objects. BackgroundColor is read from and written to the native property when
 * a handle exists. Otherwise it is parked in a small interim storage object. VCL_PopulateStorage
 * and VCL_PopulateFromStorage move the value between the two, and VCL_DestroyIntStorge drops it.
 * Start, Stop and Pump pass the current handle straight to the native side.
 */
using System;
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
	[ Description( "Applies(draws) graphical layers over the video frames." )]
	[ ToolboxBitmap( typeof( Draw ))]
	[ Designer( typeof( Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner ))]
    [ TypeConverter( typeof( VCLCopmonentConverter ))]

	public class Draw : CommonFilter
	{
		SinkPin 					__m_VCL_ClockPin;
		DrawLayers					__m_VCL_Layers;
		Generator 					__m_VCL_Generator;
		AspectRatio					__m_VCL_AspectRatio;

		/// <summary>
		/// Interim holder for BackgroundColor while there is no native handle; whenever the field
		/// is non-null, the BackgroundColor getter and setter use it instead of the native
		/// property.
		/// </summary>
		private class	__T_VCL_TMP_STORAGE__
		{
			public VclTmpStorage<Color>		BackgroundColor;
		}
		__T_VCL_TMP_STORAGE__	__VCL_TMP_Storage__;

		/// <summary>
		/// True from the moment values are parked until VCL_PopulateFromStorage or
		/// VCL_DestroyIntStorge clears the field.
		/// </summary>
		public override bool	Get_Has_Storage()
		{
			return __VCL_TMP_Storage__ != null;
		}


		public override void	VCL_PopulateStorage( bool InvalidateHandle )
		{
			if( __VCL_TMP_Storage__ == null )
			{
				__T_VCL_TMP_STORAGE__	AVCL_TMP_Storage = new __T_VCL_TMP_STORAGE__();

				// The snapshot is taken only when a native object exists. The new storage is
				// assigned to the field afterwards, so the getter used here still reads the native
				// property and not the empty holder.
				if( Get_Own_Handle() != 0 )
				{
					AVCL_TMP_Storage.BackgroundColor.Set( BackgroundColor );
				}

				__VCL_TMP_Storage__ = AVCL_TMP_Storage;
			}

			base.VCL_PopulateStorage( InvalidateHandle );
		}


		public override void VCL_PopulateFromStorage()
		{
			// Restores only when both a native handle and parked values exist; otherwise only the
			// base class runs.
			if( Get_Own_Handle() != 0 )
				if( __VCL_TMP_Storage__ != null )
				{
					__T_VCL_TMP_STORAGE__	AVCL_TMP_Storage = __VCL_TMP_Storage__;
					// The field is cleared before the assignment below, so the BackgroundColor
					// setter takes its native branch instead of writing the value back into this
					// storage.
					__VCL_TMP_Storage__ = null;

					// Only a colour that was actually set is pushed; an unset one leaves the
					// native default in place.
					if( AVCL_TMP_Storage.BackgroundColor.IsAssigned())
					{
			            BackgroundColor = AVCL_TMP_Storage.BackgroundColor.Get();
					}

					var ADisposable = AVCL_TMP_Storage as IDisposable;
					if( ADisposable != null )
						ADisposable.Dispose();

				}

			base.VCL_PopulateFromStorage();
		}

        [Browsable( true )]
		[DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
        [Category("OpenWire")]
        [Description( "The Clock Input Pin of the component." )]
		public  SinkPin		ClockPin
		{
			get { return __m_VCL_ClockPin; }
			set
			{
				// The incoming pin is wrapped in a new SinkPin bound to this component under the
				// name "ClockPin" and registered with OpenWire.
				__m_VCL_ClockPin = new SinkPin( this, "ClockPin", value );
				Pin.OWPinRegister( ClockPin );
			}
		}
		[ Browsable( true )]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Content )]
		[ Description( "Collection of layers to be drawn over the frames." )]
		public  DrawLayers		Layers
		{
			get { return __m_VCL_Layers; }
			set
			{
				// The old child is detached before its replacement is built around the incoming
				// value; Generator and AspectRatio follow the same pattern.
				Remove_VCL_Child( __m_VCL_Layers );
				__m_VCL_Layers = new DrawLayers( this, "Layers", value );
			}
		}
		[ Browsable( true )]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[ Description( "Specifies the generator settings for filter when used as generator." )]
		[ Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
		public  Generator		Generator
		{
			get { return __m_VCL_Generator; }
			set
			{
				Remove_VCL_Child( __m_VCL_Generator );
				__m_VCL_Generator = new Generator( this, "Generator", value );
			}
		}
		[ Browsable( true )]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[ Description( "Specifies the aspect ratio settings." )]
		[ Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
		public  AspectRatio		AspectRatio
		{
			get { return __m_VCL_AspectRatio; }
			set
			{
				Remove_VCL_Child( __m_VCL_AspectRatio );
				__m_VCL_AspectRatio = new AspectRatio( this, "AspectRatio", value );
			}
		}
		[ Browsable( true )]
		[ DefaultValue( KnownColor.Transparent )]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Visible )]
		[ Description( "Specifies the background color of the frames." )]
		[ Editor( typeof( VclAlphaColorEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
		public Color BackgroundColor
		{
			get
			{
				// Lookup order is: parked storage first, then the native cardinal property, then
				// Color.Transparent when neither exists.
				if( __VCL_TMP_Storage__ != null )
					return __VCL_TMP_Storage__.BackgroundColor.Get();

				if( Get_Own_Handle() != 0 )
				{
					return Vcl.Native.Access.GetFromAlphaColorVCL( Vcl.Native.Access.VCL_GetCardinalProperty( Get_VCL_Handle(), "BackgroundColor" ) );
				}

				return Color.Transparent;
			}
			set
			{

				// Without a handle the value is parked, and the storage is created on first use;
				// VCL_PopulateFromStorage later pushes it to the native object.
				if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ))
					__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

				if( __VCL_TMP_Storage__ != null )
					__VCL_TMP_Storage__.BackgroundColor.Set( value );
				else
				{
  					// The colour is packed as A,R,G,B from high byte to low; for example A=255,
  					// R=0x10, G=0x20, B=0x40 gives 0xFF102040.
  					uint argb = value.B | ((uint)value.G << 8 )| ((uint)value.R << 16 )| ((uint)value.A << 24 );

					Vcl.Native.Access.VCL_SetCardinalProperty( Get_VCL_Handle(), "BackgroundColor", argb );
				}
			}
		}
		public void Start()
		{
			Native.TVLDraw.Start( Get_Own_Handle() );
		}
		public void Stop()
		{
			Native.TVLDraw.Stop( Get_Own_Handle() );
		}
		public void Pump()
		{
			Native.TVLDraw.Pump( Get_Own_Handle() );
		}
		public override void _VCL_RegisterPins()
		{
			Pin.OWPinRegister( ClockPin );
			base._VCL_RegisterPins();
		}
		public override void _VCL_UnRegisterPins()
		{
			Pin.OWPinDeleted( ClockPin );

			base._VCL_UnRegisterPins();

		}
		/// <summary>
		/// Parked values are discarded without being pushed, then the same clean-up cascades to the
		/// three child objects and the base class.
		/// </summary>
		public override void VCL_DestroyIntStorge()
		{
			if( __VCL_TMP_Storage__ != null )
			{
				IDisposable ADisposable = __VCL_TMP_Storage__ as IDisposable;
				if( ADisposable != null )
					ADisposable.Dispose();

				__VCL_TMP_Storage__ = null;
			}

  			__m_VCL_Layers.VCL_DestroyIntStorge();
  			__m_VCL_Generator.VCL_DestroyIntStorge();
  			__m_VCL_AspectRatio.VCL_DestroyIntStorge();
  			base.VCL_DestroyIntStorge();

		}
		/// <summary>
		/// Does nothing while a constructor holds m_InUpdate raised. Otherwise it rebuilds the
		/// native object and the children, and it discards interim storage unless the call comes
		/// from an add-range.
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
		/// Opened=true skips OpenVcl. The third OpenVcl argument is true unless the component is
		/// outside design mode with m_InUpdate raised. The pin and children are recreated against
		/// the current handle, and the base is told the object is already open.
		/// </summary>
		protected void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
		{
			Native.TVLDraw._LoagVCLLibrary_();
			if( !Opened )
				OpenVcl( "TVLDraw", FormInitSection, !( !m_FromDesignMode && ( m_InUpdate != 0 )));

   			__m_VCL_ClockPin = new SinkPin( this, "ClockPin" );
			Pin.OWPinRegister( ClockPin );
            Remove_VCL_Child( __m_VCL_Layers );
            __m_VCL_Layers = new DrawLayers( this, "Layers" );
            Remove_VCL_Child( __m_VCL_Generator );
            __m_VCL_Generator = new Generator( this, "Generator" );
            Remove_VCL_Child( __m_VCL_AspectRatio );
            __m_VCL_AspectRatio = new AspectRatio( this, "AspectRatio" );

    		base._VCL_InitializeDefaults( FormInitSection, true );
		}
		/// <summary>
		/// Passes Opened=true, so no native object is opened here. Raising m_InUpdate makes
		/// MakeVCLInstance return early during construction.
		/// </summary>
		public Draw( IComponent root, bool FormInitSection, bool dummy ) : base( root, FormInitSection, false )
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
				// If initialisation throws, the base disposal releases the partly built component.
				if( !initialized )
				    base.Dispose( true );
			}
		}
		public Draw( IComponent root, bool FormInitSection ) : base( root, FormInitSection, false )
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
		/// No update counter is raised here, so OpenVcl always receives true as its third argument.
		/// </summary>
		public Draw( bool FormInitSection ) : base( FormInitSection )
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

		public Draw( IContainer container ) : base( container )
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
		public Draw( IComponent root ) : base( root )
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
		/// Like the parameterless overload, but with Opened=true, so OpenVcl is skipped.
		/// </summary>
		public Draw( int dummy ) : base ( 100 )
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
		public Draw() : base( 100 )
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
        /// A finaliser-style call (disposing=false) only forwards to the base class; managed
        /// children are released only on explicit disposal.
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
				// Returning here still runs the finally block, so base.Dispose(true) is called on
				// every disposing path.
				if( m_IsDisposed )
					return;

				if( __VCL_TMP_Storage__ != null )
				{
					IDisposable ADisposable = __VCL_TMP_Storage__ as IDisposable;
					if( ADisposable != null )
						ADisposable.Dispose();
				}

				// The clock pin is unregistered from OpenWire before it and the child objects are
				// disposed.
				Pin.OWPinDeleted( ClockPin );

				IDisposable AClockPinDisposable = __m_VCL_ClockPin as IDisposable;
				if( AClockPinDisposable != null )
					AClockPinDisposable.Dispose();

				if( __m_VCL_Layers != null )
					__m_VCL_Layers.Dispose();

				if( __m_VCL_Generator != null )
					__m_VCL_Generator.Dispose();

				if( __m_VCL_AspectRatio != null )
					__m_VCL_AspectRatio.Dispose();
			}
			finally
			{
				base.Dispose( true );
			}
        }
	}
}
