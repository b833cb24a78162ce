/*
 * Wraps a native Wiener filter as a designer component whose only member of its own is the
 * NoiseLevels child object; the rest comes from the base matrix filter class.
 * _VCL_InitializeDefaults loads the native library, opens the native object when asked and
 * rebuilds NoiseLevels. Every constructor and MakeVCLInstance go through it. VCL_DestroyIntStorge
 * and Dispose reach NoiseLevels before the base class.
 */
#pragma warning disable 1591

namespace Ixvotix
{
namespace VideoLab
{
[System.Drawing.ToolboxBitmap(typeof(WienerFilter))]
[System.ComponentModel.Description("Performs Wiener filter over the video.")]
[System.ComponentModel.Designer(typeof(Ixvotix.Design.VideoLabAdditional.LocalComponentDesigner))]
[System.ComponentModel.ToolboxItem(true)]
[System.ComponentModel.TypeConverter(typeof(Vcl.VCLCopmonentConverter))]
public class WienerFilter : Ixvotix.VideoLab.CommonROIMatrixFilterIntermidiate
{
	private WienerNoiseLevels __m_VCL_NoiseLevels;

	[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
	[System.ComponentModel.Description("Noise levels for the Wiener filter.")]
	[System.ComponentModel.Browsable(true)]
	[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
	public WienerNoiseLevels NoiseLevels
	{
		get { return __m_VCL_NoiseLevels; }
		// Removes the current child with Remove_VCL_Child, then builds a new WienerNoiseLevels
		// from value under the name NoiseLevels; value itself is never stored.
		set
		{
			Remove_VCL_Child(__m_VCL_NoiseLevels);
			__m_VCL_NoiseLevels = new WienerNoiseLevels(this, "NoiseLevels", value);
		}
	}

	public override void VCL_DestroyIntStorge()
	{ 
		// The class has no storage of its own to clear; the call reaches the NoiseLevels child and
		// then the base class.
		__m_VCL_NoiseLevels.VCL_DestroyIntStorge();
		
		base.VCL_DestroyIntStorge();
	}
	
	public override void MakeVCLInstance( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FromAddRange )
	{
		// Acts only when m_InUpdate is 0; unless called from AddRange, it also discards temporary
		// storage after reinitializing.
		if ( m_InUpdate == 0 )
		{
			_VCL_InitializeDefaults( false, false );
			if( !FromAddRange )
				VCL_DestroyIntStorge();
		}
	}

	protected void _VCL_InitializeDefaults( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool Opened )
	{
		Ixvotix.VideoLab.Native.TVLWienerFilter._LoagVCLLibrary_();
		if ( !Opened )
			base.OpenVcl( "TVLWienerFilter", FormInitSection, !( !m_FromDesignMode && ( m_InUpdate != 0 ) ) ); 
		
		// A repeated run, such as one from MakeVCLInstance, first removes the previous child and
		// then builds a default one, so the field ends up holding a newly built NoiseLevels.
		Remove_VCL_Child( __m_VCL_NoiseLevels );
		__m_VCL_NoiseLevels = new WienerNoiseLevels( this, "NoiseLevels" );
		
		base._VCL_InitializeDefaults( FormInitSection, true );
	}

	/// <summary>
	/// Passes true as Opened, so OpenVcl is skipped; a failure disposes through the base class
	/// directly, without ReleaseOwnedMembers, and rethrows.
	/// </summary>
	public WienerFilter( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool dummy ) : base( root, FormInitSection, false )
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
	
	public WienerFilter( System.ComponentModel.IComponent root, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base( root, FormInitSection, false )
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
	
	public WienerFilter( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool FormInitSection ) : base( FormInitSection )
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
	
	public WienerFilter( System.ComponentModel.IContainer container ) : base( container )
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
	
	public WienerFilter( System.ComponentModel.IComponent root ) : base( root )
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
	
	public WienerFilter( int dummy ) : base( 100 )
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
	
	public WienerFilter() : base( 100 )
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
		// Returns early once m_IsDisposed is set, leaving NoiseLevels untouched.
		if ( m_IsDisposed )
			return;
		
		if ( __m_VCL_NoiseLevels != null )
			__m_VCL_NoiseLevels.Dispose();
	}

	protected override void Dispose( [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U1)] bool Disposing)
	{
		// NoiseLevels is released first, and base.Dispose(true) sits in finally so it runs even if
		// that release throws.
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

}; // class WienerFilter
}; // namespace VideoLab
}; // namespace Ixvotix
#pragma warning restore 1591
