' Stand-in for Scripting.Dictionary (the COM Microsoft Scripting Runtime), which Forms1 creates with
' CreateObject("Scripting.Dictionary"): only Add, Exists and Item. Mono's CreateObject finds it by its
' ProgId in the program's directory.
Imports System.Runtime.InteropServices

Namespace Scripting
    <ProgId("Scripting.Dictionary"), ComVisible(True)>
    Public Class Dictionary
        Private ReadOnly items As New System.Collections.Generic.Dictionary(Of Object, Object)

        ' A key already present throws ArgumentException.
        Public Sub Add(ByVal key As Object, ByVal item As Object)
            items.Add(key, item)
        End Sub

        Public Function Exists(ByVal key As Object) As Boolean
            Return items.ContainsKey(key)
        End Function

        Default Public ReadOnly Property Item(ByVal key As Object) As Object
            Get
                Return items(key)
            End Get
        End Property
    End Class
End Namespace
