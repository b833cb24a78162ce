/*
 * Exposes a picture layer's width, height, stretch and auto-size settings, and its image, over a
 * native object opened under the name TVLDrawPictureLayer. The four plain settings work like the
 * other layer properties: with no handle they stay in a managed store, and VCL_PopulateFromStorage
 * sends the assigned ones to the native object after detaching the store. The image is a GPImage
 * child that is rebuilt whenever Picture is set or defaults are initialized. Every constructor,
 * and MakeVCLInstance outside updates, goes through _VCL_InitializeDefaults, which loads the
 * native library, opens the native object unless told it is already open, and then hands on to
 * DrawXYLayer.
 */
namespace Ixvotix
{
namespace VideoLab
{
[System.ComponentModel.ToolboxItem(false)]
[System.ComponentModel.TypeConverterAttribute( typeof( Vcl.VCLCopmonentConverter ) )]
[System.ComponentModel.Description("Layer drawing image.")]
public class DrawPictureLayer : DrawXYLayer
{
	/// <summary>
	/// Pending values for the four plain settings; Picture is not kept here because it is a
	/// separate child object.
	/// </summary>
	private class __T_VCL_TMP_STORAGE__ 
	{
		public Vcl.VclTmpStorage<float> Width;
		public Vcl.VclTmpStorage<float> Height;
		public Vcl.VclTmpStorage<bool> Stretched;
		public Vcl.VclTmpStorage<bool> AutoSize;
	}

	/// <summary>
	/// Non-null means reads and writes use these slots before any native property.
	/// </summary>
	__T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;

	[return : System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)]
	public override bool Get_Has_Storage()
	{
		return ( __VCL_TMP_Storage__ != null );
	}

