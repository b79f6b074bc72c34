' Stand-in for the Sunisoft.IrisSkin skin renderer (not served by any registry): a plain
' component that holds the members the form sets and draws nothing.
Namespace Sunisoft.IrisSkin
    Public Class SkinEngine
        Inherits System.ComponentModel.Component

        Public Property SerialNumber As String = ""
        Public Property SkinFile As String = ""

        Public Sub New(ByVal owner As System.ComponentModel.Component)
        End Sub
    End Class
End Namespace
