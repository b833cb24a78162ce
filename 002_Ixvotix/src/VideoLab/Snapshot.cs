/*
 * Wraps a native snapshot filter as a designer component with one boolean property,
 * PreserveFrameRate, and one sink pin, SnapshotPin. While Get_Own_Handle() is 0, writes to the
 * property go into a temporary storage object. VCL_PopulateStorage and VCL_PopulateFromStorage
 * move the value between that storage and the native integer property. The pin is created and
 * registered in _VCL_InitializeDefaults. It is registered or deleted again through the pin
 * overrides, and deleted and disposed on release. TakeSnapshot passes the handle straight to the
 * native call.
 */
#pragma warning disable 1591

namespace Ixvotix
{
namespace VideoLab
{
[System.ComponentModel.Designer(typeof( Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner ))]
[System.ComponentModel.ToolboxItem( true )]
[System.Drawing.ToolboxBitmap( typeof( Ixvotix.VideoLab.Snapshot ))]
[System.ComponentModel.Description( "Takes a snapshot frame." )]
[System.ComponentModel.TypeConverter( typeof( Vcl.VCLCopmonentConverter ))]
public class Snapshot : Ixvotix.VideoLab.CommonFilter
{
	/// <summary>
	/// Holds a pending PreserveFrameRate while no native handle exists; write-back applies it only
	/// if it was assigned.
	/// </summary>
	private class __T_VCL_TMP_STORAGE__
	{
		public Vcl.VclTmpStorage<bool> PreserveFrameRate;
	}
	
	private __T_VCL_TMP_STORAGE__	__VCL_TMP_Storage__;
	
	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	public override bool Get_Has_Storage()
	{
		return __VCL_TMP_Storage__ != null;
	}
	
	public override void VCL_PopulateStorage( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool InvalidateHandle )
	{
		if ( __VCL_TMP_Storage__ == null )
		{
			__T_VCL_TMP_STORAGE__ LocalTemp = new __T_VCL_TMP_STORAGE__();
			
			if ( Get_Own_Handle() != 0 )
			{
				// Read through the getter while the field is still null, so the value comes from
				// the native property and not from the empty new storage.
				LocalTemp.PreserveFrameRate.Set( PreserveFrameRate );
			}
			
			__VCL_TMP_Storage__ = LocalTemp;
		}
		
		base.VCL_PopulateStorage( InvalidateHandle );
	}
	
	public override void VCL_PopulateFromStorage()
	{
		if ( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
		{
			__T_VCL_TMP_STORAGE__ LocalTemp = __VCL_TMP_Storage__;
			// Cleared first so the setter below reaches the native property instead of writing
			// back into storage.
			__VCL_TMP_Storage__ = null;
			
			if ( LocalTemp.PreserveFrameRate.IsAssigned() ) PreserveFrameRate = LocalTemp.PreserveFrameRate.Get();
		}
		
		base.VCL_PopulateFromStorage();
	}
	
	private OpenWire.Proxy.SinkPin __m_VCL_SnapshotPin;

	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.Category( "OpenWire" )]
	[System.ComponentModel.Description( "Take Snapshot Clock Input Pin." )]
	public OpenWire.Proxy.SinkPin SnapshotPin
	{
		get { return __m_VCL_SnapshotPin; }
		// Builds a new SinkPin named SnapshotPin from value and registers it through the property
		// getter, which by then returns the new pin.
		set 
		{
			__m_VCL_SnapshotPin = new OpenWire.Proxy.SinkPin( this, "SnapshotPin", value);
			OpenWire.Proxy.Pin.OWPinRegister( SnapshotPin );
		}
	}

	[System.ComponentModel.DefaultValue( false )]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
	[System.ComponentModel.Description( "Preserve the output frame rate." )]
	public bool PreserveFrameRate
	{
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
		get
		{
			bool retValue;
			if ( __VCL_TMP_Storage__ != null )
			{
				retValue = __VCL_TMP_Storage__.PreserveFrameRate.Get();
			} 
			else if ( Get_Own_Handle() != 0 )
			{
				retValue = Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "PreserveFrameRate" ) != 0;
			} else
				retValue = false;
			
			return retValue;
		}
		
