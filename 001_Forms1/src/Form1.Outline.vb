Imports VideoLab
Imports VideoLabBasic
Imports VideoLabBasicVCL
Imports VideoLabVCL
Imports MControlX

Imports System.Net.Sockets

Imports PlotLab
Imports PlotLabBasic
Imports PlotLabBasicVCL

Imports AudioLab
Imports AudioLabBasic
Imports AudioLabBasicVCL



Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6.ConversionHelper
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables and properties declarations"

#End Region

#Region "Functions and sub's"

#Region "Useful functions"

#End Region

#End Region


#Region "Form's events"


#End Region

#Region "Strobe_Form"

#End Region

#Region "Strobe_Form_OSD"

#End Region


#Region "Video_Format_Sub's and functions"

#End Region

#Region "Camera_Operation_Form"


#End Region


#Region "Camera_Sensitivity_Form"


#End Region

#Region "Camera_Systems_Form"


#End Region

End Class
