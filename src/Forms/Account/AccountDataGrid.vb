' Shows a table of accounting documents in a grid and lets the user modify, or move to the recycle
' bin, the entities behind the selected rows. Assigning DataSource rebinds the grid through
' Grid_Fill, which sorts it by document date. The modify and delete handlers, and a double-click
' on the grid, read the id, entity name and subtype from each selected row and pass them to the
' SDK's entity rules. Every handler disables the grid and shows a wait cursor while it works, then
' restores both in a Finally block, so an error shown in a dialog does not leave the grid locked.
Namespace Forms.Account
Public Class AccountDataGrid

#Region "Variables"

    ''' <summary>
    ''' Starts as an empty table, so DataSource returns a non-null value before any assignment;
    ''' because it is Friend, writing it directly skips the rebind that the property setter
    ''' performs.
    ''' </summary>
    Friend m_DT As New DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable

#End Region

#Region "Properties"

    Public Property DataSource() As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable
        Get
            Return m_DT
        End Get
        Set(ByVal value As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable)
            ' Setting the property replaces the table and immediately rebinds and re-sorts the
            ' grid, while reading it returns the same table the grid is bound to.
            m_DT = value
            Grid_Fill()
        End Set
    End Property

#End Region

#Region "Functions"

    Private Sub Grid_Fill()
        Try
            ' Disabling the grid during the rebind blocks clicks and edits until the Finally block
            ' re-enables it, even if binding or sorting throws.
            DGW.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            'assigns the datasource and sort the grid
            DGW.DataSource = m_DT
            ' Sorting after binding orders the rows by document date ascending on every fill,
            ' including the refill that follows a delete.
            DGW.Sort(DGW_DocumentDateColumn, System.ComponentModel.ListSortDirection.Ascending)

            'row variables
            Dim InTotal As Double = 0
            Dim OutTotal As Double = 0
            Dim BalanceTotal As Double = 0
            Dim PaymentTotal As Double = 0

            'sum every row
            For Each Row As DataPLAN_SDK.Data.Common.ContabilityDocumentRow In m_DT
                Select Case CType(Row.IdFlow, xPlanToolkit.Windows.Enums.Flow)
                Case xPlanToolkit.Windows.Enums.Flow.GainsBill
                    If Not Row.IsInTotalIvaNull Then InTotal += Row.InTotalIva
                    If Not Row.IsPaymentTotalIvaNull Then PaymentTotal += Row.PaymentTotalIva
                    If Not Row.IsBalanceTotalIvaNull Then BalanceTotal += Row.BalanceTotalIva
                Case xPlanToolkit.Windows.Enums.Flow.OutlayBill
                    If Not Row.IsOutTotalIvaNull Then OutTotal += Row.OutTotalIva
                    If Not Row.IsPaymentTotalIvaNull Then PaymentTotal -= Row.PaymentTotalIva
                    If Not Row.IsBalanceTotalIvaNull Then BalanceTotal -= Row.BalanceTotalIva
                End Select
            Next
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            DGW.Enabled = True
        End Try
    End Sub

#End Region

#Region "Actions"

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifyContext.Click
        Try
            DGW.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            ' An empty selection shows an error dialog instead of calling the entity rules.
            If DGW.SelectedRows.Count = 0 Then
                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", _
                                                                  Windows.Forms.MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)
            Else

                Dim EntityId As Long
                Dim EntityName As String
                Dim SubEntityType As Integer
                ' Each selected row is handled in turn, so a multi-row selection triggers one
                ' modify call per row; an exception stops the loop at that row, and the rows
                ' before it have already been processed.
                For Each Row As Windows.Forms.DataGridViewRow In DGW.SelectedRows
                    ' The id is read from the first column by position, while name and subtype are
                    ' looked up by column name; CInt throws an OverflowException for ids beyond
                    ' the Integer range, and the Catch reports it.
                    EntityId = CType(Row.Cells(0).Value, Long)
                    EntityName = Row.Cells(DGW_EntityNameColumn.Name).Value
                    SubEntityType = Row.Cells(DGW_SubEntityTypeColumn.Name).Value
                    DataPLAN_SDK.Rules.Common.Entity.EntityModify(EntityName, SubEntityType, CInt(EntityId))
                Next

            End If
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            DGW.Enabled = True
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteContext.Click
        Try
            DGW.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            If DGW.SelectedRows.Count = 0 Then
                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", _
                                                                  Windows.Forms.MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)
            Else

                ' Deletion goes ahead only on an explicit Yes; answering No leaves both the rows
                ' and the grid untouched.
                If xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Sei sicuro?", "Spostamento nel cestino...", _
                                                                     Windows.Forms.MessageBoxButtons.YesNo, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor

                    Dim EntityId As Long
                    Dim EntityName As String
                    Dim SubEntityType As Integer
                    For Each Row As Windows.Forms.DataGridViewRow In DGW.SelectedRows
                        EntityId = CType(Row.Cells(0).Value, Long)
                        EntityName = Row.Cells(DGW_EntityNameColumn.Name).Value
                        SubEntityType = Row.Cells(DGW_SubEntityTypeColumn.Name).Value
                        DataPLAN_SDK.Rules.Common.Entity.EntityDelete(EntityName, SubEntityType, CInt(EntityId))
                    Next

                    ' Rebinding after the deletions re-sorts the grid by document date, and the
                    ' rows shown depend on what the bound table holds once the deletions are done.
                    Grid_Fill()
                End If
            End If
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            DGW.Enabled = True
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub DGW_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGW.MouseDoubleClick
        ' A double-click anywhere on the grid runs the modify path with the current selection,
        ' including its empty-selection error.
        btnModify_Click(btnModifyContext, EventArgs.Empty)
    End Sub

#End Region

End Class
End Namespace
