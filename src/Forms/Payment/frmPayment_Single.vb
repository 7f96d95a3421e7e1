Imports xPlanToolkit.Windows.Form

Namespace Forms.Payment
''' <summary>
''' The payments of one document, with what is left to pay, and the entry of one payment. With
''' idDocument 0 it records free movements (bank, cash or card) of the sub-entity it was opened for.
''' </summary>
Public Class frmPayment_Single

#Region " Declarations "

    Private m_IdDocument As Integer
    Private m_IdFlow As DataPLAN_SDK.Rules.Common.Contability.Flow
    Private m_EntityName As String
    Private m_EntityDescription As String
    Private m_SubEntityType As Integer
    Private m_SubEntityDescription As String
    Private m_EntityInfo As String
    Private m_Import As Double
    Private m_ForceInsert As Boolean
    ' What the listed payments of the document add up to.
    Private m_Paid As Double
    Private m_IdCard As Integer

#End Region

#Region " Properties "

    ''' <summary>The bank the bank combo opens on.</summary>
    Public Property IdBank() As Integer
        Get
            Return CInt(cmbBank.SelectedValue)
        End Get
        Set(ByVal value As Integer)
            cmbBank.SelectedValue = value
        End Set
    End Property

    ''' <summary>The card the card combo opens on.</summary>
    Public Property IdCard() As Integer
        Get
            Return m_IdCard
        End Get
        Set(ByVal value As Integer)
            m_IdCard = value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <param name="ForceInsert">Inserisce subito il residuo, senza controlli di quadratura.</param>
    Public Sub New(ByVal idDocument As Integer, _
                   ByVal IdFlow As DataPLAN_SDK.Rules.Common.Contability.Flow, _
                   ByVal EntityName As String, _
                   ByVal EntityDescription As String, _
                   ByVal SubEntityType As Integer, _
                   ByVal SubEntityDescription As String, _
                   ByVal EntityInfo As String, _
                   ByVal Import As Double, _
                   ByVal ForceInsert As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_IdDocument = idDocument
        m_IdFlow = IdFlow
        m_EntityName = EntityName
        m_EntityDescription = EntityDescription
        m_SubEntityType = SubEntityType
        m_SubEntityDescription = SubEntityDescription
        m_EntityInfo = EntityInfo
        m_Import = Import
        m_ForceInsert = ForceInsert

        Me.txtNote.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing
        Me.Text = EntityDescription & " - " & SubEntityDescription

        lblEntity.Text = EntityDescription & " - " & SubEntityDescription
        lblEntityInfo.Text = EntityInfo
        lblImport.Text = FormatNumber(Import, 2)

        ' A document has its own flow; a free movement takes it from the operation or the user.
        If IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.Out Then cmbFlow.SelectedIndex = 1 Else cmbFlow.SelectedIndex = 0
        cmbFlow.Enabled = (idDocument = 0)

        ' Amount, paid and remaining belong to a document only.
        If idDocument = 0 Then
            lblEntityInfoCaption.Text = "Riferimento:"
            Label5.Visible = False
            lblImport.Visible = False
            lblPaymentCaption.Visible = False
            lblPayment.Visible = False
            lblBalanceCaption.Visible = False
            lblBalance.Visible = False
        End If

        cmbPaymentType_Fill()
    End Sub

#End Region

#Region " Form "

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If m_IdCard > 0 Then cmbCard.SelectedValue = m_IdCard

            Grid_Fill()
            Entry_Clear()

            If m_ForceInsert AndAlso m_IdDocument > 0 Then
                ' The remaining amount goes in at once, with the first operation offered.
                If Payment_Add(False) Then Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Escape
                Me.Close()
            Case Keys.F5
                Grid_Fill()
        End Select
    End Sub

#End Region

#Region " Grid "

    ''' <summary>
    ''' The payments of the document (or the free movements of the sub-entity) and, for a
    ''' document, what they add up to and what remains.
    ''' </summary>
    Private Sub Grid_Fill()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim filter As New Rules.Payment.SearchFilter
            filter.IdDocument = m_IdDocument
            filter.EntityName = m_EntityName
            filter.SubEntityType = m_SubEntityType

            Dim dt As Data.Payment.PaymentDataTable = Rules.Payment.GetList(filter)
            Me.DGW.DataSource = dt
            Me.DGW.ClearSelection()

            m_Paid = 0
            For Each dr As Data.Payment.PaymentRow In dt
                m_Paid += dr.Import
            Next
            lblPayment.Text = FormatNumber(m_Paid, 2)
            lblBalance.Text = FormatNumber(m_Import - m_Paid, 2)
            lblRowCount.Text = "Trovati: " & DGW.RowCount
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DGW_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGW.CellFormatting
        If IsNothing(e.Value) OrElse IsDBNull(e.Value) Then Exit Sub
        If e.ColumnIndex = DGW_IdPaymentTypeColumn.Index Then
            e.Value = Rules.Payment.GetPaymentTypeString(CInt(e.Value))
            e.FormattingApplied = True
        ElseIf e.ColumnIndex = DGW_IdFlowColumn.Index Then
            e.Value = If(CInt(e.Value) = DataPLAN_SDK.Rules.Common.Contability.Flow.Out, "Uscita", "Entrata")
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>A clicked payment is shown in the entry, to be changed with "modifica".</summary>
    Private Sub DGW_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGW.CellClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            Dim dr As Data.Payment.PaymentRow = CType(CType(DGW.Rows(e.RowIndex).DataBoundItem, DataRowView).Row, Data.Payment.PaymentRow)

            xPlanToolkit.Windows.ControlUtility.ComboBox.FindByValue(cmbPaymentType, dr.IdPaymentType)
            If m_IdDocument = 0 Then cmbFlow.SelectedIndex = If(dr.IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.Out, 1, 0)
            cmbDatePayment.Value = dr.DatePayment
            If dr.IdBank > 0 Then cmbBank.SelectedValue = dr.IdBank
            If Not dr.IsIdCardNull AndAlso dr.IdCard > 0 Then cmbCard.SelectedValue = dr.IdCard
            txtImport.Value = dr.Import
            txtNote.Text = If(dr.IsPaymentNoteNull, String.Empty, dr.PaymentNote)
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

#Region " Buttons "

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            Payment_Add(True)
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Try
            If DGW.SelectedRows.Count = 0 Then
                MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Warning)
                Exit Sub
            End If

            Dim dt As Data.Payment.PaymentDataTable = Rules.Payment.GetSingle(CLng(DGW.SelectedRows(0).Cells(DGW_IdColumn.Index).Value))
            Dim dr As Data.Payment.PaymentRow = dt.Rows(0)
            Dim import As Double = CDbl(txtImport.Value)

            ' The payment's old amount is free again for its new one.
            If m_IdDocument > 0 AndAlso import > Math.Round(m_Import - m_Paid + dr.Import, 2) Then
                MessageBox.Dialog.Show("Importo inserito superiore al pagamento richiesto.", "Errore...", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Error)
                Exit Sub
            End If

            If dr.IdPaymentType = Rules.Payment.PaymentType.GIRO Then
                ' A giro keeps its banks and operation; date, note and amount go to both legs.
                dr.DatePayment = cmbDatePayment.Value.Date
                dr.Import = import
                dr.PaymentNote = txtNote.Text
            Else
                If Not Entry_Check() Then Exit Sub
                Row_Fill(dr)
            End If

            Rules.Payment.Modify(dt)

            Grid_Fill()
            Entry_Clear()
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If DGW.SelectedRows.Count = 0 Then
                MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Warning)
                Exit Sub
            End If

            If MessageBox.Dialog.Show("Sei sicuro?", "Eliminazione...", MessageBoxButtons.YesNo, MessageBox.Dialog.Icon.Question) = Windows.Forms.DialogResult.Yes Then
                For Each r As DataGridViewRow In DGW.SelectedRows
                    Rules.Payment.Delete(CInt(r.Cells(DGW_IdColumn.Index).Value))
                Next
                Grid_Fill()
                Entry_Clear()
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

