/*
 * Designer collection editor for DrawMarkers holding DrawMarker items; all behaviour comes from
 * VCLCustomCollectionEditor.
 */
using System;
using System.Windows.Forms.Design;
using System.ComponentModel.Design;
using System.Drawing.Design;
using Vcl;

namespace Ixvotix.VideoLab
{
    class DrawMarkersCollectionEditor : VCLCustomCollectionEditor<DrawMarkers, DrawMarker>
    {
		public DrawMarkersCollectionEditor( Type type )
			: base( type )
		{
		}
	}
}
