/*
 * Declares a marker-drawing layer that keeps its shape, size, highlight flag and highlight color
 * either in a managed holding object or in a native object reached through a handle. While
 * Get_Own_Handle() returns 0, the property setters create the holding object and write to it, and
 * the getters read from it. Once a handle exists, VCL_PopulateFromStorage pushes the held values
 * into the native object and drops the holder. VCL_PopulateStorage copies native values back into
 * a new holder. Pen, Brush and Labels are child wrappers that are rebuilt on each assignment and
 * that dispose and clear their own storage alongside the layer.
 */
namespace Ixvotix.VideoLab
{
//---------------------------------------------------------------------------
[System.ComponentModel.ToolboxItem(false)]
[System.ComponentModel.Description("Abstract base class for drawing layers.")]
public class DrawBasicMarkersLayer : Ixvotix.SignalLab.DrawLayer
{
	private Vcl.VclPen __m_VCL_Pen;
	private Ixvotix.SignalLab.DisplayBrush __m_VCL_Brush;
	private Ixvotix.SignalLab.OptionalLabel __m_VCL_Labels;
/// <summary>
/// Holds one slot per scalar property, so values set before a native handle exists are not lost.
/// IsAssigned tells which slots were actually written.
/// </summary>
private class __T_VCL_TMP_STORAGE__ // tmp_storage
{
	public Vcl.VclTmpStorage<Ixvotix.SignalLab.DisplayMarkerShape> Shape;
	public Vcl.VclTmpStorage<uint> Size;
	public Vcl.VclTmpStorage<bool> Highlighted;
	public Vcl.VclTmpStorage<System.Drawing.Color> HighlghtColor ;
}
/// <summary>
/// A non-null holder takes priority over the native object in every scalar getter and setter.
/// </summary>
private __T_VCL_TMP_STORAGE__ __VCL_TMP_Storage__ = null;

public override bool Get_Has_Storage()
{
	return (__VCL_TMP_Storage__ != null);
}

/// <summary>
/// Copies the current native values into a new holder so they survive while the handle is released.
/// When no handle exists, an empty holder is installed instead. An existing holder is kept as is.
/// </summary>
public override void VCL_PopulateStorage(bool InvalidateHandle)
{
	if( __VCL_TMP_Storage__ == null )
	{
		__T_VCL_TMP_STORAGE__ tmp_storage = new __T_VCL_TMP_STORAGE__();
		if( Get_Own_Handle() != 0 )
		{
			tmp_storage.Shape.Set( Shape );
			tmp_storage.Size.Set( Size );
			tmp_storage.Highlighted.Set( Highlighted );
			tmp_storage.HighlghtColor.Set( HighlghtColor );
		}
		__VCL_TMP_Storage__ = tmp_storage;
	}
	// The base class snapshots its own properties after this layer's holder is in place.
	base.VCL_PopulateStorage( InvalidateHandle );
}

/// <summary>
/// Moves held values into the native object, but only when both a handle and a holder exist.
/// Otherwise only the base class runs.
/// </summary>
public override void VCL_PopulateFromStorage()
{
	if( ( Get_Own_Handle() != 0 ) && ( __VCL_TMP_Storage__ != null ) )
	{
		__T_VCL_TMP_STORAGE__ tmp_storage = __VCL_TMP_Storage__;
		// The field is cleared before the properties are assigned. Each setter then sees a null
		// holder and, with the handle present, takes the native branch. If the field were still
		// set, the values would just be written back into the holder.
		__VCL_TMP_Storage__ = null;
		// Unassigned slots are skipped, so the native object keeps its own value for any property
		// never set before the handle existed.
		if( tmp_storage.Shape.IsAssigned() ) Shape = tmp_storage.Shape.Get();
		if( tmp_storage.Size.IsAssigned() ) Size = tmp_storage.Size.Get();
		if( tmp_storage.Highlighted.IsAssigned() ) Highlighted = tmp_storage.Highlighted.Get();
		if( tmp_storage.HighlghtColor.IsAssigned() ) HighlghtColor = tmp_storage.HighlghtColor.Get();
		var dispose = tmp_storage as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
	}
	base.VCL_PopulateFromStorage();
}

[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Description("Specifies the pen settings to be used for the shape drawing.")]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.Browsable(true)]
public Vcl.VclPen Pen
{
	get
	{
		return __m_VCL_Pen;
	}
	set
	{
		// Detaches the current child before building a new wrapper bound to this layer under the
		// name Pen. The field always ends up holding a newly constructed object, not the caller's
		// instance. Brush and Labels follow the same pattern.
		Remove_VCL_Child( __m_VCL_Pen );
		__m_VCL_Pen = new Vcl.VclPen(this, "Pen", value);
	}
}

[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Description("Specifies the brush settings to be used for the marker drawing.")]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.Browsable(true)]
public Ixvotix.SignalLab.DisplayBrush Brush
{
	get
	{
		return __m_VCL_Brush;
	}
	set
	{
		Remove_VCL_Child( __m_VCL_Brush );
		__m_VCL_Brush = new Ixvotix.SignalLab.DisplayBrush(this, "Brush", value);
	}
}

