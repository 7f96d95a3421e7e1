' Stand-in for the toolkit's text box: a plain TextBox whose back colour follows focus.
Namespace xPlanToolkit.Windows.Form
    Public Class TextBox
        Inherits System.Windows.Forms.TextBox
        Public Property BackColor_OnEnter As Color = SystemColors.Window
        Public Property BackColor_OnLeave As Color = SystemColors.Window
        ' Hint text and its colour for an empty box; kept as settings, nothing extra is drawn.
        Public Property TextOnEmpty As String = ""
        Public Property ForeColorOnEmpty As Color = Color.Gainsboro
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
