' Stand-in for the ActiveX web browser control that the form shows its page header in. No ActiveX
' can be had here, so this is a plain control that shows the address it is sent to as text.
Namespace AxSHDocVw
    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Label
        Implements System.ComponentModel.ISupportInitialize

        Public Property ContainingControl As System.Windows.Forms.ContainerControl
        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub Navigate2(ByRef URL As Object)
            Text = CStr(URL)
        End Sub
    End Class
End Namespace
