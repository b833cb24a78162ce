/*
 * Keeps a marker's integer X and Y either in a managed temporary store or in the native object
 * behind its handle, and offers a typed collection of such markers. While Get_Own_Handle() is 0,
 * setters create the store on demand and write into it. Once a handle exists,
 * VCL_PopulateFromStorage sends the assigned values to the native side and drops the store, and
 * VCL_PopulateStorage does the reverse. Constructors use the container and an optional source
 * marker to decide whether to start with a store and which values to copy.
 */
namespace Ixvotix
{
namespace VideoLab
{
[System.ComponentModel.Description("Visual marker for the marker draw layer.")]
[System.ComponentModel.ToolboxItem(false)]
public class DrawMarker : Vcl.VclCollectionItem
{
	/// <summary>
	/// Holds X and Y until a native handle exists; each slot records whether it was assigned, so
	/// only values that were actually set are sent on later.
	/// </summary>
	private class __T_VCL_TMP_STORAGE__ 
	{
		public Vcl.VclTmpStorage<int> X;
		public Vcl.VclTmpStorage<int> Y;
	}

	/// <summary>
	/// Null means values live in the native object; non-null means reads and writes go here first,
	/// even when a handle exists.
	/// </summary>
	__T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;

	public override void VCLUpdate() 
	{
		base.VCLUpdate();
	}
	[return : System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)]
	public override bool Get_Has_Storage()
	{
		// The constructors call this on the container to decide whether a new marker starts with
		// its own store.
		return ( __VCL_TMP_Storage__ != null );
	}