#Region " Entry "

    ''' <summary>
    ''' Stores one payment from the entry. For a document, CheckRemaining refuses an amount above
    ''' what remains. Returns True when stored.
    ''' </summary>
    Private Function Payment_Add(ByVal CheckRemaining As Boolean) As Boolean
        Dim import As Double = CDbl(txtImport.Value)

        If m_IdDocument > 0 AndAlso CheckRemaining AndAlso import > Math.Round(m_Import - m_Paid, 2) Then
            MessageBox.Dialog.Show("Importo inserito superiore al pagamento richiesto.", "Errore...", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Error)
            Return False
        End If
        If Not Entry_Check() Then Return False

        Dim dt As New Data.Payment.PaymentDataTable
        Dim dr As Data.Payment.PaymentRow = CType(dt.NewRow, Data.Payment.PaymentRow)

        dr.DateInsert = Today
        dr.IdDocument = CType(m_IdDocument, Int16)
        dr.EntityName = m_EntityName
        dr.EntityDescription = m_EntityDescription
        dr.SubEntityType = CType(m_SubEntityType, Int16)
        dr.SubEntityDescription = m_SubEntityDescription
        dr.EntityInfo = m_EntityInfo
        dr.IdPayment = 0
        Row_Fill(dr)
        dt.Rows.Add(dr)

        Dim idBankDestination As Integer = 0
        If cmbBankDestination.Enabled Then idBankDestination = CInt(cmbBankDestination.SelectedValue)

        Rules.Payment.AddNew(dt, idBankDestination, Nothing)

        Grid_Fill()
        Entry_Clear()
        Return True
    End Function

    ''' <summary>Puts the entry's operation, flow, date, bank or card, amount and note in the row.</summary>
    Private Sub Row_Fill(ByVal dr As Data.Payment.PaymentRow)
        Dim type As Rules.Payment.PaymentType = CType(cmbPaymentType.SelectedValue, Rules.Payment.PaymentType)

        If m_IdDocument > 0 Then
            dr.IdFlow = m_IdFlow
        Else
            dr.IdFlow = cmbFlow.SelectedIndex + 1
        End If
        dr.DatePayment = cmbDatePayment.Value.Date
        dr.IdPaymentType = CType(type, Int16)

        ' IdBank and IdCard are 0 when their combo is not in use.
        If cmbBank.Enabled Then dr.IdBank = CInt(cmbBank.SelectedValue) Else dr.IdBank = 0
        If cmbCard.Enabled Then dr.IdCard = CInt(cmbCard.SelectedValue) Else dr.IdCard = 0

        dr.Description = "Data pag.: " & dr.DatePayment.ToShortDateString & _
                         vbCrLf & "Operazione: " & Rules.Payment.GetPaymentTypeString(type)
        If m_IdDocument > 0 Then
            dr.Description &= vbCrLf & "Origine: " & m_EntityDescription & " - " & m_SubEntityDescription & _
                              vbCrLf & "Documento: " & m_EntityInfo
        Else
            If cmbBank.Enabled Then dr.Description &= vbCrLf & "Banca: " & cmbBank.SelectedName
            If cmbCard.Enabled Then dr.Description &= vbCrLf & "Carta: " & cmbCard.SelectedName
        End If

        dr.Import = CDbl(txtImport.Value)
        dr.PaymentNote = txtNote.Text
    End Sub

    ''' <summary>A bank or card in use must be chosen.</summary>
    Private Function Entry_Check() As Boolean
        Dim message As String = String.Empty
        If IsNothing(cmbPaymentType.SelectedValue) Then message = "Selezionare un'operazione."
        If cmbBank.Enabled AndAlso IsNothing(cmbBank.SelectedValue) Then message = "Selezionare una banca."
        If cmbCard.Enabled AndAlso IsNothing(cmbCard.SelectedValue) Then message = "Selezionare una carta di credito."
        If cmbBankDestination.Enabled AndAlso IsNothing(cmbBankDestination.SelectedValue) Then message = "Selezionare la banca di destinazione."

        If message <> String.Empty Then
            MessageBox.Dialog.Show(message, "Errore...", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Error)
            Return False
        End If
        Return True
    End Function

    ''' <summary>Ready for a new payment: what remains of the document, or nothing.</summary>
    Private Sub Entry_Clear()
        If m_IdDocument > 0 Then
            txtImport.Value = Math.Round(m_Import - m_Paid, 2)
        Else
            txtImport.Value = 0
        End If
        txtNote.Text = String.Empty
    End Sub

#End Region

#Region " cmbPaymentType "

    ''' <summary>
    ''' A document offers the operations of its flow; a bank, cash or card movement those of the
    ''' bank, of the cash desk, or the card.
    ''' </summary>
    Private Sub cmbPaymentType_Fill()
        Try
            Dim dt As Data.Payment.PaymentTypeDataTable
            If m_IdDocument > 0 Then
                If m_IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.In Then
                    dt = Rules.Payment.GetPaymentType(Rules.Payment.PaymentProfileType.IN)
                Else
                    dt = Rules.Payment.GetPaymentType(Rules.Payment.PaymentProfileType.OUT)
                End If
            Else
                Select Case m_SubEntityType
                    Case Rules.Document.SubEntityType.PaymentBank
                        dt = Rules.Payment.GetPaymentType(Rules.Payment.PaymentProfileType.BANK)
                    Case Rules.Document.SubEntityType.PaymentCash
                        dt = Rules.Payment.GetPaymentType(Rules.Payment.PaymentProfileType.CASH)
                    Case Rules.Document.SubEntityType.PaymentCard
                        dt = New Data.Payment.PaymentTypeDataTable
                        Dim dr As Data.Payment.PaymentTypeRow = dt.NewRow
                        dr.Id = Rules.Payment.PaymentType.CARD
                        dr.Name = Rules.Payment.GetPaymentTypeString(Rules.Payment.PaymentType.CARD)
                        dt.Rows.Add(dr)
                    Case Else
                        dt = Rules.Payment.GetPaymentType(Rules.Payment.PaymentProfileType.ALL)
                End Select
            End If
            Me.cmbPaymentType.DisplayMember = dt.NameColumn.Caption
            Me.cmbPaymentType.ValueMember = dt.IdColumn.Caption
            Me.cmbPaymentType.DataSource = dt

            cmbPaymentType_SelectedIndexChanged(Me.cmbPaymentType, EventArgs.Empty)
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the bank or card combo the operation needs (for a document as frmPaymentSmear does;
    ''' a bank movement always on a bank, a giro also to a second one; a card movement on a card)
    ''' and, for a free movement, the flow the operation implies.
    ''' </summary>
    Private Sub cmbPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentType.SelectedIndexChanged
        Try
            If IsNothing(Me.cmbPaymentType.SelectedValue) OrElse TypeOf Me.cmbPaymentType.SelectedValue Is DataRowView Then Exit Sub
            Dim type As Rules.Payment.PaymentType = CType(Me.cmbPaymentType.SelectedValue, Rules.Payment.PaymentType)

            Dim enableBank As Boolean = False
            Dim enableCard As Boolean = False
            Dim enableBankDestination As Boolean = False

            If m_IdDocument > 0 Then
                Select Case m_IdFlow
                    Case DataPLAN_SDK.Rules.Common.Contability.Flow.In
                        Select Case type
                            Case Rules.Payment.PaymentType.TRANSFER, Rules.Payment.PaymentType.CARD
                                enableBank = True
                        End Select
                    Case DataPLAN_SDK.Rules.Common.Contability.Flow.Out
                        Select Case type
                            Case Rules.Payment.PaymentType.EMISSION, _
                                 Rules.Payment.PaymentType.TRANSFER, _
                                 Rules.Payment.PaymentType.BANCOMAT
                                enableBank = True
                            Case Rules.Payment.PaymentType.CARD
                                enableCard = True
                        End Select
                End Select
            Else
                Select Case m_SubEntityType
                    Case Rules.Document.SubEntityType.PaymentBank
                        enableBank = True
                        enableBankDestination = (type = Rules.Payment.PaymentType.GIRO)
                    Case Rules.Document.SubEntityType.PaymentCard
                        enableCard = True
                End Select

                ' As the first note places them: a deposit or a check comes in; a transfer, a levy,
                ' an emission, a debit, a giro (its first leg) or a card expense goes out; cash may
                ' go either way.
                Select Case type
                    Case Rules.Payment.PaymentType.DEPOSIT, Rules.Payment.PaymentType.CHECK
                        cmbFlow.SelectedIndex = 0
                        cmbFlow.Enabled = False
                    Case Rules.Payment.PaymentType.TRANSFER, Rules.Payment.PaymentType.LEVY, Rules.Payment.PaymentType.EMISSION, _
                         Rules.Payment.PaymentType.DEBIT, Rules.Payment.PaymentType.GIRO, _
                         Rules.Payment.PaymentType.BANCOMAT, Rules.Payment.PaymentType.CARD
                        cmbFlow.SelectedIndex = 1
                        cmbFlow.Enabled = False
                    Case Else
                        cmbFlow.Enabled = True
                End Select
            End If

            Me.cmbBank.Enabled = enableBank
            Me.cmbBank.Visible = enableBank

            Me.cmbCard.Enabled = enableCard
            Me.cmbCard.Visible = enableCard

            Me.cmbBankDestination.Enabled = enableBankDestination
            Me.cmbBankDestination.Visible = enableBankDestination
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
