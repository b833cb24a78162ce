/*
 * Holds the Left and Top of a crop rectangle, reading and writing them on the native object when a
 * handle exists and buffering them in a private storage object when not. VCL_PopulateStorage
 * snapshots native values into the buffer, and VCL_PopulateFromStorage pushes buffered values to
 * the native object once a handle exists. VCL_DestroyIntStorge discards the buffer. The
 * constructors create a buffer when their container has one and can copy Left and Top from another
 * region.
 */
using System;
using Vcl;
using Ixvotix.VideoLab;

namespace Ixvotix.VideoLab
{	
[System.ComponentModel.ToolboxItem(false)]
[System.ComponentModel.Description("Crop rectangle parameters class.")]
public class CropRectRegion : Size
{
public override void VCL_DestroyIntStorge()
{
	// Dropping the buffer makes Left and Top read and write the native object again, or read 0
	// when there is no handle.
	if( __VCL_TMP_Storage__ != null )
	{
		
		if( __VCL_TMP_Storage__ is System.IDisposable )
			((System.IDisposable)__VCL_TMP_Storage__).Dispose();
	
	   __VCL_TMP_Storage__ = null;
	}
	
	base.VCL_DestroyIntStorge();
}


/// <summary>
/// Buffer for values set while no native handle exists; IsAssigned on each field lets copies skip
/// values that were never set.
/// </summary>
private class __T_VCL_TMP_STORAGE__
{
	public Vcl.VclTmpStorage<int> Left;
	public Vcl.VclTmpStorage<int> Top;
};
	
private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__ = null;

public override bool Get_Has_Storage()
{
	return __VCL_TMP_Storage__ != null;
}

public override void VCL_PopulateStorage( bool InvalidateHandle )
{
	// An existing buffer is kept unchanged, so a second call does not overwrite values buffered
	// earlier; native values are read only when a handle exists.
	if( __VCL_TMP_Storage__ == null )
	{
		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( Get_Own_Handle() != 0 )
		{
			__VCL_TMP_Storage__.Left.Set( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Left" ) );
			__VCL_TMP_Storage__.Top.Set( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Top" ) );
		}
	}
	base.VCL_PopulateStorage( InvalidateHandle );
}

public override void VCL_PopulateFromStorage()
{
	if( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
	{
		// The buffer is detached before assigning, so the Left and Top setters below see no buffer
		// and write straight to the native handle. Example: Left set to 10 with no handle lands in
		// the buffer; once a handle exists, this call sends 10 to the native Left.
		__T_VCL_TMP_STORAGE__ tmpStorage = __VCL_TMP_Storage__;
		__VCL_TMP_Storage__ = null;

			if( tmpStorage.Left.IsAssigned() ) 
				Left = tmpStorage.Left.Get();
			if( tmpStorage.Top.IsAssigned() ) 
				Top = tmpStorage.Top.Get();

		if( tmpStorage is System.IDisposable )
			((System.IDisposable)tmpStorage).Dispose();
				
	}
	
	base.VCL_PopulateFromStorage();
}


#region Local Properties

[System.ComponentModel.Browsable(true)]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.DefaultValue(0)] 
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.Description("Specifies the Left position of the crop.")]
public int Left
{ 
	get
	{
		// The buffer wins over the native object; with neither, the result is 0, matching the
		// DefaultValue attribute.
		if( __VCL_TMP_Storage__ != null )
			return __VCL_TMP_Storage__.Left.Get();

		if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Left" );

		return 0;
	}
	
	set
	{
		// With no handle a buffer is created on demand, so a Left set before the native object
		// exists is kept; with a handle and no buffer the value goes straight to the native
		// property.
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				
		if( __VCL_TMP_Storage__ != null )
			__VCL_TMP_Storage__.Left.Set( value );
			
		else
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "Left", value );
	}
	
}

[System.ComponentModel.Browsable(true)]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.DefaultValue(0)] 
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.Description("Specifies the Top position of the crop.")]
public int Top
{ 
	get
	{
		if( __VCL_TMP_Storage__ != null )
			return __VCL_TMP_Storage__.Top.Get();

		if( Get_Own_Handle() != 0 )
				return Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Top" );

		return 0;
	}
	
	set
	{
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
				
		if( __VCL_TMP_Storage__ != null )
			__VCL_TMP_Storage__.Top.Set( value );
			
		else
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "Top", value );
	}
	
}

