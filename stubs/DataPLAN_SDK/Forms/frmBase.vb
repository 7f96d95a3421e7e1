' Stand-in for the host SDK's base form (DataPLAN_SDK.Forms.frmBase): the plug-in's screens inherit it and use only what Form offers.
Namespace DataPLAN_SDK.Forms
    Public Class frmBase
        Inherits Form
    End Class
End Namespace
