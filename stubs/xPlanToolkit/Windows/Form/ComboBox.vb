' Stand-in for the toolkit's combo box: a plain ComboBox whose back colour follows focus.
Namespace xPlanToolkit.Windows.Form
    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
        Public Property BackColor_OnEnter As Color = SystemColors.Window
        Public Property BackColor_OnLeave As Color = SystemColors.Window
        Protected Overrides Sub OnEnter(e As EventArgs)
            BackColor = BackColor_OnEnter
            MyBase.OnEnter(e)
        End Sub
        Protected Overrides Sub OnLeave(e As EventArgs)
            BackColor = BackColor_OnLeave
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace
