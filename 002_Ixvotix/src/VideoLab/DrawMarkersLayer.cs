/*
 * Wraps a native TVLDrawMarkersLayer with two local properties: a DrawMarkers child collection
 * bound to the native "Markers" property, and a CoordinateMode value. CoordinateMode sits in a
 * private buffer while there is no native handle. It is pushed to the native integer property once
 * VCL_PopulateFromStorage runs with a handle. Constructors route through _VCL_InitializeDefaults,
 * which opens the native object when needed and rebuilds Markers. Disposal releases the buffer and
 * Markers before the base.
 */
using System;
using Vcl;
using Ixvotix.VideoLab;

namespace Ixvotix.VideoLab
{	
[System.ComponentModel.ToolboxItem(false)]
[System.ComponentModel.TypeConverter(typeof(Vcl.VCLCopmonentConverter))]
[System.ComponentModel.Description("Layer drawing markers.")]
public class DrawMarkersLayer : DrawBasicMarkersLayer
{
/// <summary>
/// Base disposal sits in finally, so it runs even if releasing the buffer or Markers throws.
/// </summary>
protected override void Dispose( bool disposing )
{
	if( disposing )
	{
		try
		{
			ReleaseOwnedObjects();
		}
		finally
		{
			base.Dispose( true );
		}
	}

	else
		base.Dispose( false );
			
}
	
	
private class __T_VCL_TMP_STORAGE__
{
	/// <summary>
	/// The single buffered value, held as the enum and converted to and from the native integer
	/// property.
	/// </summary>
	public Vcl.VclTmpStorage<Ixvotix.SignalLab.CoordinateMode> CoordinateMode;
};
	
private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__ = null;

public override bool Get_Has_Storage()
{
	return __VCL_TMP_Storage__ != null;
}

public override void VCL_PopulateStorage( bool InvalidateHandle )
{
	// Leaves an existing buffer as is; with a handle, the native integer is cast to CoordinateMode
	// for the snapshot.
	if( __VCL_TMP_Storage__ == null )
	{
		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( Get_Own_Handle() != 0 )
		{
			__VCL_TMP_Storage__.CoordinateMode.Set( (Ixvotix.SignalLab.CoordinateMode)Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "CoordinateMode" ) );
		}
	}
	base.VCL_PopulateStorage( InvalidateHandle );
}

public override void VCL_PopulateFromStorage()
{
	if( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
	{
		// Detaching first makes the CoordinateMode setter below write the native property instead
		// of the buffer; an unassigned value is not sent, so the native side keeps its own.
		__T_VCL_TMP_STORAGE__ tmpStorage = __VCL_TMP_Storage__;
		__VCL_TMP_Storage__ = null;

			if( tmpStorage.CoordinateMode.IsAssigned() )
				CoordinateMode = tmpStorage.CoordinateMode.Get();

		if( tmpStorage is System.IDisposable )
			((System.IDisposable)tmpStorage).Dispose();
				
	}
	
	base.VCL_PopulateFromStorage();
}


#region Local Properties

DrawMarkers __m_VCL_Markers;

/// <summary>
/// Serialised by content, so the designer writes the collection's items rather than assigning a new
/// object; the setter detaches the current collection and builds a new DrawMarkers from value.
/// </summary>
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)]
[System.ComponentModel.Description("Collection of markers to be drawn on the layer.")]
public DrawMarkers Markers
{ 
	get
	{
		return __m_VCL_Markers;
	}
	
	set
	{
		Remove_VCL_Child( __m_VCL_Markers );
		__m_VCL_Markers = new Ixvotix.VideoLab.DrawMarkers( this, "Markers", value );
	}
	
}

[System.ComponentModel.Browsable(true)] 
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.DefaultValue(Ixvotix.SignalLab.CoordinateMode.Normalized)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.Description("Specifies the coordinate mode.")]
public Ixvotix.SignalLab.CoordinateMode CoordinateMode
{
	get
	{
		// Lookup order is buffer, then native handle, then Normalized, which matches the
		// DefaultValue attribute.
		if( __VCL_TMP_Storage__ != null )
			return __VCL_TMP_Storage__.CoordinateMode.Get();
			
		else if( Get_Own_Handle() != 0 )
			return (Ixvotix.SignalLab.CoordinateMode)Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "CoordinateMode" );
			
		return Ixvotix.SignalLab.CoordinateMode.Normalized;
	}
	set
	{
		// Creates the buffer only when there is no handle, so a value set before the native object
		// exists is kept for VCL_PopulateFromStorage; the enum reaches native code as its int
		// value.
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				
		if( __VCL_TMP_Storage__ != null )
			__VCL_TMP_Storage__.CoordinateMode.Set( value );
			
		else
			Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "CoordinateMode", (int)value );
	}
}

