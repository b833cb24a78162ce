namespace Ixvotix
{
namespace VideoLab            
{
[global::System.Drawing.ToolboxBitmapAttribute(typeof(global::Ixvotix.VideoLab.AxisCapture))]
[global::System.ComponentModel.TypeConverterAttribute(typeof(global::Vcl.VCLCopmonentConverter))]
[global::System.ComponentModel.DesignerAttribute(typeof(global::Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner))]
[global::System.ComponentModel.DescriptionAttribute(@"Captures Video from Axis IP Camera using the Axis media control.")]
#if !IXVOTIX_NO_TOOLBOXITEM_ATTRIBUTE
[global::System.ComponentModel.ToolboxItemAttribute(true)]
#endif
public class AxisCapture : Vcl.VclComponent
{
	public override global::System.Boolean Get_Has_Storage()
	{
		return( __VCL_TMP_Storage__ != null );
	}
	
	private class __T_VCL_TMP_STORAGE__
	{
		public Vcl.VclTmpStorage<double> FrameRate;
		public Vcl.VclTmpStorage<bool> Enabled;
		public Vcl.VclTmpStorage<string> URL;
	}

	public override void VCL_PopulateStorage( global::System.Boolean InvalidateHandle )
	{
		if( __VCL_TMP_Storage__ == null )
		{
			__T_VCL_TMP_STORAGE__ TmpValues = new __T_VCL_TMP_STORAGE__();
			if( Get_Own_Handle() != 0 )
			{
				TmpValues.FrameRate.Set( FrameRate );
				TmpValues.Enabled.Set( Enabled );
				TmpValues.URL.Set( URL );
			}

			__VCL_TMP_Storage__ = TmpValues;
		}
		base.VCL_PopulateStorage( InvalidateHandle );
	}
	
    public override void VCL_PopulateFromStorage()
    {
		if( Get_Own_Handle() != 0 )
		{
			if( __VCL_TMP_Storage__ != null )
			{
				var TmpValues = __VCL_TMP_Storage__;
				__VCL_TMP_Storage__ = null;
				
				if( TmpValues.FrameRate.IsAssigned() )
					FrameRate = TmpValues.FrameRate.Get();

				if( TmpValues.Enabled.IsAssigned() )
					Enabled = TmpValues.Enabled.Get();

				if( TmpValues.URL.IsAssigned() )
					URL = TmpValues.URL.Get();

				var AsDisposable = TmpValues as System.IDisposable;
				if( AsDisposable != null )
					AsDisposable.Dispose();

			}

			__m_VCL_OnErrorDispatch.CheckReff( Get_Own_Handle(), @"OnError", __m_VCL_OnError );
			__m_VCL_OnWarningDispatch.CheckReff( Get_Own_Handle(), @"OnWarning", __m_VCL_OnWarning );
			__m_VCL_OnStatusErrorDispatch.CheckReff( Get_Own_Handle(), @"OnStatusError", __m_VCL_OnStatusError );
		}

        base.VCL_PopulateFromStorage();
    }

	[global::System.ComponentModel.DescriptionAttribute(@"Occurs on Axis capture error.")]
	public event global::Ixvotix.SignalLab.ErrorEvent Error
	{
		add
		{
			__m_VCL_OnError = (global::Ixvotix.SignalLab.ErrorEvent)global::System.Delegate.Combine( __m_VCL_OnError, value );
			__m_VCL_OnErrorDispatch.AddReff( Get_Own_Handle(), @"OnError", __m_VCL_OnError );
		}
		remove
		{
			__m_VCL_OnError = (global::Ixvotix.SignalLab.ErrorEvent)global::System.Delegate.Remove( __m_VCL_OnError, value );
			__m_VCL_OnErrorDispatch.RemoveReff( Get_Own_Handle(), @"OnError", __m_VCL_OnError );
		}
	}
	private global::Ixvotix.SignalLab.ErrorEvent __m_VCL_OnError;
	private global::Ixvotix.VideoLab.Native.VLAxisCapture._ErrorEvent_ __m_VCL_OnErrorDispatch;
	[global::System.ComponentModel.DescriptionAttribute(@"Occurs on Axis capture warning.")]
	public event global::Ixvotix.SignalLab.WarningEvent Warning
	{
		add
		{
			__m_VCL_OnWarning = (global::Ixvotix.SignalLab.WarningEvent)global::System.Delegate.Combine( __m_VCL_OnWarning, value );
			__m_VCL_OnWarningDispatch.AddReff( Get_Own_Handle(), @"OnWarning", __m_VCL_OnWarning );
		}
		remove
		{
			__m_VCL_OnWarning = (global::Ixvotix.SignalLab.WarningEvent)global::System.Delegate.Remove( __m_VCL_OnWarning, value );
			__m_VCL_OnWarningDispatch.RemoveReff( Get_Own_Handle(), @"OnWarning", __m_VCL_OnWarning );
		}
	}
	private global::Ixvotix.SignalLab.WarningEvent __m_VCL_OnWarning;
	private global::Ixvotix.VideoLab.Native.VLAxisCapture._WarningEvent_ __m_VCL_OnWarningDispatch;
	[global::System.ComponentModel.DescriptionAttribute(@"Occurs on Axis capture status error.")]
	public event AxisOnErrorEvent StatusError
	{
		add
		{
			__m_VCL_OnStatusError = (AxisOnErrorEvent)global::System.Delegate.Combine( __m_VCL_OnStatusError, value );
			__m_VCL_OnStatusErrorDispatch.AddReff( Get_Own_Handle(), @"OnStatusError", __m_VCL_OnStatusError );
		}
		remove
		{
			__m_VCL_OnStatusError = (AxisOnErrorEvent)global::System.Delegate.Remove( __m_VCL_OnStatusError, value );
			__m_VCL_OnStatusErrorDispatch.RemoveReff( Get_Own_Handle(), @"OnStatusError", __m_VCL_OnStatusError );
		}
	}
	private AxisOnErrorEvent __m_VCL_OnStatusError;
	private global::Ixvotix.VideoLab.Native.VLAxisCapture._AxisOnErrorEvent_ __m_VCL_OnStatusErrorDispatch;
	
	private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;
	
	[global::System.ComponentModel.CategoryAttribute("OpenWire")]
	[global::System.ComponentModel.BrowsableAttribute(true)]
	[global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[global::System.ComponentModel.DescriptionAttribute(@"The Video Output Pin of the component.")]
	public OpenWire.Proxy.SourcePin OutputPin
    {
        get
        {
            return( __m_VCL_OutputPin ); 
        }
#if (!IXVOTIX_NO_DESIGN_TIME_PIN_GENERATION)
        set
        {
            __m_VCL_OutputPin = new OpenWire.Proxy.SourcePin( this, @"OutputPin", value );
            OpenWire.Proxy.Pin.OWPinRegister( OutputPin );
        }
#endif
    }
    private OpenWire.Proxy.SourcePin __m_VCL_OutputPin;
 
	[global::System.ComponentModel.CategoryAttribute("OpenWire")]
	[global::System.ComponentModel.BrowsableAttribute(true)]
	[global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[global::System.ComponentModel.DescriptionAttribute(@"The enable pin of the component.")]
	public OpenWire.Proxy.StatePin EnablePin
    {
        get
        {
            return( __m_VCL_EnablePin ); 
        }
#if (!IXVOTIX_NO_DESIGN_TIME_PIN_GENERATION)
        set
        {
            __m_VCL_EnablePin = new OpenWire.Proxy.StatePin( this, @"EnablePin", value );
            OpenWire.Proxy.Pin.OWPinRegister( EnablePin );
        }
#endif
    }
    private OpenWire.Proxy.StatePin __m_VCL_EnablePin;
 
	[global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[global::System.ComponentModel.BrowsableAttribute(true)]
	[global::System.ComponentModel.EditorAttribute(@"Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor, VideoLabAdditional", @"System.Drawing.Design.UITypeEditor, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
	[global::System.ComponentModel.DescriptionAttribute(@"Specifies the Login user name, and password.")]
	public AxisLogin Login
	{
		get
		{
			return __m_VCL_Login;
		}
		set
		{
			Remove_VCL_Child( __m_VCL_Login );
			__m_VCL_Login = new AxisLogin( this, "Login", value );
		}
	}
	AxisLogin __m_VCL_Login;
	[global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[global::System.ComponentModel.EditorAttribute(@"Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor, VideoLabAdditional", @"System.Drawing.Design.UITypeEditor, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
	[global::System.ComponentModel.DescriptionAttribute(@"Specifies frame rate.")]
	[global::System.ComponentModel.BrowsableAttribute(true)]
	public double FrameRate
	{
		get
		{
			if( __VCL_TMP_Storage__ != null )
				return( __VCL_TMP_Storage__.FrameRate.Get() );
				
			if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetDoubleProperty( Get_VCL_Handle(), @"FrameRate" );
			else
				return 0;
		}
		set
		{
			if( (Get_Own_Handle() == 0) && ( __VCL_TMP_Storage__ == null ) )
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				
			if( __VCL_TMP_Storage__ != null )
                __VCL_TMP_Storage__.FrameRate.Set( value );
            else
				Vcl.Native.Access.VCL_SetDoubleProperty( Get_VCL_Handle(), @"FrameRate", value );
		}
	}
	
	[global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[global::System.ComponentModel.DescriptionAttribute(@"Enables/Disables the Axis capture.")]
	[global::System.ComponentModel.BrowsableAttribute(true)]
	[global::System.ComponentModel.DefaultValueAttribute(true)]
	[global::System.ComponentModel.EditorAttribute(@"Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor, VideoLabAdditional", @"System.Drawing.Design.UITypeEditor, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
	public bool Enabled
	{
		get
		{
			if( __VCL_TMP_Storage__ != null )
				return( __VCL_TMP_Storage__.Enabled.Get() );

			if( Get_Own_Handle() != 0 )
			    return Ixvotix.VideoLab.Native.TVLAxisCapture.GetEnabled( Get_Own_Handle() );
			else
				return true;
		}
		set
		{
			if( (Get_Own_Handle() == 0) && ( __VCL_TMP_Storage__ == null ) )
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				
			if( __VCL_TMP_Storage__ != null )
                __VCL_TMP_Storage__.Enabled.Set( value );
            else
				Ixvotix.VideoLab.Native.TVLAxisCapture.SetEnabled( Get_Own_Handle(), value );
		}
	}
	
	[global::System.ComponentModel.DefaultValueAttribute(@"")]
	[global::System.ComponentModel.EditorAttribute(@"Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor, VideoLabAdditional", @"System.Drawing.Design.UITypeEditor, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
	[global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[global::System.ComponentModel.DescriptionAttribute(@"Specifies the Axis camera URL.")]
	[global::System.ComponentModel.BrowsableAttribute(true)]
	public string URL
	{
		get
		{
			if( __VCL_TMP_Storage__ != null )
				return( __VCL_TMP_Storage__.URL.Get() );
				
			if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetStringProperty( Get_VCL_Handle(), @"URL" );
			else
				return @"";
		}
		set
		{
			if( (Get_Own_Handle() == 0) && ( __VCL_TMP_Storage__ == null ) )
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				
			if( __VCL_TMP_Storage__ != null )
                __VCL_TMP_Storage__.URL.Set( value );
            else
				Vcl.Native.Access.VCL_SetStringProperty( Get_VCL_Handle(), @"URL", value );
		}
	}


	public void Open()
	{
		Ixvotix.VideoLab.Native.TVLAxisCapture.Open( Get_Own_Handle() );

	}

	public void Close()
	{
		Ixvotix.VideoLab.Native.TVLAxisCapture.Close( Get_Own_Handle() );

	}

	public void Start()
	{
		Ixvotix.VideoLab.Native.TVLAxisCapture.Start( Get_Own_Handle() );

	}

	public void Stop()
	{
		Ixvotix.VideoLab.Native.TVLAxisCapture.Stop( Get_Own_Handle() );

	}

	public override void _VCL_RegisterPins()
	{
		OpenWire.Proxy.Pin.OWPinRegister( OutputPin );
		OpenWire.Proxy.Pin.OWPinRegister( EnablePin );
		base._VCL_RegisterPins();
	}

	public override void _VCL_UnRegisterPins()
	{
		OpenWire.Proxy.Pin.OWPinDeleted( OutputPin );
		OpenWire.Proxy.Pin.OWPinDeleted( EnablePin );
		base._VCL_UnRegisterPins();
	}


	public override void VCL_DestroyIntStorge()
	{
		if( __VCL_TMP_Storage__ != null )
		{
			var AsDisposable = __VCL_TMP_Storage__ as System.IDisposable;
			if( AsDisposable != null )
				AsDisposable.Dispose();
				
			__VCL_TMP_Storage__ = null;
		}

		__m_VCL_Login.VCL_DestroyIntStorge();
		base.VCL_DestroyIntStorge();
	}

#if !IXVOTIX_NO_DESIGN_TIME_PIN_GENERATION

	public override void MakeVCLInstance( bool FromAddRange)
	{
		if( m_InUpdate != 0 )
			return;
		{
			_VCL_InitializeDefaults( false, false );
			if( ! FromAddRange )
				VCL_DestroyIntStorge();
		}
	}
#endif // IXVOTIX_NO_DESIGN_TIME_PIN_GENERATION
	protected void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
	{
		Ixvotix.VideoLab.Native.TVLAxisCapture._LoagVCLLibrary_();
		if( ! Opened )
		    OpenVcl( @"TVLAxisCapture", FormInitSection, !( ! m_FromDesignMode && ( m_InUpdate != 0 ) ) );

		__m_VCL_OnErrorDispatch = new Ixvotix.VideoLab.Native.VLAxisCapture._ErrorEvent_( this );
		__m_VCL_OnWarningDispatch = new Ixvotix.VideoLab.Native.VLAxisCapture._WarningEvent_( this );
		__m_VCL_OnStatusErrorDispatch = new Ixvotix.VideoLab.Native.VLAxisCapture._AxisOnErrorEvent_( this );
		Remove_VCL_Child( __m_VCL_Login );
		__m_VCL_Login = new AxisLogin( this, "Login" );
		__m_VCL_OutputPin = new OpenWire.Proxy.SourcePin( this, @"OutputPin" );
#if (!IXVOTIX_NO_DESIGN_TIME_PIN_GENERATION)
		OpenWire.Proxy.Pin.OWPinRegister( OutputPin );
#endif

		__m_VCL_EnablePin = new OpenWire.Proxy.StatePin( this, @"EnablePin" );
#if (!IXVOTIX_NO_DESIGN_TIME_PIN_GENERATION)
		OpenWire.Proxy.Pin.OWPinRegister( EnablePin );
#endif

		base._VCL_InitializeDefaults(FormInitSection, true );
	}

 	public AxisCapture( System.ComponentModel.IComponent root, global::System.Boolean FormInitSection, global::System.Boolean  dummy ) : 
		base( root, FormInitSection, false)
	{
		bool __OK__ = false;
		try
		{
			m_InUpdate ++;
			_VCL_InitializeDefaults( root != null, true );
			m_InUpdate --;
			__OK__ = true;
		}
		finally
		{
			if( !__OK__ )
				base.Dispose( true );
		}
	}
 	public AxisCapture( System.ComponentModel.IComponent root, global::System.Boolean FormInitSection ) : 
		base( root, FormInitSection, false)
	{
		bool __OK__ = false;
		try
		{
			m_InUpdate ++;
			_VCL_InitializeDefaults( root != null, false );
			m_InUpdate --;
			__OK__ = true;
		}
		finally
		{
			if( !__OK__ )
				base.Dispose( true );
		}
	}
 	public AxisCapture( global::System.Boolean FormInitSection ) : 
		base( FormInitSection )
	{
		bool __OK__ = false;
		try
		{
			_VCL_InitializeDefaults( FormInitSection, false );
			__OK__ = true;
		}
		finally
		{
			if( !__OK__ )
				base.Dispose( true );
		}
	}

#if !IXVOTIX_NO_COMPLETE_CONSTRUCTORS
 	public AxisCapture( System.ComponentModel.IContainer container ) : 
		base(container)
	{
		bool __OK__ = false;
		try
		{
			m_InUpdate ++;
			_VCL_InitializeDefaults( container != null, false );
			m_InUpdate --;
			__OK__ = true;
		}
		finally
		{
			if( !__OK__ )
				base.Dispose( true );
		}
	}
 	public AxisCapture( System.ComponentModel.IComponent root ) : 
		base(root)
	{
		bool __OK__ = false;
		try
		{
			m_InUpdate ++;
			_VCL_InitializeDefaults( root != null, false );
			m_InUpdate --;
			__OK__ = true;
		}
		finally
		{
			if( !__OK__ )
				base.Dispose( true );
		}
	}

#endif
 	public AxisCapture( int dummy ) : 
		base(100)
	{
		bool __OK__ = false;
		try
		{
			_VCL_InitializeDefaults( false, true );
			__OK__ = true;
		}
		finally
		{
			if( !__OK__ )
				base.Dispose( true );
		}
	}
 	public AxisCapture() : 
		base(100)
	{
		bool __OK__ = false;
		try
		{
			_VCL_InitializeDefaults( false, false );
			__OK__ = true;
		}
		finally
		{
			if( !__OK__ )
				base.Dispose( true );
		}
	}

	private void __DestroyMembers()
	{
		if( m_IsDisposed )
			return;

		if( __VCL_TMP_Storage__ != null )
		{
			var AsDisposable = __VCL_TMP_Storage__ as System.IDisposable;
			if( AsDisposable != null )
				AsDisposable.Dispose();
		}
		
		OpenWire.Proxy.Pin.OWPinDeleted( OutputPin );
		OpenWire.Proxy.Pin.OWPinDeleted( EnablePin );
		__m_VCL_OnErrorDispatch.ClearReff( Get_Own_Handle(), @"OnError" );
		__m_VCL_OnWarningDispatch.ClearReff( Get_Own_Handle(), @"OnWarning" );
		__m_VCL_OnStatusErrorDispatch.ClearReff( Get_Own_Handle(), @"OnStatusError" );
		var AsDisposable2 = __m_VCL_Login as System.IDisposable;
		if( AsDisposable2 != null )
			AsDisposable2.Dispose();

		var AsDisposable3 = __m_VCL_OutputPin as System.IDisposable;
		if( AsDisposable3 != null )
			AsDisposable3.Dispose();
			
		var AsDisposable4 = __m_VCL_EnablePin as System.IDisposable;
		if( AsDisposable4 != null )
			AsDisposable4.Dispose();
			
	}

	protected override void Dispose( bool disposing )
	{
		if( disposing )
		{
			try
			{
				__DestroyMembers();
			}
			finally
			{
				base.Dispose( true );
			}
		}
		else
			base.Dispose( false );
	}
}
}
}
