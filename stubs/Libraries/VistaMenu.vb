' Plain stand-in for wyDay.Controls.VistaMenu, the renderer of menu icons: it keeps nothing and draws nothing, so menus show their text.
Namespace wyDay.Controls

    Public Class VistaMenu
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize

        Public Property ContainerControl As ContainerControl

        Public Sub New(ByVal container As ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetImage(ByVal item As MenuItem, ByVal image As Drawing.Image)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