#endregion Local Properties
	
// Constructors/Destructors
	
public CropRectRegion( int handle ) : base( handle ) {}
	
public CropRectRegion( Vcl.IVclContainer container, int handle, CropRectRegion other ) : base( container, handle, other  ) 
{
try
{

	// The buffer is created before copying, so the Left and Top assignments below land in it when
	// the container is buffering.
	if( container.Get_Has_Storage() )
		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();		
		
	if( other == null )
		return;

	// Only values actually assigned in the other region's buffer are copied; a buffered region is
	// not read through its native handle here.
	if( other.__VCL_TMP_Storage__ != null )
	{
			if( other.__VCL_TMP_Storage__.Left.IsAssigned() )
				Left = other.__VCL_TMP_Storage__.Left.Get();
			if( other.__VCL_TMP_Storage__.Top.IsAssigned() )
				Top = other.__VCL_TMP_Storage__.Top.Get();
		return;
	}
		
	// A region with neither buffer nor handle has nothing to copy; otherwise its getters read the
	// native values.
	if( !other.Get_Has_Storage() && ( other.Get_Own_Handle() == 0 ) )
		return;

	Left = other.Left;
	Top = other.Top;
}
catch
{
	base.Dispose( true );

	throw;
}
}
public CropRectRegion( Vcl.IVclContainer container, int handle ) : base( container, handle ) 
{
try
{

	if( !container.Get_Has_Storage() )
		return;
		
	__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();		
}
catch
{
	base.Dispose( true );

	throw;
}
}
/// <summary>
/// Same copy rules as the handle-based overload, but the base is bound by property name, as Crop
/// does with "Region".
/// </summary>
public CropRectRegion( Vcl.IVclContainer container, string property_name, CropRectRegion other ) : base( container, property_name, other  ) 
{
try
{

	if( container.Get_Has_Storage() )
		__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();		
		
	if( other == null )
		return;

	if( other.__VCL_TMP_Storage__ != null )
	{
			if( other.__VCL_TMP_Storage__.Left.IsAssigned() )
				Left = other.__VCL_TMP_Storage__.Left.Get();
			if( other.__VCL_TMP_Storage__.Top.IsAssigned() )
				Top = other.__VCL_TMP_Storage__.Top.Get();
		return;
	}
		
	if( !other.Get_Has_Storage() && ( other.Get_Own_Handle() == 0 ) )
		return;

	Left = other.Left;
	Top = other.Top;
}
catch
{
	base.Dispose( true );

	throw;
}
}

public CropRectRegion( Vcl.IVclContainer container, string property_name ) : base( container, property_name ) 
{
try
{

	if( !container.Get_Has_Storage() )
		return;
		
	__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();		
}
catch
{
	base.Dispose( true );

	throw;
}
}

public CropRectRegion( Vcl.IVclContainer container ) : base( container ) 
{
try
{

	if( !container.Get_Has_Storage() )
		return;
		
	__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();		
}
catch
{
	base.Dispose( true );

	throw;
}
}

public CropRectRegion() 
{
try
{

	// With no container to ask, the buffer is created unconditionally and Left and Top start out
	// buffered.
	__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();		
}
catch
{
	base.Dispose( true );

	throw;
}
}

private void ReleaseOwnedObjects()
{
	// Returns early once m_IsDisposed is set, so a repeated Dispose does not touch the buffer
	// again.
	if(  m_IsDisposed  )
		return;
	

		if( __VCL_TMP_Storage__ != null )
		{
			
			if( __VCL_TMP_Storage__ is System.IDisposable )
				((System.IDisposable)__VCL_TMP_Storage__).Dispose();
		
		}
		   
		
}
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
}

}