	public override void VCL_PopulateStorage([System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool InvalidateHandle) 
	{
		// An existing store is kept as it is, so values already held there are not overwritten by
		// native ones.
		if( __VCL_TMP_Storage__ == null )
		{
			// Built in a local and attached only at the end, because the X and Y getters read the
			// store whenever the field is non-null; attaching it first would copy its empty slots
			// instead of the native values.
			__T_VCL_TMP_STORAGE__ __T_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			// Without a handle there is nothing to copy, so both slots start unassigned.
			if( Get_Own_Handle() != 0 )
			{
				__T_TMP_Storage__.X.Set( X );
				__T_TMP_Storage__.Y.Set( Y );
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
			// Cleared before the assignments so the X and Y setters take the native path; with the
			// field still set they would write straight back into the same store.
			__VCL_TMP_Storage__ = null;
			// Unassigned slots are skipped and the native value is left as it is; for example, a
			// marker with only X = 5 set sends X and leaves Y untouched.
			if( __T_TMP_Storage__.X.IsAssigned() )
				X = __T_TMP_Storage__.X.Get();
			if( __T_TMP_Storage__.Y.IsAssigned() )
				Y = __T_TMP_Storage__.Y.Get();

			if( __T_TMP_Storage__ is System.IDisposable )
				( __T_TMP_Storage__ as System.IDisposable ).Dispose();
		}

		base.VCL_PopulateFromStorage();
	}

	[System.ComponentModel.Description("The X position of the marker.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DefaultValue(0)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public int X
	{
		get
		{
			// Read order is store, then native property, then 0, which matches the declared
			// default.
			if( __VCL_TMP_Storage__ != null )
				return __VCL_TMP_Storage__.X.Get();

			else if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "X" );

			else
				return 0;
		}

		set
		{
			// With neither a handle nor a store, the store is created so the value is kept instead
			// of being sent to handle 0.
			if(( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ))
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

			// While a store exists, the value goes there even if a handle is present; it reaches
			// the native side only through VCL_PopulateFromStorage.
			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.X.Set( value );

			else
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "X", value );
		}
	}

	[System.ComponentModel.Description("The Y position of the marker.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DefaultValue(0)]
	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public int Y
	{
		get
		{
			if( __VCL_TMP_Storage__ != null )
				return __VCL_TMP_Storage__.Y.Get();

			else if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Y" );

			else
				return 0;
		}

		set
		{
			if(( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ))
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.Y.Set( value );

			else
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "Y", value );
		}
	}
	public override void VCL_DestroyIntStorge()
	{
		// Drops pending values without sending them to the native object, then lets the base clear
		// its own store.
		if( __VCL_TMP_Storage__ != null )
		{
			if( __VCL_TMP_Storage__ is System.IDisposable )
				( __VCL_TMP_Storage__ as System.IDisposable ).Dispose();

			__VCL_TMP_Storage__ = null;
		}

base.VCL_DestroyIntStorge();

	}

    public DrawMarker( int handle ) : base( handle )
    {
    }

    /// <summary>
    /// The new marker has a store only if the container has one, then takes values from other by
    /// the first source that has them.
    /// </summary>
    public DrawMarker( Vcl.IVclContainer container, int handle, DrawMarker other ) : base( container, handle, other )
    {
    bool initialized = false;
    try
    {

		if( container.Get_Has_Storage() )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

        if( other == null )
        {
            initialized = true;
            return;
        }


        // A source that still has a store copies only its assigned slots, so unset values keep
        // this marker's defaults.
        if( other.__VCL_TMP_Storage__ != null )
        {
            if( other.__VCL_TMP_Storage__.X.IsAssigned() )
                X = other.__VCL_TMP_Storage__.X.Get();

            if( other.__VCL_TMP_Storage__.Y.IsAssigned() )
                Y = other.__VCL_TMP_Storage__.Y.Get();

            initialized = true;
            return;
        }


        // A source with neither a store nor a handle holds only defaults, so nothing is copied.
        if( (!other.Get_Has_Storage() ) && ( other.Get_Own_Handle() == 0 ) )
        {
        initialized = true;
        return;
        }

        // The source has a handle here, so reading its properties fetches the native values.
        X = other.X;
        Y = other.Y;
        initialized = true;
    }

    finally
    {
        // Reached with the flag unset only when an earlier step threw; each early return sets the
        // flag first so a finished marker is not disposed.
        if( !initialized )
            base.Dispose( true );

    }

    }

    /// <summary>
    /// Gets a store only when the container has one.
    /// </summary>
    public DrawMarker( Vcl.IVclContainer container, int handle ) : base( container, handle )
    {
    bool initialized = false;
    try
    {

		if( ! container.Get_Has_Storage() )
		{
			initialized = true;
			return;
		}

		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

		initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    public DrawMarker( Vcl.IVclContainer container, string property_name, DrawMarker other ) : base( container, property_name, other )
    {
    bool initialized = false;
    try
    {

		if( container.Get_Has_Storage() )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

        if( other == null )
        {
            initialized = true;
            return;
        }


        if( other.__VCL_TMP_Storage__ != null )
        {
            if( other.__VCL_TMP_Storage__.X.IsAssigned() )
                X = other.__VCL_TMP_Storage__.X.Get();

            if( other.__VCL_TMP_Storage__.Y.IsAssigned() )
                Y = other.__VCL_TMP_Storage__.Y.Get();

            initialized = true;
            return;
        }


        if( (!other.Get_Has_Storage() ) && ( other.Get_Own_Handle() == 0 ) )
        {
        initialized = true;
        return;
        }

        X = other.X;
        Y = other.Y;
        initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    public DrawMarker( Vcl.IVclContainer container, string property_name ) : base( container, property_name )
    {
    bool initialized = false;
    try
    {

		if( ! container.Get_Has_Storage() )
		{
			initialized = true;
			return;
		}

		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

		initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    public DrawMarker( Vcl.IVclContainer container ) : base( container )
    {
    bool initialized = false;
    try
    {

		if( ! container.Get_Has_Storage() )
		{
			initialized = true;
			return;
		}

		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

		initialized = true;
    }

    finally
    {
        if( !initialized )
            base.Dispose( true );

    }

    }

    /// <summary>
    /// With no container or handle, the marker always starts with a store, so values set before a
    /// native object exists are kept.
    /// </summary>
    public DrawMarker()
    {
    bool initialized = false;
    try
    {

		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();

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
        if( m_IsDisposed )
			return;
		if( __VCL_TMP_Storage__ != null )
		{
			if( __VCL_TMP_Storage__ is System.IDisposable )
				( __VCL_TMP_Storage__ as System.IDisposable ).Dispose();
		}
    }

    /// <summary>
    /// Local cleanup runs first, and base.Dispose(true) follows in a finally so the base is
    /// released even if _Destroy throws; the non-disposing path calls only the base.
    /// </summary>
    protected override void Dispose([System.Runtime.InteropServices.MarshalAs( System.Runtime.InteropServices.UnmanagedType.U1)] bool disposing)
    {
        if( disposing )
        {
            try
            {
                _Destroy();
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

[System.ComponentModel.Editor(typeof(Ixvotix.VideoLab.DrawMarkersCollectionEditor), typeof(System.Drawing.Design.UITypeEditor))]
public class DrawMarkers : Vcl.VclCollectionProperty<DrawMarker>
{
    /// <summary>
    /// Factories the base uses to create items; the overload that takes other copies it by the
    /// rules of the matching DrawMarker constructor.
    /// </summary>
    protected override DrawMarker CreateInstance( Vcl.IVclContainer container, string property_name, DrawMarker other )
    {
        return new DrawMarker( container, property_name, other );
    }

    protected override DrawMarker CreateInstance( int CollectionItem )
    {
        return new DrawMarker( CollectionItem );
    }

    protected override DrawMarker CreateInstance()
    {
        return new DrawMarker();
    }

    public new DrawMarker this[ int index ]
    {
        get
        {
            return GetItem( index );
        }

        set
        {
            SetItem( index, value );
        }

    }

    internal new DrawMarker IntAdd()
    {
        return base.IntAdd();
    }

    public new void Insert( int index, DrawMarker value )
    {
        base.Insert( index, value );
    }

    public new void Add( DrawMarker value )
    {
        base.Add( value );
    }

    public new DrawMarker Add()
    {
        return base.Add();
    }

    public override void Add( int count )
    {
        base.Add( count );
    }

    public new void AddRange( DrawMarker[] value )
    {
        base.AddRange( value );
    }

    public new void Remove( int index )
    {
        base.Remove( index );
    }

    public new void Remove( DrawMarker value )
    {
        base.Remove( value );
    }

    public int IndexOf( DrawMarker value )
    {
        return base.List.IndexOf( value );
    }
	public override void VCL_DestroyIntStorge() 
	{
base.VCL_DestroyIntStorge();
    }



    public DrawMarkers( int handle ) : base( handle )
    {
    }

    public DrawMarkers( Vcl.IVclContainer container, int handle, DrawMarkers other ) : base( container, handle, other )
    {
    }

    public DrawMarkers( Vcl.IVclContainer container, int handle ) : base( container, handle )
    {
    }

    public DrawMarkers( Vcl.IVclContainer container, string property_name, DrawMarkers other ) : base( container, property_name, other )
    {
    }

    public DrawMarkers( Vcl.IVclContainer container, string property_name ) : base( container, property_name )
    {
    }

    public DrawMarkers( Vcl.IVclContainer container ) : base( container )
    {
    }

    public DrawMarkers()
    {
    }

}
}
}