[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Description("Specifies the label settings to be used for the marker drawing.")]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.Browsable(true)]
public Ixvotix.SignalLab.OptionalLabel Labels
{
	get
	{
		return __m_VCL_Labels;
	}
	set
	{
		Remove_VCL_Child( __m_VCL_Labels );
		__m_VCL_Labels = new Ixvotix.SignalLab.OptionalLabel(this, "Labels", value);
	}
}

[System.ComponentModel.DefaultValue((Ixvotix.SignalLab.DisplayMarkerShape) (4))]
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.Description("Specifies the shape to be drawn.")]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
public Ixvotix.SignalLab.DisplayMarkerShape Shape
{
	get
	{
		Ixvotix.SignalLab.DisplayMarkerShape result;
		// Lookup order is holder first, then native object, then the hard-coded fallback, which
		// matches the DefaultValue attribute. The other scalar properties use the same order.
		if( __VCL_TMP_Storage__ != null ) result = __VCL_TMP_Storage__.Shape.Get(); else 
		if( Get_Own_Handle() != 0 )
			result = (Ixvotix.SignalLab.DisplayMarkerShape)Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Shape");
		else result = (Ixvotix.SignalLab.DisplayMarkerShape)4;
		return result;
	}
	set
	{
		// Without a handle, the first write creates the holder. With a handle and no holder, the
		// value goes straight to the native object through the handle.
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( __VCL_TMP_Storage__ != null ) __VCL_TMP_Storage__.Shape.Set( value ); else 
		Vcl.Native.Access.VCL_SetIntegerProperty(Get_VCL_Handle(), "Shape", (int)value);
	}
}

[System.ComponentModel.DefaultValue(5)]
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.Description("Specifies the size to be used for the shape drawing.")]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
public uint Size
{
	get
	{
		uint result;
		if( __VCL_TMP_Storage__ != null ) result = __VCL_TMP_Storage__.Size.Get(); else 
		if( Get_Own_Handle() != 0 )
			{
				// Size is read and written with the cardinal accessors, matching its unsigned
				// type.
				result = Vcl.Native.Access.VCL_GetCardinalProperty( Get_VCL_Handle(), "Size");
			}
		else result = 5;
		return result;
	}
	set
	{
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( __VCL_TMP_Storage__ != null ) __VCL_TMP_Storage__.Size.Set( value ); else 
		Vcl.Native.Access.VCL_SetCardinalProperty(Get_VCL_Handle(), "Size", value);
	}
}

[System.ComponentModel.DefaultValue(false)]
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.Description("Specifies if the labels with be drawn as highlighted.")]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
public bool Highlighted
{
	get
	{
		bool result;
		if( __VCL_TMP_Storage__ != null ) result = __VCL_TMP_Storage__.Highlighted.Get(); else 
		if( Get_Own_Handle() != 0 )
			{
				// The native side stores the flag as an integer, so any non-zero value reads as
				// true.
				result = (Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "Highlighted") != 0);
			}
		else result = false;
		return result;
	}
	set
	{
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( __VCL_TMP_Storage__ != null ) __VCL_TMP_Storage__.Highlighted.Set( value ); else 
		Vcl.Native.Access.VCL_SetIntegerProperty(Get_VCL_Handle(), "Highlighted", (value ? 1 : 0));
	}
}

