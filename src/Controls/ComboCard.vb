' Combines a combo box listing the cards returned by Rules.Card.GetList with a link button that
' opens the card form. The constructor binds the list once the designer controls exist, and
' ReQuery or an OK from the card form binds it again. Each rebind replaces the data source, so the
' selection has to be set again afterwards. Selection changes are passed on through the control's
' own SelectedIndexChanged event.
Imports ContabilityLibrary.Forms
Namespace Controls
Public Class ComboCard
    Public Event SelectedIndexChanged(ByVal e As System.EventArgs)
    Public Sub New()
        InitializeComponent()
        ' Must follow InitializeComponent, because cmb_Fill skips binding while cmb is still
        ' Nothing.
        cmb_Fill()
    End Sub

#Region "Property and Methods"
    Public Property SelectedValue() As Object
        Get
            Return cmb.SelectedValue
        End Get
        Set(ByVal value As Object)
            xPlanToolkit.Windows.ControlUtility.ComboBox.FindByValue(cmb, value)
        End Set
    End Property
    Public Property SelectedName() As String
        Get
            ' The empty CardDataTable only supplies the caption of its NameComplete column, which
            ' is used as the key into the selected item.
            If Not IsNothing(cmb.SelectedItem) Then
                Dim obj As New Data.Payment.CardDataTable
                Return cmb.SelectedItem(obj.NameCompleteColumn.Caption)
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmb, value)
        End Set
    End Property
    Public Property BtnWidth() As Integer
        Get
            Return btn.Width
        End Get
        Set(ByVal value As Integer)
            btn.Width = value
        End Set
    End Property
    Public Property BtnPadding() As Padding
        Get
            Return btn.Padding
        End Get
        Set(ByVal value As Padding)
            btn.Padding = value
        End Set
    End Property
    Public Property BtnTextAlign() As ContentAlignment
        Get
            Return btn.TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            btn.TextAlign = value
        End Set
    End Property
    Public Property BtnText() As String
        Get
            Return btn.Text
        End Get
        Set(ByVal value As String)
            btn.Text = value
        End Set
    End Property
    Private Sub cmb_Fill()
        Try
            If Not IsNothing(cmb) Then
                Dim obj As New Data.Payment.CardDataTable
                ' The freshly built table is replaced by the full list, since GetList is called
                ' with an empty string and Nothing.
                obj = Rules.Card.GetList(String.Empty, Nothing)
                ' The display and value members are set before DataSource, so the binding uses
                ' them from the start.
                cmb.DisplayMember = obj.NameCompleteColumn.Caption
                cmb.ValueMember = obj.IdColumn.Caption
                cmb.DataSource = obj
            End If
        Catch ex As Exception
            ' On failure the error is shown in a dialog and the combo keeps whatever binding it
            ' had.
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region
#Region "Event ComboBox"
    Private Sub cmb_SelectedIndexChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles cmb.SelectedIndexChanged
        ' Only the EventArgs are passed on, so handlers receive no sender.
        RaiseEvent SelectedIndexChanged(e)
    End Sub
#End Region
#Region "Event Button"
    Private Sub btn_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btn.LinkClicked
        Try
            With New Card.frmCard
                .DoubleClickModify = False
                .StartPosition = FormStartPosition.CenterScreen
                ' Any other result leaves the list and the selection unchanged.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Rebinding makes a card saved in the form appear in the list, and the form's
                    ' Id is then selected in the new list.
                    cmb_Fill()
                    xPlanToolkit.Windows.ControlUtility.ComboBox.FindByValue(cmb, .Id)
                End If
                ' Closing a modal dialog does not dispose it, so it is disposed here.
                .Dispose()
            End With
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        End Try
    End Sub
    Public Sub ReQuery()
        cmb_Fill()
    End Sub
#End Region
End Class
End Namespace
