' Stand-in for Sunisoft.IrisSkin.SkinEngine, a commercial skin engine (a renderer) that no registry
' serves. It only keeps the settings that WebCall gives it; it draws nothing, and the forms keep the
' look that Windows Forms gives them.
Namespace Sunisoft.IrisSkin
    Public Class SkinEngine
        Inherits System.ComponentModel.Component

        Public Sub New(ByVal owner As System.ComponentModel.Component)
        End Sub

        Public Property SerialNumber As String
        Public Property SkinAllForm As Boolean
        Public Property SkinFile As String
    End Class
End Namespace
