/*
 * Wraps a native layer object's X, Y and CoordinateMode properties, sending each read and write
 * either to a managed staging object or to the native handle. While no native handle exists,
 * setters create the staging object and record values in it. VCL_PopulateStorage snapshots live
 * values into staging. VCL_PopulateFromStorage, once a handle exists, writes only the assigned
 * values to the native object and drops the staging. Getters prefer staging over the handle and
 * read as zero when neither exists.
 */
namespace Ixvotix.VideoLab
{
//---------------------------------------------------------------------------
[System.ComponentModel.ToolboxItem(false)]
[System.ComponentModel.Description("Abstract base class for drawing layers.")]
public class DrawXYLayer : Ixvotix.SignalLab.DrawLayer
{
	/// <summary>
	/// Staged property values; each slot tracks whether it was assigned, so only values actually
	/// set are replayed later.
	/// </summary>
	private class __T_VCL_TMP_STORAGE__ // tmp_storage
	{
		public Vcl.VclTmpStorage<float> X;
		public Vcl.VclTmpStorage<float> Y;
		public Vcl.VclTmpStorage<Ixvotix.SignalLab.CoordinateMode> CoordinateMode;
	}

	/// <summary>
	/// Non-null means reads and writes go to staging; null means they go to the native handle, or
	/// read as zero when there is no handle.
	/// </summary>
	private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__ = null;

public override bool Get_Has_Storage()
{
	return (__VCL_TMP_Storage__ != null);
}

public override void VCL_PopulateStorage(bool InvalidateHandle)
{
	// Storage is created only once; if staging already exists, its pending values are kept rather
	// than overwritten by live reads.
	if( __VCL_TMP_Storage__ == null )
	{
		__T_VCL_TMP_STORAGE__ tmp_storage = new __T_VCL_TMP_STORAGE__();
		// Without a handle there are no live values to copy, so the new storage starts with every
		// slot unassigned.
		if( Get_Own_Handle() != 0 )
		{
			tmp_storage.X.Set( X );
			tmp_storage.Y.Set( Y );
			tmp_storage.CoordinateMode.Set( CoordinateMode );
		}
		__VCL_TMP_Storage__ = tmp_storage;
	}
	// Runs after this class's staging so the base class can stage its own properties as well.
	base.VCL_PopulateStorage( InvalidateHandle );
}

public override void VCL_PopulateFromStorage()
{
	// Replay needs both a native object to write to and staged values to write.
	if( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
	{
		__T_VCL_TMP_STORAGE__ tmp_storage = __VCL_TMP_Storage__;
		// The field is cleared before the assignments below so the setters take the handle path
		// instead of writing back into the storage being drained.
		__VCL_TMP_Storage__ = null;
		// Unassigned slots are skipped, so the native object keeps its own values for properties
		// never set while staged.
		if( tmp_storage.X.IsAssigned() ) X = tmp_storage.X.Get();
		if( tmp_storage.Y.IsAssigned() ) Y = tmp_storage.Y.Get();
		if( tmp_storage.CoordinateMode.IsAssigned() ) CoordinateMode = tmp_storage.CoordinateMode.Get();
		var dispose = tmp_storage as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
	}
	base.VCL_PopulateFromStorage();
}

[System.ComponentModel.Description("Specifies the X coordinate offset.")]
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
public float X
{
	get
	{
		float result;
		// Staging wins even when a handle exists, so a value set after VCL_PopulateStorage reads
		// back before it has been applied.
		if( __VCL_TMP_Storage__ != null ) result = __VCL_TMP_Storage__.X.Get(); else 
		if( Get_Own_Handle() != 0 )
			{
				result = Vcl.Native.Access.VCL_GetFloatProperty( Get_VCL_Handle(), "X");
			}
		else result = 0;
		return result;
	}
	set
	{
		// A write with neither handle nor staging creates staging, so a value set before the
		// native object exists is held until VCL_PopulateFromStorage replays it.
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		// Otherwise the value goes straight to the native object, addressed by the property name.
		if( __VCL_TMP_Storage__ != null ) __VCL_TMP_Storage__.X.Set( value ); else 
		Vcl.Native.Access.VCL_SetFloatProperty(Get_VCL_Handle(), "X", value);
	}
}

[System.ComponentModel.Description("Specifies the Y coordinate offset.")]
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
public float Y
{
	get
	{
		float result;
		if( __VCL_TMP_Storage__ != null ) result = __VCL_TMP_Storage__.Y.Get(); else 
		if( Get_Own_Handle() != 0 )
			{
				result = Vcl.Native.Access.VCL_GetFloatProperty( Get_VCL_Handle(), "Y");
			}
		else result = 0;
		return result;
	}
	set
	{
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( __VCL_TMP_Storage__ != null ) __VCL_TMP_Storage__.Y.Set( value ); else 
		Vcl.Native.Access.VCL_SetFloatProperty(Get_VCL_Handle(), "Y", value);
	}
}

[System.ComponentModel.DefaultValue((Ixvotix.SignalLab.CoordinateMode) (0))]
[System.ComponentModel.Description("Specifies the coordinate mode.")]
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
public Ixvotix.SignalLab.CoordinateMode CoordinateMode
{
	get
	{
		Ixvotix.SignalLab.CoordinateMode result;
		// The native side holds the mode as an integer, so reads cast it back and writes cast it
		// to int; the fallback (CoordinateMode)0 matches the DefaultValue attribute.
		if( __VCL_TMP_Storage__ != null ) result = __VCL_TMP_Storage__.CoordinateMode.Get(); else 
		if( Get_Own_Handle() != 0 )
			result = (Ixvotix.SignalLab.CoordinateMode)Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "CoordinateMode");
		else result = (Ixvotix.SignalLab.CoordinateMode)0;
		return result;
	}
	set
	{
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( __VCL_TMP_Storage__ != null ) __VCL_TMP_Storage__.CoordinateMode.Set( value ); else 
		Vcl.Native.Access.VCL_SetIntegerProperty(Get_VCL_Handle(), "CoordinateMode", (int)value);
	}
}

//---------------------------------------------------------------------------
public override void VCL_DestroyIntStorge()
{
	// Discards staged values without applying them to the native object, then lets the base class
	// drop its own storage.
	if( __VCL_TMP_Storage__ != null )
	{
		var dispose = __VCL_TMP_Storage__ as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
		__VCL_TMP_Storage__ = null;
	}
	base.VCL_DestroyIntStorge();
}

//---------------------------------------------------------------------------
protected void _VCL_InitializeDefaults(bool FormInitSection, bool Opened)
{
	// Always passes true as Opened to the base, whatever the caller gave.
	base._VCL_InitializeDefaults( FormInitSection, true );
}

/// <summary>
/// Differs from the next overload in passing true as Opened to _VCL_InitializeDefaults.
/// </summary>
public DrawXYLayer(System.ComponentModel.IComponent root, bool FormInitSection, bool dummy) : base(root, FormInitSection, false)
{
	bool initialized = false;
	try
	{
		// m_InUpdate is raised around default initialization; if initialization throws, the
		// decrement is skipped and the finally block disposes the object instead.
		m_InUpdate ++;
		_VCL_InitializeDefaults((root != null), true);
		m_InUpdate --;
		initialized = true;
	}
	finally
	{
		// The flag stays false only when an exception escaped initialization, so the half-built
		// base is disposed and the exception still propagates.
		if(!initialized)
			base.Dispose( true );
	}
}
//---------------------------------------------------------------------------
public DrawXYLayer(System.ComponentModel.IComponent root, bool FormInitSection) : base(root, FormInitSection, false)
{
	bool initialized = false;
	try
	{
		m_InUpdate ++;
		_VCL_InitializeDefaults((root != null), false);
		m_InUpdate --;
		initialized = true;
	}
	finally
	{
		if(!initialized)
			base.Dispose( true );
	}
}
//---------------------------------------------------------------------------
public DrawXYLayer(bool FormInitSection) : base(FormInitSection)
{
	bool initialized = false;
	try
	{
		// Unlike the component and container overloads, this path leaves m_InUpdate alone and
		// passes FormInitSection straight through.
		_VCL_InitializeDefaults(FormInitSection, false);
		initialized = true;
	}
	finally
	{
		if(!initialized)
			base.Dispose( true );
	}
}
//---------------------------------------------------------------------------
public DrawXYLayer(System.ComponentModel.IContainer container) : base(container)
{
	bool initialized = false;
	try
	{
		m_InUpdate ++;
		_VCL_InitializeDefaults((container != null), false);
		m_InUpdate --;
		initialized = true;
	}
	finally
	{
		if(!initialized)
			base.Dispose( true );
	}
}
//---------------------------------------------------------------------------
public DrawXYLayer(System.ComponentModel.IComponent root) : base(root)
{
	bool initialized = false;
	try
	{
		m_InUpdate ++;
		_VCL_InitializeDefaults((root != null), false);
		m_InUpdate --;
		initialized = true;
	}
	finally
	{
		if(!initialized)
			base.Dispose( true );
	}
}
//---------------------------------------------------------------------------
public DrawXYLayer(int dummy) : base(100)
{
	bool initialized = false;
	try
	{
		// Like the parameterless constructor, but with true as Opened.
		_VCL_InitializeDefaults(false, true);
		initialized = true;
	}
	finally
	{
		if(!initialized)
			base.Dispose( true );
	}
}
//---------------------------------------------------------------------------
public DrawXYLayer() : base(100)
{
	bool initialized = false;
	try
	{
		_VCL_InitializeDefaults(false, false);
		initialized = true;
	}
	finally
	{
		if(!initialized)
			base.Dispose( true );
	}
}

//---------------------------------------------------------------------------
private void DisposeStorage()
{
	// Returns early on an object already marked disposed, so staging is not disposed twice.
	if( m_IsDisposed )
		return;

	if( __VCL_TMP_Storage__ != null )
	{
		var dispose = __VCL_TMP_Storage__ as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
	}
}

//---------------------------------------------------------------------------
protected override void Dispose(bool disposing)
{
	// Staging is disposed first; base.Dispose(true) sits in finally so base cleanup still runs if
	// that step throws.
	if(disposing)
	{
		try
		{
			DisposeStorage();
		}
		finally
		{
			base.Dispose(true);
		}
	}
	else
		base.Dispose(false);
}
}
}
