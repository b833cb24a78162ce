/*
 * Adds pen and brush settings to the XY drawing layer as two child wrapper objects, each bound to
 * this layer and a property name. Construction runs _VCL_InitializeDefaults, which replaces any
 * existing wrappers and then calls the base layer's initialization. Derived layers in this
 * document call it after they open their own native instance, so Pen and Brush are rebuilt after
 * the open. Disposal tears down both wrappers before the base layer.
 */
namespace Ixvotix
{
namespace VideoLab
{
//---------------------------------------------------------------------------
[System.ComponentModel.ToolboxItem( false )]
[System.ComponentModel.Description( 
"Abstract base class for drawing layers." ) ]
public class DrawPenBrushXYLayer : Ixvotix.VideoLab.DrawXYLayer
{
/// <summary>
/// Pen wrapper, only reassigned by the Pen setter and by _VCL_InitializeDefaults, each time with a
/// newly built object.
/// </summary>
private SignalLab.GPOptionalMultiPen __m_VCL_Pen;	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Description( 
	"Specifies the pen settings to be used for the drawing." ) ]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	public Ixvotix.SignalLab.GPOptionalMultiPen Pen
	{
		get
		{
			return __m_VCL_Pen;
		}
	
		set
		{
			// Detaches the current wrapper from this layer before a replacement is built from the
			// assigned value under the same property name.
			Remove_VCL_Child( __m_VCL_Pen);
			__m_VCL_Pen = new Ixvotix.SignalLab.GPOptionalMultiPen( this, "Pen", value );
		}
	}
	
private SignalLab.GPBrush __m_VCL_Brush;	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Description( 
	"Specifies the brush settings to be used for the drawing." ) ]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	public Ixvotix.SignalLab.GPBrush Brush
	{
		get
		{
			return __m_VCL_Brush;
		}
	
		set
		{
			// Same replace-not-edit pattern as Pen.
			Remove_VCL_Child( __m_VCL_Brush);
			__m_VCL_Brush = new Ixvotix.SignalLab.GPBrush( this, "Brush", value );
		}
	}
	
/// <summary>
/// Clears internal storage in both wrappers first, then in the base layer.
/// </summary>
public override void VCL_DestroyIntStorge()
{
	__m_VCL_Pen.VCL_DestroyIntStorge();
	__m_VCL_Brush.VCL_DestroyIntStorge();
	base.VCL_DestroyIntStorge();
}

/// <summary>
/// Declared with new, so each class's constructors reach their own version rather than a virtual
/// one. This class opens no native instance itself and passes Opened as true to the base whatever
/// it was given.
/// </summary>
protected new void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
{
	Remove_VCL_Child( __m_VCL_Pen);
	__m_VCL_Pen = new SignalLab.GPOptionalMultiPen( this, "Pen");
	Remove_VCL_Child( __m_VCL_Brush);
	__m_VCL_Brush = new SignalLab.GPBrush( this, "Brush");
	base._VCL_InitializeDefaults( FormInitSection, true);
}
	
/// <summary>
/// m_InUpdate is raised while defaults are set. If initialization throws, initialized stays false
/// and the base part is disposed before the exception leaves the constructor.
/// </summary>
public DrawPenBrushXYLayer( System.ComponentModel.IComponent root, bool FormInitSection, bool unused ) : base( root, FormInitSection, false )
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

public DrawPenBrushXYLayer( System.ComponentModel.IComponent root, bool FormInitSection ) : base( root, FormInitSection, false )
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
/// Unlike the root and container constructors, this one leaves m_InUpdate unchanged.
/// </summary>
public DrawPenBrushXYLayer( bool FormInitSection ) : base( FormInitSection )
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

public DrawPenBrushXYLayer( System.ComponentModel.IContainer container ) : base( container )
{
	bool initialized = false;
	try
	{
		m_InUpdate = m_InUpdate + 1;
		_VCL_InitializeDefaults( container != null, false );
		m_InUpdate = m_InUpdate - 1;
		initialized = true;
	}
	finally
	{
		if( !initialized )
			base.Dispose( true );
	}
}

public DrawPenBrushXYLayer( System.ComponentModel.IComponent root ) : base( root )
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

public DrawPenBrushXYLayer( int unused ) : base( 100 )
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

public DrawPenBrushXYLayer() : base( 100 )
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
	// Does nothing if the layer is already marked disposed, so the wrappers are not disposed twice
	// through this method.
	if( m_IsDisposed )
		return;

	{
		System.IDisposable disposable = __m_VCL_Pen ;
		if( disposable != null )
			disposable.Dispose();
	}

	{
		System.IDisposable disposable = __m_VCL_Brush ;
		if( disposable != null )
			disposable.Dispose();
	}
}

protected override void Dispose( bool disposing )
{
	// base.Dispose(true) sits in finally, so it still runs if disposing a wrapper throws. With
	// disposing false, the managed wrappers are not touched.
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
