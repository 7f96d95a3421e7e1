' Records one payment amount against a person's open accounting documents, spreading it over the
' documents in turn. The flow choice fills the entity-name list, which drives the people list, and
' picks which payment types are offered. btnLoad_Click fetches that person's documents for the
' flow, drops those with a zero balance and totals the rest into lblBalance. btnOK_Click reads the
' grid's rows and that label, builds one payment row per document until the amount is used up, and
' saves them together. The payment-type handler shows or hides the bank and card lists, and their
' Enabled state later decides whether IdBank and IdCard are filled in.
Imports xPlanToolkit.Windows.Form
Imports DataPLAN_SDK.Rules.Setting
Imports DataPLAN_SDK.Rules
Imports ContabilityLibrary.Rules
Namespace Forms.Payment
Public Class frmPaymentSmear

    ''' <summary>
    ''' The note box takes its letter casing from the shared common setting, so notes match how
    ''' other text is stored.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.txtNote.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing
    End Sub
    Private Sub frmPaymentSmear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

#Region "Peopleentityname / cmbIdPeople"
    ''' <summary>
    ''' A new flow makes any loaded documents stale, so the grid is cleared and OK is disabled until
    ''' btnLoad runs again.
    ''' </summary>
    Private Sub cmbFlow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlow.SelectedIndexChanged
        cmbPeopleEntityName_Fill()

        Me.DGW.DataSource = Nothing
        Me.btnOK.Enabled = False
    End Sub
    ''' <summary>
    ''' Rebuilds the entity-name list for the chosen flow, then the payment types, so both always
    ''' follow cmbFlow.
    ''' </summary>
    Private Sub cmbPeopleEntityName_Fill()
        Try

            Dim dt As New DataPLAN_SDK.Data.Common.ContabilityPeopleEntityNameDataTable
            ' The flow comes from the combo's position offset by one: index 0 becomes Flow value
            ' 1, index 1 becomes 2, so the items must stay in that order.
            dt = DataPLAN_SDK.Rules.Common.Contability.ContabilityPeopleEntityNameGetList(CType(Me.cmbFlow.SelectedIndex + 1, DataPLAN_SDK.Rules.Common.Contability.Flow))
            Me.cmbPeopleEntityName.DisplayMember = dt.EntityDescriptionColumn.Caption
            Me.cmbPeopleEntityName.ValueMember = dt.EntityNameColumn.Caption
            Me.cmbPeopleEntityName.DataSource = dt
            '
            If Me.cmbPeopleEntityName.Items.Count > 0 Then
                ' Selecting the first entry lets the SelectedIndexChanged handler refill the
                ' people list for it; an empty list is disabled instead.
                Me.cmbPeopleEntityName.Enabled = True
                Me.cmbPeopleEntityName.SelectedIndex = 0
            Else
                Me.cmbPeopleEntityName.Enabled = False
            End If
            ' Payment types depend only on the flow, so they are refilled here rather than when
            ' the entity or person changes.
            cmbPaymentType_Fill()
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try

    End Sub
    Private Sub cmbPeopleEntityName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeopleEntityName.SelectedIndexChanged
        cmbIdPeople_Fill()
    End Sub

    ''' <summary>
    ''' Lists the people that belong to the selected entity name, keyed by Id and shown by full
    ''' name; an empty result disables the list.
    ''' </summary>
    Private Sub cmbIdPeople_Fill()
        Try
            Dim dt As DataPLAN_SDK.Data.Common.EntityDataTable = DataPLAN_SDK.Rules.Common.Entity.EntityGetList(New DataPLAN_SDK.Rules.Common.Entity.SearchFilter, CType(Me.cmbPeopleEntityName.SelectedValue, String), "-1")
            Me.cmbIdPeople.DisplayMember = dt.NameCompleteColumn.Caption
            Me.cmbIdPeople.ValueMember = dt.IdColumn.Caption
            Me.cmbIdPeople.DataSource = dt
            '
            If Me.cmbIdPeople.Items.Count > 0 Then
                Me.cmbIdPeople.Enabled = True
                Me.cmbIdPeople.SelectedIndex = 0
            Else
                Me.cmbIdPeople.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try

    End Sub
#End Region
#Region "btnLoad"
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        ' The outer Try catches failures in the empty-list check, and the inner Try makes sure the
        ' cursor and grid are restored whatever happens during the load.
        Try
            'cerco se trovo risultati
            If Me.cmbIdPeople.Items.Count = 0 Then
                MessageBox.Dialog.Show("Selezionare un people.", _
                                       "Errore...", _
                                       System.Windows.Forms.MessageBoxButtons.OK, _
                                       MessageBox.Dialog.Icon.Error)
                Me.cmbIdPeople.Focus()
                Exit Sub
            End If
            '
            Try
                ' The grid is disabled while loading so it cannot be used on a half-built table.
                Me.DGW.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                '
                Dim SearchFilter As New DataPLAN_SDK.Rules.Common.Contability.SearchFilter
                SearchFilter.IdPeople = CStr(Me.cmbIdPeople.SelectedValue)
                SearchFilter.PeopleEntityName = CStr(Me.cmbPeopleEntityName.SelectedValue)
                ' Same offset-by-one flow mapping as the entity-name list, so the documents match
                ' the flow those lists were filled for.
                SearchFilter.IdFlow = Me.cmbFlow.SelectedIndex + 1

                'get tabella risultati e inizializzo la variabile che indica il saldo "stampato"
                Dim dt As DataPLAN_SDK.Data.Common.ContabilityDocumentDataTable = Rules.Document.ContabilityDocumentGetList(SearchFilter)
                Dim Balance As Double = 0.0
                Dim i As Integer
                'ciclo su quelli e togliendo quelli gia' pagati tutti
                For i = dt.Rows.Count - 1 To 0 Step -1
                    ' The loop runs from the last row backwards so marking a row deleted never
                    ' shifts the indices still to be visited; documents with a zero balance are
                    ' dropped and the others are added to Balance.
                    If dt.Rows(i).Item(dt.BalanceTotalIvaColumn.Caption) = 0 Then
                        dt.Rows(i).Delete()
                    Else
                        'mi sommo il saldo
                        Balance += dt.Rows(i).Item(dt.BalanceTotalIvaColumn.Caption)
                    End If
                Next
                '
                dt.AcceptChanges()
                ' AcceptChanges just before this removes the deleted rows for good, so the grid,
                ' the row count and btnOK_Click's loop see only open documents.
                Me.DGW.DataSource = dt
                '
                Me.lblBalance.Text = FormatNumber(Balance, 2)
                '
                Me.lblRowCount.Text = "Trovati: " & Me.DGW.RowCount
                '
            Catch ex As Exception
                MessageBox.Dialog.Show(ex)
            Finally
                Me.Cursor = Cursors.Default
                Me.DGW.Enabled = True
                ' OK is enabled only when at least one open document is shown, even after a failed
                ' load.
                Me.btnOK.Enabled = Me.DGW.RowCount > 0
            End Try
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub
#End Region
#Region "btnOK"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The amount is checked against the total shown in lblBalance, parsed back with CDbl,
            ' so the label must keep holding that number.
            If CDbl(Me.txtImport.Value) > CDbl(Me.lblBalance.Text) Then
                MessageBox.Dialog.Show("Importo inserito superiore al pagamento richiesto.", _
                                       "Errore...", _
                                       System.Windows.Forms.MessageBoxButtons.OK, _
                                       MessageBox.Dialog.Icon.Error)
            Else
                '
                Dim Payment As Data.Payment.PaymentRow
                ' TotalImportToSmear is what remains to be shared out; it shrinks by each
                ' document's share.
                Dim TotalImportToSmear As Double = CType(Me.txtImport.Value, Double)
                Dim dt As New Data.Payment.PaymentDataTable
                ' Documents get their shares in the grid's data order. Example: balances 100.00,
                ' 50.00 and 30.00 with an amount of 120.00 give 100.00 to the first, 20.00 to the
                ' second, and the third gets no payment row.
                For Each cd As DataPLAN_SDK.Data.Common.ContabilityDocumentRow In Me.DGW.DataSource
                    'istanzio il record
                    Payment = CType(dt.NewRow, Data.Payment.PaymentRow)
                    '
                    Payment.DateInsert = Today
                    Payment.DatePayment = Me.cmbDatePayment.Value
                    Payment.Description = "Data pag.: " & Me.cmbDatePayment.Value.ToShortDateString & _
                                          vbCrLf & "Operazione: " & Rules.Payment.GetPaymentTypeString(CType(Me.cmbPaymentType.SelectedValue, Rules.Payment.PaymentType)) & _
                                          vbCrLf & "Origine: " & cd.EntityDescription & _
                                          " - " & cd.SubEntityDescription & _
                                          vbCrLf & "Documento: " & cd.EntityInfo
                    Payment.EntityDescription = cd.EntityDescription
                    Payment.EntityName = cd.EntityName
                    ' A hidden bank or card list is also disabled by the payment-type handler, so
                    ' in that case 0 is stored instead of a stale selection.
                    If Me.cmbBank.Enabled Then
                        Payment.IdBank = Me.cmbBank.SelectedValue
                    Else
                        Payment.IdBank = 0
                    End If

                    If Me.cmbCard.Enabled Then
                        Payment.IdCard = CType(Me.cmbCard.SelectedValue, Int32)
                    Else
                        Payment.IdCard = 0
                    End If
                    Payment.IdDocument = CType(cd.Id, Int16)
                    Payment.IdFlow = cd.IdFlow
                    Payment.IdPaymentType = CType(Me.cmbPaymentType.SelectedValue, Int16)
                    Payment.IdPayment = 0
                    '
                    If TotalImportToSmear >= cd.BalanceTotalIva Then
                        ' A document is never paid more than its balance; only the last document
                        ' reached may get a partial amount.
                        Payment.Import = cd.BalanceTotalIva
                    Else
                        Payment.Import = TotalImportToSmear
                    End If
                    Payment.PaymentNote = Me.txtNote.Text
                    Payment.EntityInfo = cd.EntityDescription
                    Payment.SubEntityDescription = cd.SubEntityDescription
                    Payment.SubEntityType = cd.SubEntityType
                    '
                    dt.Rows.Add(Payment)
                    ' Kept to the cent, so that no rest of a sum of doubles reaches the next document.
                    TotalImportToSmear = Math.Round(TotalImportToSmear - Payment.Import, 2)
                    ' Stopping here means documents after the one that uses up the amount get no
                    ' payment row; an amount of zero still creates a zero row for the first
                    ' document.
                    If TotalImportToSmear = 0 Then Exit For
                Next
                '
                If dt.Rows.Count > 0 Then
                    ' All rows built above are passed to AddNew in one call.
                    ContabilityLibrary.Rules.Payment.AddNew(dt, 0, Nothing)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    ' Disposing the form closes it once DialogResult is set to OK.
                    Me.Dispose()
                End If
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#Region "cmbPaymentType"
    ''' <summary>
    ''' Binds the payment types for the chosen flow's profile; any other flow value leaves the new
    ''' empty table bound.
    ''' </summary>
    Private Sub cmbPaymentType_Fill()
        Try
            Dim dt As New ContabilityLibrary.Data.Payment.PaymentTypeDataTable
            Select Case Me.cmbFlow.SelectedIndex + 1
                Case DataPLAN_SDK.Rules.Common.Contability.Flow.In 'Entrata
                    dt = Rules.Payment.GetPaymentType(Rules.Payment.PaymentProfileType.IN)
                Case DataPLAN_SDK.Rules.Common.Contability.Flow.Out 'Uscita
                    dt = Rules.Payment.GetPaymentType(Rules.Payment.PaymentProfileType.OUT)
            End Select
            Me.cmbPaymentType.DisplayMember = dt.NameColumn.Caption
            Me.cmbPaymentType.ValueMember = dt.IdColumn.Caption
            ' The change handler is called directly so the bank and card lists are updated even
            ' when binding does not change the selected index.
            Me.cmbPaymentType.DataSource = dt
            '
            cmbPaymentType_SelectedIndexChanged(Me.cmbPaymentType, EventArgs.Empty)
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub
    ''' <summary>
    ''' For the In flow, transfer and card need a bank; for Out, emission, transfer and bancomat
    ''' need a bank and card needs a card. Any other type or flow hides both lists.
    ''' </summary>
    Private Sub cmbPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentType.SelectedIndexChanged
        Try
            Dim enableBank As Boolean = False
            Dim enableCard As Boolean = False
            Select Case Me.cmbFlow.SelectedIndex + 1
                Case DataPLAN_SDK.Rules.Common.Contability.Flow.In
                    Select Case Me.cmbPaymentType.SelectedValue
                        Case Rules.Payment.PaymentType.TRANSFER
                            enableBank = True
                        Case Rules.Payment.PaymentType.CARD
                            enableBank = True
                    End Select

                Case DataPLAN_SDK.Rules.Common.Contability.Flow.Out
                    Select Case Me.cmbPaymentType.SelectedValue
                        Case Rules.Payment.PaymentType.EMISSION, _
                             Rules.Payment.PaymentType.TRANSFER, _
                             Rules.Payment.PaymentType.BANCOMAT
                            enableBank = True
                        Case Rules.Payment.PaymentType.CARD
                            enableCard = True
                    End Select
            End Select


            ' Enabled and Visible are set together because btnOK_Click reads Enabled to decide
            ' whether to store the bank or card Id.
            Me.cmbBank.Enabled = enableBank
            Me.cmbBank.Visible = enableBank

            Me.cmbCard.Enabled = enableCard
            Me.cmbCard.Visible = enableCard

            ' Focus moves to the payment date, the next field to fill in.
            Me.cmbDatePayment.Focus()
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try

    End Sub
#End Region
#End Region

End Class
End Namespace