	public override void VCL_PopulateStorage([System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool InvalidateHandle) 
	{
		if( __VCL_TMP_Storage__ == null )
		{
			__T_VCL_TMP_STORAGE__ __T_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			// With a handle, the current native values are copied; the store is attached only
			// afterwards so the getters still read the native side.
			if( Get_Own_Handle() != 0 )
			{
				__T_TMP_Storage__.Width.Set( Width );
				__T_TMP_Storage__.Height.Set( Height );
				__T_TMP_Storage__.Stretched.Set( Stretched );
				__T_TMP_Storage__.AutoSize.Set( AutoSize );
			}

			__VCL_TMP_Storage__ = __T_TMP_Storage__;
		}

		base.VCL_PopulateStorage( InvalidateHandle );
	}

	public override void VCL_PopulateFromStorage() 
	{
		if(( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ))
		{
			__T_VCL_TMP_STORAGE__ __T_TMP_Storage__ = __VCL_TMP_Storage__;
			// Detached before the assignments so the setters write to the native object instead of
			// back into this store.
			__VCL_TMP_Storage__ = null;
			// Only assigned slots are sent; for example, if only Stretched was set to true, the
			// native object receives Stretched = 1 and keeps its own Width, Height and AutoSize.
			if( __T_TMP_Storage__.Width.IsAssigned() )
				Width = __T_TMP_Storage__.Width.Get();
			if( __T_TMP_Storage__.Height.IsAssigned() )
				Height = __T_TMP_Storage__.Height.Get();
			if( __T_TMP_Storage__.Stretched.IsAssigned() )
				Stretched = __T_TMP_Storage__.Stretched.Get();
			if( __T_TMP_Storage__.AutoSize.IsAssigned() )
				AutoSize = __T_TMP_Storage__.AutoSize.Get();

			if( __T_TMP_Storage__ is System.IDisposable )
				( __T_TMP_Storage__ as System.IDisposable ).Dispose();
		}

		base.VCL_PopulateFromStorage();
	}

	/// <summary>
	/// Replaced rather than changed in place, by both the Picture setter and
	/// _VCL_InitializeDefaults.
	/// </summary>
	Ixvotix.SignalLab.GPImage __m_VCL_Picture;
	[System.ComponentModel.Description("Specifies the image to be rendered in the layer.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public Ixvotix.SignalLab.GPImage Picture
	{
		get
		{
			return __m_VCL_Picture;
		}

		set
		{
			// The old child is detached before a new one, bound to this layer under the name
			// Picture, is built from value; the getter then returns that new object, not value
			// itself.
			Remove_VCL_Child( __m_VCL_Picture );
			__m_VCL_Picture = new Ixvotix.SignalLab.GPImage( this, "Picture", value );
		}
	}

	[System.ComponentModel.Description("Specifies the Width of the layer.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public float Width
	{
		get
		{
			// Falls back to 0 when there is neither a store nor a handle.
			if( __VCL_TMP_Storage__ != null )
				return __VCL_TMP_Storage__.Width.Get();

			else if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetFloatProperty( Get_VCL_Handle(), "Width" );

			else
				return 0;
		}

		set
		{
			// Creates the store on demand before a handle exists, so the value is kept until it
			// can be sent.
			if(( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ))
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

			// While a store exists, the value stays there even if a handle is present.
			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.Width.Set( value );

			else
				Vcl.Native.Access.VCL_SetFloatProperty( Get_VCL_Handle(), "Width", value );
		}
	}

	[System.ComponentModel.Description("Specifies the Height of the layer.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public float Height
	{
		get
		{
			if( __VCL_TMP_Storage__ != null )
				return __VCL_TMP_Storage__.Height.Get();

			else if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetFloatProperty( Get_VCL_Handle(), "Height" );

			else
				return 0;
		}

		set
		{
			if(( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ))
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.Height.Set( value );

			else
				Vcl.Native.Access.VCL_SetFloatProperty( Get_VCL_Handle(), "Height", value );
		}
	}

	[System.ComponentModel.Description("Specifies if the image will be stretched.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DefaultValue(false)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public bool Stretched
	{
		[return : System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)]
		get
		{
			if( __VCL_TMP_Storage__ != null )
				return __VCL_TMP_Storage__.Stretched.Get();

			else if( Get_Own_Handle() != 0 )
				return ( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Stretched" ) != 0 );

			else
				return false;
		}

		[param : System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)]
		set
		{
			if(( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ))
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.Stretched.Set( value );

			else
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "Stretched", value ? 1 : 0 );
		}
	}

	[System.ComponentModel.Description("Specifies if the layer will auto size to the image size.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DefaultValue(true)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public bool AutoSize
	{
		[return : System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)]
		get
		{
			if( __VCL_TMP_Storage__ != null )
				return __VCL_TMP_Storage__.AutoSize.Get();

			else if( Get_Own_Handle() != 0 )
				return ( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "AutoSize" ) != 0 );

			else
				return true;
		}

		[param : System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)]
		set
		{
			if(( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ))
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.AutoSize.Set( value );

			else
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "AutoSize", value ? 1 : 0 );
		}
	}

	public override void VCL_DestroyIntStorge()
	{
		// Drops pending values without sending them to the native object.
		if( __VCL_TMP_Storage__ != null )
		{
			if( __VCL_TMP_Storage__ is System.IDisposable )
				( __VCL_TMP_Storage__ as System.IDisposable ).Dispose();

			__VCL_TMP_Storage__ = null;
		}

		// The picture child's store is cleared too; the child is created by
		// _VCL_InitializeDefaults, which every constructor here calls.
		__m_VCL_Picture.VCL_DestroyIntStorge();

base.VCL_DestroyIntStorge();

	}

	public override void MakeVCLInstance([System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool FromAddRange)
	{
		// Does nothing while m_InUpdate is nonzero. Otherwise it opens the native object and
		// rebuilds the picture, and unless called from AddRange it then discards the pending
		// stores of this layer, its picture and its base through VCL_DestroyIntStorge.
		if( m_InUpdate == 0 )
		{
			_VCL_InitializeDefaults( false, false );
			if( ! FromAddRange )
				VCL_DestroyIntStorge();
		}
	}

    protected void _VCL_InitializeDefaults([System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool Opened)
    {
     Ixvotix.VideoLab.Native.TVLDrawPictureLayer._LoagVCLLibrary_();
    // Opened true skips opening, as in the int overload and the three-argument constructor. The
    // last OpenVcl argument is true in design mode or outside an update; with m_InUpdate raised to
    // 1 by the root constructors, it equals m_FromDesignMode alone.
    if( ! Opened )
        base.OpenVcl( "TVLDrawPictureLayer", FormInitSection, ( m_FromDesignMode || ( m_InUpdate == 0 )) );

        // Rebuilt with no source value, so any earlier Picture object is detached and replaced by
        // a fresh one.
        Remove_VCL_Child( __m_VCL_Picture );
		__m_VCL_Picture = new Ixvotix.SignalLab.GPImage( this, "Picture" );

        // Passes Opened as true because opening has already been handled above.
        base._VCL_InitializeDefaults( FormInitSection, true );

    }

    /// <summary>
    /// The dummy flag only selects this overload: initialization runs with Opened true,
    /// FormInitSection goes to the base, and initialization itself uses root != null.
    /// </summary>
    public DrawPictureLayer( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool dummy ) : base( root, FormInitSection, false )
    {
    bool initialized = false;
    try
    {
       m_InUpdate ++;
        _VCL_InitializeDefaults( root != null, true );
       m_InUpdate --;
        initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    public DrawPictureLayer( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base( root, FormInitSection, false )
    {
    bool initialized = false;
    try
    {
       // Raising m_InUpdate here makes the last OpenVcl argument depend on m_FromDesignMode alone.
       m_InUpdate ++;
        _VCL_InitializeDefaults( root != null, false );
       m_InUpdate --;
        initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    public DrawPictureLayer( [System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base( FormInitSection )
    {
    bool initialized = false;
    try
    {
        // m_InUpdate is not raised here, so the last OpenVcl argument is true whenever the counter
        // is 0.
        _VCL_InitializeDefaults( FormInitSection, false );
        initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    public DrawPictureLayer( System.ComponentModel.IComponent root ) : base( root )
    {
    bool initialized = false;
    try
    {
       m_InUpdate ++;
        _VCL_InitializeDefaults( root != null, false );
       m_InUpdate --;
        initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    /// <summary>
    /// The int argument is not used; the base receives 100 and initialization treats the native
    /// object as already open.
    /// </summary>
    public DrawPictureLayer( int dummy ) : base(  100 )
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

    /// <summary>
    /// Same base argument as the int overload, but here the native object is opened.
    /// </summary>
    public DrawPictureLayer() : base(  100 )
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

	private void _Destroy()
	{
		// Skipped once disposed; otherwise it releases the store and the picture child.
		if( m_IsDisposed )
			return;

		if( __VCL_TMP_Storage__ != null )
		{
			if( __VCL_TMP_Storage__ is System.IDisposable )
				( __VCL_TMP_Storage__ as System.IDisposable ).Dispose();
		}

		if( __m_VCL_Picture != null )
			__m_VCL_Picture.Dispose();

	}

	protected override void Dispose([System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool disposing)
	{
		// Local cleanup runs before the base, and the finally makes base.Dispose(true) run even if
		// that cleanup throws; with disposing false only the base is called.
		if( disposing )
			try
			{
				_Destroy();
			}

			finally
			{
        			base.Dispose( true );
			}

		else
        		base.Dispose( false );
	}
}
}
}
