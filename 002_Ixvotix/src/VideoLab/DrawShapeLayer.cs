/*
 * Draws a simple shape through a native TVLDrawShapeLayer instance, adding shape type, width,
 * height and corner size to the inherited pen and brush. ShapeType, Width and Height go straight
 * to the native object while a handle exists and no buffer is present. Otherwise they are kept in
 * a private buffer, which VCL_PopulateFromStorage writes through once a handle is present.
 * CornerSize is a child wrapper rebuilt during initialization. MakeVCLInstance opens the native
 * instance when no update is in progress.
 */
namespace Ixvotix
{
namespace VideoLab
{
//---------------------------------------------------------------------------
[System.ComponentModel.TypeConverterAttribute( typeof( Vcl.VCLCopmonentConverter ) )]
[System.ComponentModel.ToolboxItem( false )]
[System.ComponentModel.Description( 
"Layer drawing simple shapes." ) ]
public class DrawShapeLayer : Ixvotix.VideoLab.DrawPenBrushXYLayer
{
/// <summary>
/// Buffer for the three scalar properties; each slot records whether it was assigned, so only
/// values set while buffered are written back.
/// </summary>
private class __T_VCL_TMP_STORAGE__
{
	public Vcl.VclTmpStorage<Ixvotix.VideoLab.DrawShapeType> ShapeType;
	public Vcl.VclTmpStorage<float> Width;
	public Vcl.VclTmpStorage<float> Height;
}

/// <summary>
/// Non-null means the scalar properties are read from and written to this buffer instead of the
/// native object.
/// </summary>
private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;
public override bool Get_Has_Storage()
{
	return __VCL_TMP_Storage__ != null;
}
/// <summary>
/// Creates the buffer only when none exists; if a native handle is present, its current values are
/// copied in so reads return the same values while buffered. An existing buffer is kept with
/// whatever it already holds.
/// </summary>
public override void VCL_PopulateStorage( bool InvalidateHandle )
{
	if( __VCL_TMP_Storage__ == null )
	{
		__T_VCL_TMP_STORAGE__ storage = new __T_VCL_TMP_STORAGE__();
		if( Get_Own_Handle() != 0 )
		{
			storage.ShapeType.Set( ShapeType );
			storage.Width.Set( Width );
			storage.Height.Set( Height );
		}

		__VCL_TMP_Storage__ = storage;
	}

	base.VCL_PopulateStorage( InvalidateHandle );
}

public override void VCL_PopulateFromStorage()
{
	// Acts only when both a handle and a buffer exist; without a handle the buffer is kept for a
	// later call.
	if(( Get_Own_Handle() != 0) && ( __VCL_TMP_Storage__ != null ))
	{
		__T_VCL_TMP_STORAGE__ storage = __VCL_TMP_Storage__;
		// The field is cleared before the setters run so they take the native path; if it were
		// still set, each setter would write back into the buffer being emptied.
		__VCL_TMP_Storage__ = null;
		// Unassigned slots are skipped: if only Width was set to 40 while buffered, only Width is
		// written to the native object.
		if( storage.ShapeType.IsAssigned() )
			ShapeType = storage.ShapeType.Get();

		if( storage.Width.IsAssigned() )
			Width = storage.Width.Get();

		if( storage.Height.IsAssigned() )
			Height = storage.Height.Get();

		System.IDisposable disposable = storage as System.IDisposable;
		if( disposable != null )
			disposable.Dispose();
	}

	base.VCL_PopulateFromStorage();
}

	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Description( 
	"Specifies the type of the shape to be drawn." ) ]
	[System.ComponentModel.DefaultValue( DrawShapeType.Rectangle )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	public Ixvotix.VideoLab.DrawShapeType ShapeType
	{
		get
		{
			Ixvotix.VideoLab.DrawShapeType shapeType;
			// Lookup order is buffer, then native handle, then Rectangle when neither exists.
			if( __VCL_TMP_Storage__ != null )
				shapeType = __VCL_TMP_Storage__.ShapeType.Get();
			else
			if( Get_Own_Handle() != 0 )
				shapeType = (Ixvotix.VideoLab.DrawShapeType)Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "ShapeType" );
			else
				shapeType = DrawShapeType.Rectangle;
			return shapeType;
		}

		set
		{
			// With no handle and no buffer, a buffer is created and the value stored there. With a
			// handle and no buffer, the value goes to the native object as an int. With both, it
			// still goes to the buffer until VCL_PopulateFromStorage runs.
			if(( Get_Own_Handle() == 0) && ( __VCL_TMP_Storage__ == null ))
			{
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			}

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.ShapeType.Set( value );
			else
			{
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "ShapeType", (int)value );
			}
		}
	}

