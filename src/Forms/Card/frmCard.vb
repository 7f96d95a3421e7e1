Namespace Forms.Card
Public Class frmCard
    Inherits DataPLAN_SDK.Forms.frmBase


#Region "Properties"

    Public DoubleClickModify As Boolean = True

    Public ReadOnly Property Id() As Long
        Get

            If Me.DGW.SelectedRows.Count > 0 Then

                ' Cell 0 is the hidden Id column, first in the designer's column order.
                Return Me.DGW.SelectedRows.Item(0).Cells.Item(0).Value

            Else

                ' -1 means no row is selected.
                Return -1

            End If

        End Get
    End Property

#End Region


#Region "frm Events"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The BindingSource gets the card table's shape before the grid is shown: bound only
        ' later, Mono's grid leaves the cells of the designer's columns empty.
        Me.BindingSource.DataSource = New Data.Payment.CardDataTable

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Grid_Fill()

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' These shortcuts reach the form before the grid because KeyPreview is set in the
        ' designer.
        Select Case e.KeyCode

            Case Keys.Escape

                Me.Close()

            Case Keys.F5

                Me.Grid_Fill()

            Case Keys.F2

                Me.btnModify_Click(Me.btnModify, EventArgs.Empty)

            Case Keys.F3

                Me.btnNew_Click(Me.btnNew, EventArgs.Empty)

            Case Keys.Delete

                Me.btnDelete_Click(Me.btnDelete, EventArgs.Empty)

        End Select

    End Sub

#End Region

#Region "Query"

    Private Sub Grid_Fill(Optional ByVal RowIndex As Integer = 0)

        Try

            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False

            Me.Cursor = Cursors.WaitCursor

            Me.BindingSource.DataSource = Rules.Card.GetList(String.Empty, Nothing)

            'Seleziono la riga indicata
            If Me.DGW.RowCount > 0 Then

                ' The current cell moves too (on the first visible column), so the selection is
                ' that one row and the arrow keys start from it.
                RowIndex = Math.Min(RowIndex, Me.DGW.RowCount - 1)
                Me.DGW.CurrentCell = Me.DGW.Rows(RowIndex).Cells(1)
                Me.DGW.Rows(RowIndex).Selected = True

            End If

            'Setto i valori della statusbar
            lblRowCount.Text = "Trovati: " & Me.DGW.RowCount

        Catch ex As Exception

            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)

        Finally

            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True

        End Try

    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click

        Me.Grid_Fill()

    End Sub

#End Region


#Region "Entity CRUD"

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, btnNewContext.Click

        Try

            If Rules.Card.ShowEntity(0) = Windows.Forms.DialogResult.OK Then Grid_Fill()

        Catch ex As Exception

            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)

        End Try

    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, btnModifyContext.Click

        Try

            If Me.DGW.SelectedRows.Count = 0 Then

                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)

            Else

                ' The edited row's position is kept so the refresh selects it again.
                Dim rowIndex As Integer = Me.DGW.SelectedRows(0).Index

                If Rules.Card.ShowEntity(CInt(Me.Id)) = Windows.Forms.DialogResult.OK Then Grid_Fill(rowIndex)

            End If

        Catch ex As Exception

            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)

        End Try

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click, btnDeleteContext.Click

        Try

            If Me.DGW.SelectedRows.Count = 0 Then

                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)

            ElseIf xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Sei sicuro?", "Eliminazione carta di credito...", MessageBoxButtons.YesNo, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Question) = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                ' Rules.Card.Delete shows the card's linked payments first and keeps the card if
                ' that dialog is cancelled.
                Rules.Card.Delete(CInt(Me.Id), Nothing)

                Grid_Fill()

            End If

        Catch ex As Exception

            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region

#Region "Pick"

    Private Sub DGW_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown

        ' Space picks the selected row when the list is opened to choose a card.
        If e.KeyCode = Keys.Space AndAlso Not Me.DoubleClickModify Then Me.Pick()

    End Sub

    Private Sub DGW_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGW.MouseDoubleClick

        If Me.DoubleClickModify Then

            Me.btnModify_Click(Me.btnModify, EventArgs.Empty)

        Else

            Me.Pick()

        End If

    End Sub

    Private Sub Pick()

        ' Setting DialogResult closes the form when it is shown modally; the caller then reads Id.
        If Me.DGW.SelectedRows.Count > 0 Then

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub

#End Region

End Class
End Namespace
