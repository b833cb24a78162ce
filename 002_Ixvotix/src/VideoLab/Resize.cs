/*
 * Wraps a native resize filter object as a designer component with Width, Height and an
 * OutputRegion child. While Get_Own_Handle() returns 0, property writes go into a private
 * temporary storage object; once a handle exists, reads and writes go straight to the native
 * property by name. VCL_PopulateStorage copies live values into that storage and
 * VCL_PopulateFromStorage writes them back, so the two bracket any period without a native handle.
 * Every constructor goes through _VCL_InitializeDefaults, which loads the native library, opens
 * the native object when asked and rebuilds OutputRegion.
 */
#pragma warning disable 1591

namespace Ixvotix
{
namespace VideoLab
{
[System.ComponentModel.Description("Resizes the image.")]
[System.ComponentModel.Designer(typeof(Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner))]
[System.ComponentModel.ToolboxItem(true)]
[System.Drawing.ToolboxBitmap(typeof( Ixvotix.VideoLab.Resize))]
[System.ComponentModel.TypeConverter( typeof( Vcl.VCLCopmonentConverter ))]
public class Resize : Ixvotix.VideoLab.CommonROISizeFilter
{
	/// <summary>
	/// Holds pending Width and Height values while no native handle exists; on write-back only the
	/// slots marked assigned are applied, so an unset Height leaves the native Height alone.
	/// </summary>
	private class __T_VCL_TMP_STORAGE__
	{
		public Vcl.VclTmpStorage<uint> Width;
		public Vcl.VclTmpStorage<uint> Height;
	}
	
	/// <summary>
	/// Non-null means stored mode: the Width and Height getters read from here before trying the
	/// native handle, and Get_Has_Storage reports true.
	/// </summary>
	private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__;

	[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)]
	public override bool	Get_Has_Storage()
	{
		return __VCL_TMP_Storage__ != null;
	}
	