	[System.ComponentModel.Description( 
	"Specifies the Width of the shape to be drawn." ) ]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	public float Width
	{
		get
		{
			float width;
			// Same lookup order as ShapeType; with neither buffer nor handle the width is 0.
			if( __VCL_TMP_Storage__ != null )
				width = __VCL_TMP_Storage__.Width.Get();
			else
			if( Get_Own_Handle() != 0 )
			{
				width = Vcl.Native.Access.VCL_GetFloatProperty( Get_VCL_Handle(), "Width" );
			}
			else
				width = 0;
			return width;
		}
	
		set
		{
			// Same buffer-or-native choice as the ShapeType setter.
			if(( Get_Own_Handle() == 0) && ( __VCL_TMP_Storage__ == null ))
			{
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			}

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.Width.Set( value );
			else
			{
				Vcl.Native.Access.VCL_SetFloatProperty( Get_VCL_Handle(), "Width", value );
			}
		}
	}
	
	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Description( 
	"Specifies the Height of the shape to be drawn." ) ]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	public float Height
	{
		get
		{
			float height;
			if( __VCL_TMP_Storage__ != null )
				height = __VCL_TMP_Storage__.Height.Get();
			else
			if( Get_Own_Handle() != 0 )
			{
				height = Vcl.Native.Access.VCL_GetFloatProperty( Get_VCL_Handle(), "Height" );
			}
			else
				height = 0;
			return height;
		}
	
		set
		{
			if(( Get_Own_Handle() == 0) && ( __VCL_TMP_Storage__ == null ))
			{
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			}

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.Height.Set( value );
			else
			{
				Vcl.Native.Access.VCL_SetFloatProperty( Get_VCL_Handle(), "Height", value );
			}
		}
	}
	
/// <summary>
/// Corner size wrapper, replaced by the setter and by _VCL_InitializeDefaults.
/// </summary>
private SignalLab.GPSize __m_VCL_CornerSize;	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Description( 
	"Specifies the size of the corner for the round rectangle shapes." ) ]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	public Ixvotix.SignalLab.GPSize CornerSize
	{
		get
		{
			return __m_VCL_CornerSize;
		}
	
		set
		{
			Remove_VCL_Child( __m_VCL_CornerSize);
			__m_VCL_CornerSize = new Ixvotix.SignalLab.GPSize( this, "CornerSize", value );
		}
	}
	
/// <summary>
/// Drops the buffer without writing it to the native object, so any buffered ShapeType, Width or
/// Height is discarded. It then clears the CornerSize storage and the base layers' storage.
/// </summary>
public override void VCL_DestroyIntStorge()
{
	if( __VCL_TMP_Storage__ != null )
	{
		System.IDisposable disposable = __VCL_TMP_Storage__ as System.IDisposable;
		if( disposable != null )
			disposable.Dispose();

		__VCL_TMP_Storage__ = null;
	}
	__m_VCL_CornerSize.VCL_DestroyIntStorge();
	base.VCL_DestroyIntStorge();
}

/// <summary>
/// Does nothing while m_InUpdate is non-zero, as inside the root and container constructors.
/// Otherwise it opens the native instance through _VCL_InitializeDefaults, which also rebuilds
/// CornerSize, Pen and Brush, and then discards the buffered values unless FromAddRange is set.
/// </summary>
public override void MakeVCLInstance( bool FromAddRange )
{
	if( m_InUpdate == 0 )
	{
		_VCL_InitializeDefaults( false, false );
		if( !FromAddRange )
			VCL_DestroyIntStorge();
	}
}