		[param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
		set
		{
			if ( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			
			if ( __VCL_TMP_Storage__ != null )
			{
				__VCL_TMP_Storage__.PreserveFrameRate.Set( value );
			} else
				Vcl.Native.Access.VCL_SetIntegerProperty( Get_VCL_Handle(), "PreserveFrameRate", value ? 1 : 0 );
		}
	}

	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	public bool TakeSnapshot()
	{
		// Uses Get_Own_Handle() as it is; if no native object has been opened, the native call
		// receives 0.
		return Ixvotix.VideoLab.Native.TVLSnapshot.TakeSnapshot( Get_Own_Handle() );
	}

	public override void _VCL_RegisterPins()
	{
		// The pin is registered before the base class registers its own; _VCL_UnRegisterPins
		// follows the same order, deleting it before the base call.
		OpenWire.Proxy.Pin.OWPinRegister( SnapshotPin );	
		base._VCL_RegisterPins();
	}
	
	public override void _VCL_UnRegisterPins()
	{
		OpenWire.Proxy.Pin.OWPinDeleted( SnapshotPin );	
		base._VCL_UnRegisterPins();
	}
	
	public override void VCL_DestroyIntStorge()
	{
		if ( __VCL_TMP_Storage__ != null )
		{
			__VCL_TMP_Storage__ = null;
		}
		
		base.VCL_DestroyIntStorge();
	}
	
	public override void MakeVCLInstance( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FromAddRange )
	{
		// Acts only when m_InUpdate is 0; it reopens the native object and rebuilds the pin, then
		// discards any stored PreserveFrameRate unless called from AddRange.
		if ( m_InUpdate == 0 )
		{
			_VCL_InitializeDefaults( false, false );
			if( !FromAddRange )
				VCL_DestroyIntStorge();
		}
	}
	
	protected void _VCL_InitializeDefaults( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool Opened )
	{
		Ixvotix.VideoLab.Native.TVLSnapshot._LoagVCLLibrary_();
		if ( !Opened )
			base.OpenVcl( "TVLSnapshot", FormInitSection, !( !m_FromDesignMode && ( m_InUpdate != 0 ) ) );
		
		// A fresh pin is created and registered on each run, including runs started by
		// MakeVCLInstance.
		__m_VCL_SnapshotPin = new OpenWire.Proxy.SinkPin( this, "SnapshotPin" );
		OpenWire.Proxy.Pin.OWPinRegister( SnapshotPin );
		
		base._VCL_InitializeDefaults( FormInitSection, true );
	}

	/// <summary>
	/// Passes true as Opened, so OpenVcl is skipped; a failure disposes through the base class
	/// directly and rethrows.
	/// </summary>
	public Snapshot( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool dummy ) : base( root, FormInitSection, false )
	{
		try
		{
			++m_InUpdate;
			_VCL_InitializeDefaults( root != null, true  );
			--m_InUpdate;
		} catch
		{
			base.Dispose(true);
			throw;
		}
	}
	
	public Snapshot( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base(  root, FormInitSection, false )
	{
		try
		{
			++m_InUpdate;
			_VCL_InitializeDefaults( root != null, false  );
			--m_InUpdate;
		} catch
		{
			base.Dispose(true);
			throw;
		}
	}
	
	public Snapshot( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base( FormInitSection )
	{
		try
		{
			_VCL_InitializeDefaults( FormInitSection, false  );
		} catch
		{
			base.Dispose(true);
			throw;
		}
	}
	
	public Snapshot( System.ComponentModel.IContainer container ) : base( container )
	{
		try
		{
			++m_InUpdate;
			_VCL_InitializeDefaults( container != null, false  );
			--m_InUpdate;
		} catch
		{
			base.Dispose(true);
			throw;
		}
	}
	
	public Snapshot( System.ComponentModel.IComponent root ) : base( root )
	{
		try
		{
			++m_InUpdate;
			_VCL_InitializeDefaults( root != null, false  );
			--m_InUpdate;
		} catch
		{
			base.Dispose(true);
			throw;
		}
	}
	
	public Snapshot( int dummy ) : base( 100 )
	{
		try
		{
			_VCL_InitializeDefaults( false, true  );
		} catch
		{
			base.Dispose(true);
			throw;
		}
	}
	
	public Snapshot() : base( 100 )
	{
		try
		{
			_VCL_InitializeDefaults( false, false  );
		} catch
		{
			base.Dispose(true);
			throw;
		}
	}
	
	private void ReleaseOwnedMembers()
	{
		if ( m_IsDisposed )
			return;
		
		// The pin is deleted from registration before disposal; the as cast yields null when the
		// field is null or the pin is not IDisposable, and then Dispose is skipped.
		OpenWire.Proxy.Pin.OWPinDeleted( SnapshotPin );	
		System.IDisposable disposablePin = __m_VCL_SnapshotPin as System.IDisposable;
		if ( disposablePin != null )
			disposablePin.Dispose();
	}

	protected override void Dispose( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool Disposing)
	{
		// Owned members are released first, and base.Dispose(true) sits in finally so it still
		// runs if that release throws.
		if ( Disposing )
			try 
			{
				ReleaseOwnedMembers();
			}
			finally 
			{
				base.Dispose( true );
			}
		else
			base.Dispose( false );
	}
}; // class Snapshot
}; // namespace VideoLab
}; // namespace Ixvotix
#pragma warning restore 1591