	public override void VCL_PopulateStorage( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool InvalidateHandle ) 
	{
		if ( __VCL_TMP_Storage__ == null )
		{
			// Values are read into a local object before it is put in the field, because the Width
			// and Height getters would otherwise read from the new, still empty storage instead of
			// the native properties.
			__T_VCL_TMP_STORAGE__ LocalTemp = new __T_VCL_TMP_STORAGE__();
			if ( Get_Own_Handle() != 0 )
			{
				LocalTemp.Width.Set( Width );
				LocalTemp.Height.Set( Height );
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
			// The field is cleared before assigning, so each setter finds no storage and writes to
			// the native property; left set, a stored Width of 320 would just be written back into
			// the storage.
			__VCL_TMP_Storage__ = null;
			if ( LocalTemp.Width.IsAssigned() ) Width = LocalTemp.Width.Get();
			if ( LocalTemp.Height.IsAssigned() ) Height = LocalTemp.Height.Get();
		}
		
		base.VCL_PopulateFromStorage();
	}

	private OutputRegion __m_VCL_OutputRegion;

	[System.ComponentModel.Description("Specifies the way size of the output will be calculated." )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	public OutputRegion OutputRegion
	{
		get { return __m_VCL_OutputRegion; }
		// Detaches the current child with Remove_VCL_Child, then builds a replacement from value
		// under the name OutputRegion; value itself is never kept in the field.
		set 
		{
			Remove_VCL_Child( __m_VCL_OutputRegion);
			__m_VCL_OutputRegion = new OutputRegion(this, "OutputRegion", value );
		}
	}

	[System.ComponentModel.DefaultValue(240)]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.Description("Desired Width of the resulting image.")]
	public uint Width
	{
		// Reads from three sources in turn: the storage if present, the native Width property if a
		// handle exists, otherwise 240, matching DefaultValue. With no handle and no earlier set,
		// Width reads 240.
		get
		{
			uint result;
			if ( __VCL_TMP_Storage__ != null )
			{
				result = __VCL_TMP_Storage__.Width.Get();
			} else if ( Get_Own_Handle() != 0 )
			{
				result = Vcl.Native.Access.VCL_GetCardinalProperty( Get_VCL_Handle(), "Width" );
			} else
				result = 240;
			return result;
		}
		
		set
		{
			// Without a handle, the first write creates storage, so setting Width to 320 before
			// the native object exists is held there and applied later by VCL_PopulateFromStorage.
			if ( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			
			if ( __VCL_TMP_Storage__ != null )
			{
				__VCL_TMP_Storage__.Width.Set( value );
			} else
				Vcl.Native.Access.VCL_SetCardinalProperty( Get_VCL_Handle(), "Width", value );
		}
	}
	
	/// <summary>
	/// Same three-source rule as Width, with 180 as the fallback; both properties share one storage
	/// object, so writing either one creates it for both.
	/// </summary>
	[System.ComponentModel.DefaultValue(180)]
	[System.ComponentModel.DesignerSerializationVisibility( System.ComponentModel.DesignerSerializationVisibility.Visible )]
	[System.ComponentModel.Editor( typeof( Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor ), typeof( System.Drawing.Design.UITypeEditor ))]
	[System.ComponentModel.Browsable(true)]
    [System.ComponentModel.Description("Desired Height of the resulting image.")]
	public uint Height
	{
		get
		{
			uint result;
			if ( __VCL_TMP_Storage__ != null )
			{
				result = __VCL_TMP_Storage__.Height.Get();
			} else if ( Get_Own_Handle() != 0 )
			{
				result = Vcl.Native.Access.VCL_GetCardinalProperty( Get_VCL_Handle(), "Height" );
			} else
				result = 180;
			return result;
		}
		
		set
		{
			if ( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
				__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
			
			if ( __VCL_TMP_Storage__ != null )
			{
				__VCL_TMP_Storage__.Height.Set( value );
			} else
				Vcl.Native.Access.VCL_SetCardinalProperty( Get_VCL_Handle(), "Height", value );
		}
	}
	
	/// <summary>
	/// Drops pending Width and Height without writing them anywhere, then passes the call to the
	/// OutputRegion child and the base class.
	/// </summary>
	public override void VCL_DestroyIntStorge()
	{
		if ( __VCL_TMP_Storage__ != null )
		{
			__VCL_TMP_Storage__ = null;
		}
		
		__m_VCL_OutputRegion.VCL_DestroyIntStorge();
		
		base.VCL_DestroyIntStorge();
	}

	public override void MakeVCLInstance( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FromAddRange )
	{
		// Acts only when no m_InUpdate bracket is open. Opened is false, so OpenVcl runs; unless
		// the call comes from AddRange, stored values are then discarded through
		// VCL_DestroyIntStorge.
		if ( m_InUpdate == 0 )
		{
			_VCL_InitializeDefaults( false, false );
			if( !FromAddRange )
				VCL_DestroyIntStorge();
		}
	}

	protected void _VCL_InitializeDefaults( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool Opened )
	{
		Ixvotix.VideoLab.Native.TVLResize._LoagVCLLibrary_();
		if ( !Opened )
			base.OpenVcl( "TVLResize", FormInitSection, !( !m_FromDesignMode && ( m_InUpdate != 0 ) ) ); 
		
		Remove_VCL_Child( __m_VCL_OutputRegion );
		__m_VCL_OutputRegion = new OutputRegion( this, "OutputRegion" );
		
		base._VCL_InitializeDefaults( FormInitSection, true );
	}

	/// <summary>
	/// Passes true as Opened, so OpenVcl is skipped; m_InUpdate is raised during initialization,
	/// which makes MakeVCLInstance return without acting if it is called meanwhile.
	/// </summary>
	public Resize( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool dummy ) : base( root, FormInitSection, false )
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
	
	public Resize( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base( root, FormInitSection, false )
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
	
	public Resize( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base( FormInitSection )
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
	
	public Resize( System.ComponentModel.IContainer container ) : base( container )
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
	
	public Resize( System.ComponentModel.IComponent root ) : base( root )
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
	
	public Resize( int dummy ) : base( 100 )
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
	
	public Resize() : base( 100 )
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
		
		if ( __m_VCL_OutputRegion != null )
			__m_VCL_OutputRegion.Dispose();
	}

	protected override void Dispose( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool Disposing)
	{
		// Owned members are released inside try so that base.Dispose(true) still runs if releasing
		// throws; with Disposing false only the base class is called.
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

}; // class Resize
}; // namespace VideoLab
}; // namespace Ixvotix
#pragma warning restore 1591
