' Stand-in for the host SDK's Button, ToolStrip and StatusStrip controls: the plug-in uses them as the plain WinForms controls.
Namespace DataPLAN_SDK.Controls
    Public Class Button
        Inherits System.Windows.Forms.Button
    End Class

    Public Class ToolStrip
        Inherits System.Windows.Forms.ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    Public Class StatusStrip
        Inherits System.Windows.Forms.StatusStrip
    End Class
End Namespace
