' Stand-in for the third-party Skybound.VisualStyles.VisualStyleProvider (not available here).
' The program only switches visual styles on for controls, so this hands that to the controls'
' own FlatStyle.System, which draws them with the platform's styles.
Namespace Global.Skybound.VisualStyles

    Public Class VisualStyleProvider
        Inherits System.ComponentModel.Component

        Public Sub SetVisualStyleSupport(ByVal target As Control, ByVal value As Boolean)
            If TypeOf target Is ButtonBase Then
                CType(target, ButtonBase).FlatStyle = If(value, FlatStyle.System, FlatStyle.Standard)
            ElseIf TypeOf target Is Label Then
                CType(target, Label).FlatStyle = If(value, FlatStyle.System, FlatStyle.Standard)
            End If
        End Sub
    End Class
End Namespace
