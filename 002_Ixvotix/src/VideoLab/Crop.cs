/*
 * Wraps a native TVLCrop object as a designer component whose one local property, Region, is a
 * CropRectRegion child bound to the native "Region" property. Every constructor runs
 * _VCL_InitializeDefaults. That call loads the native library, opens the native object unless told
 * it is already open, rebuilds the Region child and then defers to the base initialisation.
 * Disposal releases Region before the base.
 */
using Vcl;
using Ixvotix.VideoLab;

namespace Ixvotix.VideoLab
{
[System.Drawing.ToolboxBitmap(typeof(Ixvotix.VideoLab.Crop))]
[System.ComponentModel.Designer(typeof(Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner))]	
[System.ComponentModel.ToolboxItem(true)]
[System.ComponentModel.Description("Crops the video.")]
[System.ComponentModel.TypeConverter(typeof(Vcl.VCLCopmonentConverter))]
public class Crop : CommonFilter
{
/// <summary>
/// Owned objects are released inside try, so base.Dispose(true) in finally still runs when
/// releasing Region throws; the finalizer path skips them.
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
	
	
#region Local Properties

CropRectRegion __m_VCL_Region;

[System.ComponentModel.Browsable(true)]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.Description("Crop region size and location.")]
public CropRectRegion Region
{ 
	get
	{
		return __m_VCL_Region;
	}
	
	set
	{
		// The setter never keeps the caller's object: it detaches the current child and builds a
		// fresh CropRectRegion for this component, seeded from value's Left and Top.
		Remove_VCL_Child( __m_VCL_Region );
		__m_VCL_Region = new Ixvotix.VideoLab.CropRectRegion( this, "Region", value );
	}
	
}

#endregion Local Properties

public override void VCL_DestroyIntStorge()
{
	// Region's storage is dropped before the base's; this relies on Region existing, which every
	// constructor sets up through _VCL_InitializeDefaults.
	__m_VCL_Region.VCL_DestroyIntStorge();
	base.VCL_DestroyIntStorge();
}

public override void MakeVCLInstance( bool FromAddRange )
{
	// Does nothing while m_InUpdate is non-zero, as during the constructors that raise it.
	// Otherwise it initialises with Opened false so OpenVcl runs, and drops temporary storage
	// unless the call came from AddRange.
	if( m_InUpdate == 0 )
	{
		_VCL_InitializeDefaults( false, false );
		if( !FromAddRange )
			VCL_DestroyIntStorge();
	}
}	

	
protected void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
{
	Ixvotix.VideoLab.Native.TVLCrop._LoagVCLLibrary_();
	if( !Opened )
		OpenVcl( "TVLCrop", FormInitSection, !( !m_FromDesignMode && m_InUpdate != 0 ) );
		
	Remove_VCL_Child( __m_VCL_Region );
	__m_VCL_Region = new Ixvotix.VideoLab.CropRectRegion( this, "Region" );

	base._VCL_InitializeDefaults( FormInitSection, true );
}	
	
// Constructors/Destructors
public Crop( System.ComponentModel.IComponent root, bool FormInitSection, bool dummy ) : base( root, FormInitSection, false ) 
{
try
{

	// Raising m_InUpdate around initialisation changes OpenVcl's last argument; this overload
	// passes Opened true, so OpenVcl is skipped entirely.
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

public Crop( System.ComponentModel.IComponent root, bool FormInitSection ) : base( root, FormInitSection, false ) 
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

public Crop( bool FormInitSection ) : base( FormInitSection ) 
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

public Crop( System.ComponentModel.IContainer container ) : base( container ) 
{
try
{

	++m_InUpdate;
	_VCL_InitializeDefaults( container != null, false );
	--m_InUpdate;
}
catch
{
	base.Dispose( true );

	throw;
}
}

public Crop( System.ComponentModel.IComponent root ) : base( root ) 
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

public Crop( int dummy ) : base( 100 ) 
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

public Crop() : base( 100 ) 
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
	if(  m_IsDisposed  )
		return;
	

		if( __m_VCL_Region != null )
			__m_VCL_Region.Dispose();

		
}
}

}