[System.ComponentModel.DefaultValue(System.Drawing.KnownColor.Yellow)]
[System.ComponentModel.Browsable(true)]
[System.ComponentModel.Editor(typeof(Ixvotix.Design.VideoLabAdditional.LocalPropertyEditor), typeof(System.Drawing.Design.UITypeEditor))]
[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
[System.ComponentModel.Description("Specifies the highlighted color to be used for the marker drawing.")]
public System.Drawing.Color HighlghtColor
{
	get
	{
		System.Drawing.Color result;
		if( __VCL_TMP_Storage__ != null ) result = __VCL_TMP_Storage__.HighlghtColor.Get(); else 
		if( Get_Own_Handle() != 0 )
			{
				// The native side keeps the color as an integer. GetFromColorVCL and GetVCLColor
				// convert in each direction, so reads and writes go through the same pair.
				result = Vcl.Native.Access.GetFromColorVCL( Vcl.Native.Access.VCL_GetIntegerProperty( Get_VCL_Handle(), "HighlghtColor") );
			}
		else result = System.Drawing.Color.Yellow;
		return result;
	}
	set
	{
		if( ( Get_Own_Handle() == 0 ) && ( __VCL_TMP_Storage__ == null ) )
			__VCL_TMP_Storage__ = new __T_VCL_TMP_STORAGE__();
		if( __VCL_TMP_Storage__ != null ) __VCL_TMP_Storage__.HighlghtColor.Set( value ); else 
		{
			Vcl.Native.Access.VCL_SetIntegerProperty(Get_VCL_Handle(), "HighlghtColor", Vcl.Native.Access.GetVCLColor( value ));
		}
	}
}

//---------------------------------------------------------------------------
public override void VCL_DestroyIntStorge()
{
	// Discards any held values without pushing them to a native object. It then has each child
	// wrapper and the base class drop their own storage as well.
	if( __VCL_TMP_Storage__ != null )
	{
		var dispose = __VCL_TMP_Storage__ as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
		__VCL_TMP_Storage__ = null;
	}
	__m_VCL_Pen.VCL_DestroyIntStorge();
	__m_VCL_Brush.VCL_DestroyIntStorge();
	__m_VCL_Labels.VCL_DestroyIntStorge();
	base.VCL_DestroyIntStorge();
}

//---------------------------------------------------------------------------
protected void _VCL_InitializeDefaults(bool FormInitSection, bool Opened)
{
	// Each child is detached and replaced by a fresh wrapper carrying no supplied value. The base
	// class always receives true for its second argument here, whatever Opened is.
	Remove_VCL_Child( __m_VCL_Pen );
	__m_VCL_Pen = new Vcl.VclPen(this, "Pen");
	Remove_VCL_Child( __m_VCL_Brush );
	__m_VCL_Brush = new Ixvotix.SignalLab.DisplayBrush(this, "Brush");
	Remove_VCL_Child( __m_VCL_Labels );
	__m_VCL_Labels = new Ixvotix.SignalLab.OptionalLabel(this, "Labels");
	base._VCL_InitializeDefaults( FormInitSection, true );
}

/// <summary>
/// Every constructor follows the same pattern: run the default initialization inside try, and call
/// base.Dispose(true) in finally if it did not complete. A partly built layer is therefore released
/// rather than left alive.
/// </summary>
public DrawBasicMarkersLayer(System.ComponentModel.IComponent root, bool FormInitSection, bool dummy) : base(root, FormInitSection, false)
{
	bool initialized = false;
	try
	{
		// m_InUpdate is raised around initialization in the constructors that take a root or
		// container. The bool-only and int constructors do not touch it.
		m_InUpdate ++;
		// FormInitSection is derived from whether a root was supplied, so a null root initializes
		// as false.
		_VCL_InitializeDefaults((root != null), true);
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
public DrawBasicMarkersLayer(System.ComponentModel.IComponent root, bool FormInitSection) : base(root, FormInitSection, false)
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
public DrawBasicMarkersLayer(bool FormInitSection) : base(FormInitSection)
{
	bool initialized = false;
	try
	{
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
public DrawBasicMarkersLayer(System.ComponentModel.IContainer container) : base(container)
{
	bool initialized = false;
	try
	{
		m_InUpdate ++;
		// The container constructor uses the same null test on the container.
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
public DrawBasicMarkersLayer(System.ComponentModel.IComponent root) : base(root)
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
public DrawBasicMarkersLayer(int dummy) : base(100)
{
	bool initialized = false;
	try
	{
		// Calls with false for FormInitSection and true for Opened, on a base built with the
		// constant 100, like the parameterless constructor.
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
public DrawBasicMarkersLayer() : base(100)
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
private void DisposeMembers()
{
	// Returns at once once the object is marked disposed, so the holder and children are not
	// disposed twice.
	if( m_IsDisposed )
		return;

	if( __VCL_TMP_Storage__ != null )
	{
		// The holder and each child are disposed only if they implement IDisposable. The holder
		// field itself is left unchanged here.
		var dispose = __VCL_TMP_Storage__ as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
	}
	{
		var dispose = __m_VCL_Pen as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
	}
	{
		var dispose = __m_VCL_Brush as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
	}
	{
		var dispose = __m_VCL_Labels as System.IDisposable;
		if( dispose != null )
			dispose.Dispose();
	}
}

//---------------------------------------------------------------------------
protected override void Dispose(bool disposing)
{
	// Managed members are released only on the disposing path. The finalizer path goes straight to
	// the base.
	if(disposing)
	{
		try
		{
			DisposeMembers();
		}
		finally
		{
			// Sits in finally so the base class is disposed even if disposing a member throws.
			base.Dispose(true);
		}
	}
	else
		base.Dispose(false);
}
}
}
