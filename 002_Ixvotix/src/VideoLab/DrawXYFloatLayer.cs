/*
 * Wraps a native TVLDrawXYFloatLayer that exposes one OpenWire sink pin, InputPin, for X,Y
 * floating point data, and adds no other local state. _VCL_InitializeDefaults loads the native
 * library, opens the native object unless already open, creates and registers the pin, then runs
 * the base initialisation. _VCL_RegisterPins and _VCL_UnRegisterPins register or delete the pin
 * ahead of the base pins. Disposal reports the pin deleted before disposing it.
 */
using System;
using Vcl;
using Ixvotix.VideoLab;

namespace Ixvotix.VideoLab
{	
[System.ComponentModel.ToolboxItem(false)]
[System.ComponentModel.Description("Layer drawing X,Y points.")]
[System.ComponentModel.TypeConverter(typeof(Vcl.VCLCopmonentConverter))]
public class DrawXYFloatLayer : DrawBasicMarkersLayer
{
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
	
	
#region "OpenWire Pins"
private  OpenWire.Proxy.SinkPin	__m_VCL_InputPin;
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Category("OpenWire")] 
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.Description("The X,Y floating point data Input Pin of the layer.")]
public OpenWire.Proxy.SinkPin InputPin
{
	get
	{
		return __m_VCL_InputPin;
	}
	set
	{
		// Assigning builds a new SinkPin for this layer from value and registers it at once.
		__m_VCL_InputPin = new OpenWire.Proxy.SinkPin( this, "InputPin", value );
		OpenWire.Proxy.Pin.OWPinRegister( InputPin );
	}
}

public override void	_VCL_RegisterPins()
{
	// This pin is registered before the base's pins, and _VCL_UnRegisterPins likewise deletes it
	// before them.
	OpenWire.Proxy.Pin.OWPinRegister( InputPin );
	
	base._VCL_RegisterPins();
}

public override void	_VCL_UnRegisterPins()
{
	OpenWire.Proxy.Pin.OWPinDeleted( InputPin );
	
	base._VCL_UnRegisterPins();
}
#endregion OpenWire Pins

public override void VCL_DestroyIntStorge()
{
	// The layer has no buffered state of its own, so only the base storage is dropped.
	base.VCL_DestroyIntStorge();
}

public override void MakeVCLInstance( bool FromAddRange )
{
	if( m_InUpdate == 0 )
	{
		_VCL_InitializeDefaults( false, false );
		if( !FromAddRange )
			VCL_DestroyIntStorge();
	}
}	

	
protected void _VCL_InitializeDefaults( bool FormInitSection, bool Opened )
{
	Ixvotix.VideoLab.Native.TVLDrawXYFloatLayer._LoagVCLLibrary_();
	if( !Opened )
		OpenVcl( "TVLDrawXYFloatLayer", FormInitSection, !( !m_FromDesignMode && m_InUpdate != 0 ) );
		


	// The pin is recreated on every initialisation, including the one from MakeVCLInstance, and
	// registered right away.
	__m_VCL_InputPin = new OpenWire.Proxy.SinkPin( this, "InputPin" );
	OpenWire.Proxy.Pin.OWPinRegister( InputPin );

	base._VCL_InitializeDefaults( FormInitSection, true );
}	
	
// Constructors/Destructors
public DrawXYFloatLayer( System.ComponentModel.IComponent root, bool FormInitSection, bool dummy ) : base( root, FormInitSection, false ) 
{
try
{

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

public DrawXYFloatLayer( System.ComponentModel.IComponent root, bool FormInitSection ) : base( root, FormInitSection, false ) 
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

public DrawXYFloatLayer( bool FormInitSection ) : base( FormInitSection ) 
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

public DrawXYFloatLayer( System.ComponentModel.IComponent root ) : base( root ) 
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

public DrawXYFloatLayer( int dummy ) : base( 100 ) 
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

public DrawXYFloatLayer() : base( 100 ) 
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
	
		// The pin is reported deleted to OpenWire before it is disposed; none of this runs once
		// m_IsDisposed is set.
		OpenWire.Proxy.Pin.OWPinDeleted( InputPin );
	
		if( __m_VCL_InputPin is System.IDisposable )
			((System.IDisposable)__m_VCL_InputPin).Dispose();

		
}
}

}