/// <summary>
/// Calls _LoagVCLLibrary_ first and opens a TVLDrawShapeLayer unless Opened is true. It then
/// rebuilds CornerSize before the base rebuilds Pen and Brush, so every wrapper is created after
/// the open.
/// </summary>
protected new void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
{
	Ixvotix.VideoLab.Native.TVLDrawShapeLayer._LoagVCLLibrary_();
	if( !Opened )
		OpenVcl( "TVLDrawShapeLayer", FormInitSection, !( !m_FromDesignMode && m_InUpdate != 0 ) );
	Remove_VCL_Child( __m_VCL_CornerSize);
	__m_VCL_CornerSize = new SignalLab.GPSize( this, "CornerSize");
	base._VCL_InitializeDefaults( FormInitSection, true);
}
	
/// <summary>
/// The chained base constructor already built Pen and Brush. Here Opened is true, so nothing is
/// opened, but CornerSize, Pen and Brush are rebuilt with m_InUpdate raised.
/// </summary>
public DrawShapeLayer( System.ComponentModel.IComponent root, bool FormInitSection, bool unused ) : base( root, FormInitSection, false )
{
	bool initialized = false;
	try
	{
		m_InUpdate = m_InUpdate + 1;
		_VCL_InitializeDefaults( root != null, true );
		m_InUpdate = m_InUpdate - 1;
		initialized = true;
	}
	finally
	{
		if( !initialized )
			base.Dispose( true );
	}
}

/// <summary>
/// Opened is false, so OpenVcl runs here while m_InUpdate is raised by one.
/// </summary>
public DrawShapeLayer( System.ComponentModel.IComponent root, bool FormInitSection ) : base( root, FormInitSection, false )
{
	bool initialized = false;
	try
	{
		m_InUpdate = m_InUpdate + 1;
		_VCL_InitializeDefaults( root != null, false );
		m_InUpdate = m_InUpdate - 1;
		initialized = true;
	}
	finally
	{
		if( !initialized )
			base.Dispose( true );
	}
}

/// <summary>
/// Leaves m_InUpdate unchanged, so the open's last argument depends on its current value.
/// </summary>
public DrawShapeLayer( bool FormInitSection ) : base( FormInitSection )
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

public DrawShapeLayer( System.ComponentModel.IComponent root ) : base( root )
{
	bool initialized = false;
	try
	{
		m_InUpdate = m_InUpdate + 1;
		_VCL_InitializeDefaults( root != null, false );
		m_InUpdate = m_InUpdate - 1;
		initialized = true;
	}
	finally
	{
		if( !initialized )
			base.Dispose( true );
	}
}

public DrawShapeLayer( int unused ) : base( 100 )
{
	bool initialized = false;
	try
	{
		// Opened is true: wrappers are rebuilt but OpenVcl is not called.
		_VCL_InitializeDefaults( false, true );
		initialized = true;
	}
	finally
	{
		if( !initialized )
			base.Dispose( true );
	}
}

public DrawShapeLayer() : base( 100 )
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

private void DisposeMembers()
{
	// Skips all work once the layer is marked disposed. Otherwise it disposes the buffer, if it
	// implements IDisposable, and the CornerSize wrapper; Pen and Brush are handled by the base
	// Dispose chain.
	if( m_IsDisposed )
		return;

	if( __VCL_TMP_Storage__ != null )
	{
		System.IDisposable disposable = __VCL_TMP_Storage__ as System.IDisposable;
		if( disposable != null )
			disposable.Dispose();
	}

	{
		System.IDisposable disposable = __m_VCL_CornerSize ;
		if( disposable != null )
			disposable.Dispose();
	}
}

protected override void Dispose( bool disposing )
{
	// Member disposal sits in try, so the base chain, which disposes Pen and Brush, still runs if
	// it throws.
	if( disposing )
	{
	try
	{
		DisposeMembers();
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
