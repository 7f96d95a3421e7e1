' Dialog for editing or inserting a single credit card record. The constructor stores the id; a
' positive id loads the existing row into the fields, otherwise the fields start empty. On OK,
' after a yes/no confirmation, the fields become a one-row card table that goes to Modify or
' AddNew by the same id test.
Imports DataPLAN_SDK.Rules
Imports DataPLAN_SDK.Forms
Imports DataPLAN_SDK.Data
Imports xPlanToolkit.Windows.Form
Imports ContabilityLibrary.Data.Payment


Namespace Forms.Card
Public Class frmCard_Single

    ''' <summary>
    ''' Card id; zero or negative means insert mode, and both the constructor and btnOK_Click branch
    ''' on it.
    ''' </summary>
    Private m_Id As Long


    Public Sub New(ByVal id As Long)

        InitializeComponent()

        ' setto le regole comuni ai Controls
        txtNameComplete.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing
        txtNumber.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing

        ' copio in variabili locali l'argomento passato alla Form
        m_Id = id

        If (m_Id > 0) Then
            Me.Text = "Modifica carta di credito..."
            Me.Fill()
        Else
            Me.Text = "Inserimento nuova carta di credito..."
        End If
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            ' Escape disposes the form without setting DialogResult.
            Me.Dispose()
        End If
    End Sub
    Private Sub Fill()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim row As CardRow
            ' Takes the first returned row; if none comes back, the indexing throws and the catch
            ' shows the error, leaving the fields empty.
            row = Rules.Card.GetSingle(m_Id, Nothing)(0)

            txtNameComplete.Text = row.NameComplete
            txtNumber.Text = row.CardNumber
            cmbBank.SelectedValue = row.IdBank

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim yes As Boolean
            yes = MessageBox.Dialog.Show("Sei sicuro?", Me.Text, MessageBoxButtons.YesNo, MessageBox.Dialog.Icon.Question) = System.Windows.Forms.DialogResult.Yes
            If yes Then
                ' attivo cursore di attesa...
                Me.Cursor = Cursors.WaitCursor

                ' ...creo un oggetto Table
                Dim tblModify As New Data.Payment.CardDataTable
                Dim rowModify As Data.Payment.CardRow
                rowModify = tblModify.NewRow

                ' CInt narrows the Long id; a value beyond Integer range throws, and the catch
                ' below reports it.
                rowModify.Id = CInt(m_Id)
                rowModify.NameComplete = txtNameComplete.Text
                rowModify.CardNumber = txtNumber.Text
                rowModify.IdBank = CInt(cmbBank.SelectedValue)
                rowModify.BankNameComplete = cmbBank.SelectedName

                ' lo aggiungo agli elementi da modificare
                tblModify.Rows.Add(rowModify)


                ' se sono in modalita modifica, aggiorno tabella esistente
                If m_Id > 0 Then
                    Rules.Card.Modify(tblModify, Nothing)

                    ' se sono in modalita inserimento, aggiungo una nuova tabella
                Else
                    Rules.Card.AddNew(tblModify, Nothing)
                End If

                ' Reached only if Modify or AddNew returned without throwing; setting DialogResult
                ' tells the caller the save succeeded, while a failure keeps the form open.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
End Namespace