#endregion Local Properties

public override void VCL_DestroyIntStorge()
{
	// Clears this layer's buffer, then the Markers collection's, then the base's; Markers exists
	// because every constructor builds it in _VCL_InitializeDefaults.
	if( __VCL_TMP_Storage__ != null )
	{
		
		if( __VCL_TMP_Storage__ is System.IDisposable )
			((System.IDisposable)__VCL_TMP_Storage__).Dispose();
	
	   __VCL_TMP_Storage__ = null;
	}
	
	__m_VCL_Markers.VCL_DestroyIntStorge();
	base.VCL_DestroyIntStorge();
}

public override void MakeVCLInstance( bool FromAddRange )
{
	// Only acts outside an update. Opened false forces OpenVcl, and storage is dropped unless the
	// call comes from AddRange.
	if( m_InUpdate == 0 )
	{
		_VCL_InitializeDefaults( false, false );
		if( !FromAddRange )
			VCL_DestroyIntStorge();
	}
}	

	
protected void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
{
	Ixvotix.VideoLab.Native.TVLDrawMarkersLayer._LoagVCLLibrary_();
	// Final argument is true in design mode or when m_InUpdate is 0; the constructors that raise
	// m_InUpdate outside design mode pass false.
	if( !Opened )
		OpenVcl( "TVLDrawMarkersLayer", FormInitSection, !( !m_FromDesignMode && m_InUpdate != 0 ) );
		
	Remove_VCL_Child( __m_VCL_Markers );
	__m_VCL_Markers = new Ixvotix.VideoLab.DrawMarkers( this, "Markers" );

	base._VCL_InitializeDefaults( FormInitSection, true );
}	
	
// Constructors/Destructors
public DrawMarkersLayer( System.ComponentModel.IComponent root, bool FormInitSection, bool dummy ) : base( root, FormInitSection, false ) 
{
try
{

	// m_InUpdate is raised around initialisation and lowered afterwards; with Opened true this
	// overload skips OpenVcl.
	++m_InUpdate;
	_VCL_InitializeDefaults( root != null, true );
	--m_InUpdate;
}
catch
{
	base.Dispose( true );

	throw;
}
}

public DrawMarkersLayer( System.ComponentModel.IComponent root, bool FormInitSection ) : base( root, FormInitSection, false ) 
{
try
{

	++m_InUpdate;
	_VCL_InitializeDefaults( root != null, false );
	--m_InUpdate;
}
catch
{
	base.Dispose( true );

	throw;
}
}

public DrawMarkersLayer( bool FormInitSection ) : base( FormInitSection ) 
{
try
{

	_VCL_InitializeDefaults( FormInitSection, false );
}
catch
{
	base.Dispose( true );

	throw;
}
}

public DrawMarkersLayer( System.ComponentModel.IComponent root ) : base( root ) 
{
try
{

	++m_InUpdate;
	_VCL_InitializeDefaults( root != null, false );
	--m_InUpdate;
}
catch
{
	base.Dispose( true );

	throw;
}
}

public DrawMarkersLayer( int dummy ) : base( 100 ) 
{
try
{

	_VCL_InitializeDefaults( false, true );
}
catch
{
	base.Dispose( true );

	throw;
}
}

public DrawMarkersLayer() : base( 100 ) 
{
try
{

	_VCL_InitializeDefaults( false, false );
}
catch
{
	base.Dispose( true );

	throw;
}
}

private void ReleaseOwnedObjects()
{
	// Returns early once m_IsDisposed is set; Markers is disposed only if it was created.
	if(  m_IsDisposed  )
		return;
	

		if( __VCL_TMP_Storage__ != null )
		{
			
			if( __VCL_TMP_Storage__ is System.IDisposable )
				((System.IDisposable)__VCL_TMP_Storage__).Dispose();
		
		}
		
		if( __m_VCL_Markers != null )
			__m_VCL_Markers.Dispose();

		
}
}

}
