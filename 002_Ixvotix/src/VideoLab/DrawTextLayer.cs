/*
 * Draws a text label through a native TVLDrawTextLayer instance, with a Font child wrapper and a
 * Text string. Text goes to the native object while a handle exists and no buffer is present.
 * Otherwise it is kept in a private buffer, which VCL_PopulateFromStorage writes through once a
 * handle exists. MakeVCLInstance opens the native instance outside updates, and disposal clears
 * the buffer and Font before the base layer.
 */
namespace Ixvotix
{
namespace VideoLab
{
//---------------------------------------------------------------------------
[System.ComponentModel.TypeConverterAttribute( typeof( Vcl.VCLCopmonentConverter ) )]
[System.ComponentModel.ToolboxItem( false )]
[System.ComponentModel.Description( 
"Layer drawing text labels." ) ]
public class DrawTextLayer : Ixvotix.VideoLab.DrawXYLayer
{
/// <summary>
/// Buffer for Text; the slot records whether a value was assigned, so an unset slot is not written
/// back.
/// </summary>
private class __T_VCL_TMP_STORAGE__
{
	public Vcl.VclTmpStorage<string> Text;
}

private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;
public override bool Get_Has_Storage()
{
	return __VCL_TMP_Storage__ != null;
}
/// <summary>
/// Creates the buffer only if absent, copying the native Text in when a handle exists so reads are
/// unchanged while buffered.
/// </summary>
public override void VCL_PopulateStorage( bool InvalidateHandle )
{
	if( __VCL_TMP_Storage__ == null )
	{
		__T_VCL_TMP_STORAGE__ storage = new __T_VCL_TMP_STORAGE__();
		if( Get_Own_Handle() != 0 )
		{
			storage.Text.Set( Text );
		}

		__VCL_TMP_Storage__ = storage;
	}

	base.VCL_PopulateStorage( InvalidateHandle );
}

public override void VCL_PopulateFromStorage()
{
	// With no handle, the buffer is left in place for a later call.
	if(( Get_Own_Handle() != 0) && ( __VCL_TMP_Storage__ != null ))
	{
		__T_VCL_TMP_STORAGE__ storage = __VCL_TMP_Storage__;
		// Cleared before Text is assigned so the setter writes to the native object instead of
		// back into this buffer. An unassigned slot leaves the native text as it was.
		__VCL_TMP_Storage__ = null;
		if( storage.Text.IsAssigned() )
			Text = storage.Text.Get();

		System.IDisposable disposable = storage as System.IDisposable;
		if( disposable != null )
			disposable.Dispose();
	}

	base.VCL_PopulateFromStorage();
}

/// <summary>
/// Font wrapper, replaced by the setter and by _VCL_InitializeDefaults.
/// </summary>
private SignalLab.GPFont __m_VCL_Font;	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Description( 
	"Specifies the font of the label." ) ]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	public Ixvotix.SignalLab.GPFont Font
	{
		get
		{
			return __m_VCL_Font;
		}
	
		set
		{
			Remove_VCL_Child( __m_VCL_Font);
			__m_VCL_Font = new Ixvotix.SignalLab.GPFont( this, "Font", value );
		}
	}
	
	[System.ComponentModel.Description( 
	"Specifies the text of the label." ) ]
	[System.ComponentModel.Browsable( true )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ) )]
	[System.ComponentModel.DefaultValue( "" )]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	public string Text
	{
		get
		{
			string text;
			// Buffer first, then native; with neither, the label reads as an empty string,
			// matching the DefaultValue.
			if( __VCL_TMP_Storage__ != null )
				text = __VCL_TMP_Storage__.Text.Get();
			else
			if( Get_Own_Handle() != 0 )
			{
				text = Vcl.Native.Access.VCL_GetStringProperty( Get_VCL_Handle(), "Text" );
			}
			else
				text = "";
			return text;
		}
	
		set
		{
			// Setting Text before any handle exists creates the buffer and keeps the value there.
			// Once a handle exists and VCL_PopulateFromStorage has cleared the buffer, later sets
			// call VCL_SetStringProperty directly.
			if(( Get_Own_Handle() == 0) && ( __VCL_TMP_Storage__ == null ))
			{
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			}

			if( __VCL_TMP_Storage__ != null )
				__VCL_TMP_Storage__.Text.Set( value );
			else
			{
				Vcl.Native.Access.VCL_SetStringProperty( Get_VCL_Handle(), "Text", value );
			}
		}
	}
	
/// <summary>
/// Discards any buffered Text without writing it to the native object, then clears the Font
/// wrapper's storage and the base layer's storage.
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
	__m_VCL_Font.VCL_DestroyIntStorge();
	base.VCL_DestroyIntStorge();
}

/// <summary>
/// Skipped while m_InUpdate is non-zero. Otherwise it opens the native instance and rebuilds Font,
/// and unless FromAddRange is set, VCL_DestroyIntStorge then drops the buffered Text.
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
/// Calls _LoagVCLLibrary_, opens a TVLDrawTextLayer unless Opened is true, and rebuilds Font. It
/// then runs the base initialization with Opened true.
/// </summary>
protected new void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
{
	Ixvotix.VideoLab.Native.TVLDrawTextLayer._LoagVCLLibrary_();
	if( !Opened )
		OpenVcl( "TVLDrawTextLayer", FormInitSection, !( !m_FromDesignMode && m_InUpdate != 0 ) );
	Remove_VCL_Child( __m_VCL_Font);
	__m_VCL_Font = new SignalLab.GPFont( this, "Font");
	base._VCL_InitializeDefaults( FormInitSection, true);
}
	
/// <summary>
/// Opened is true, so Font is rebuilt but no native instance is opened by this constructor.
/// </summary>
public DrawTextLayer( System.ComponentModel.IComponent root, bool FormInitSection, bool unused ) : base( root, FormInitSection, false )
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
/// Opens a native instance while m_InUpdate is raised by one around the call.
/// </summary>
public DrawTextLayer( System.ComponentModel.IComponent root, bool FormInitSection ) : base( root, FormInitSection, false )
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
/// Leaves m_InUpdate unchanged, unlike the root and container constructors.
/// </summary>
public DrawTextLayer( bool FormInitSection ) : base( FormInitSection )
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

public DrawTextLayer( System.ComponentModel.IComponent root ) : base( root )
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

public DrawTextLayer( int unused ) : base( 100 )
{
	bool initialized = false;
	try
	{
		// Opened is true: Font is rebuilt but OpenVcl is not called.
		_VCL_InitializeDefaults( false, true );
		initialized = true;
	}
	finally
	{
		if( !initialized )
			base.Dispose( true );
	}
}

public DrawTextLayer() : base( 100 )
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
	// Does nothing once the layer is marked disposed. Otherwise it disposes the buffer, if it
	// implements IDisposable, and the Font wrapper.
	if( m_IsDisposed )
		return;

	if( __VCL_TMP_Storage__ != null )
	{
		System.IDisposable disposable = __VCL_TMP_Storage__ as System.IDisposable;
		if( disposable != null )
			disposable.Dispose();
	}

	{
		System.IDisposable disposable = __m_VCL_Font ;
		if( disposable != null )
			disposable.Dispose();
	}
}

protected override void Dispose( bool disposing )
{
	// base.Dispose(true) sits in finally, so the base layer is disposed even if member disposal
	// throws.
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
