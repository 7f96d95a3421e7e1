' Edits one extra document, or enters a new one when the id is 0 or less: number, date, flow,
' person, reference, total and a value for each of the entity's default features. New reads the
' default features, then either fills the fields and feature values from the stored document or
' sets today's date and proposes a number for that year. For a new document, moving the date into
' another year proposes a number again. OK checks the number against the date's year, asks for
' confirmation, then builds a one-row table from the fields and passes it with the feature values
' to Modify or AddNew.
Imports xPlanToolkit.Windows.Form

Namespace Forms.DocumentExtra
Public Class frmDocumentExtra_Single

#Region "Properties"

    Private m_Id As Long
    ''' <summary>
    ''' Read from the stored document and written back unchanged on OK, so saving keeps the document
    ''' in or out of the bin; a new document is saved as False.
    ''' </summary>
    Private m_IsTrashed As Boolean = False
    ' The year the proposed number belongs to; a new document gets a new proposal when the date
    ' moves to another year.
    Private m_Year As Integer = 0
    ' The entity's default features, with this document's values.
    Private m_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable

#End Region

#Region "frm Events"

    Public Sub New(ByVal id As Long)

        InitializeComponent()

        ' setto le regole comuni ai Controls
        txtNumber.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing
        txtPeople.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing
        txtReference.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing

        ' copio in variabili locali l'argomento passato alla Form
        m_Id = id

        Try
            m_Feature = DataPLAN_SDK.Rules.Common.Feature_Entity_Default.GetList(Rules.Setting.Common.EntityName, Nothing)

            ' Fill and ProposeNumber both run before the grid is bound, so the grid opens on the
            ' values already placed in m_Feature.
            If (m_Id > 0) Then
                Me.Text = "Modifica documento extra..."
                Me.Fill()
            Else
                Me.Text = "Inserimento nuovo documento extra..."
                cmbFlow.SelectedIndex = 0
                ' Setting the date fires dtpDate_ValueChanged while m_Year is still 0, so that
                ' handler does nothing and the single proposal comes from the next line.
                dtpDate.Value = Today
                Me.ProposeNumber()
            End If

            DGWFeature.DataSource = m_Feature

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            ' Escape disposes the form without saving anything.
            Me.Dispose()
        End If
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        ' Only a new document whose date leaves the proposal's year gets a new number: moving from
        ' December to the next January proposes again, while a change within the same year keeps
        ' the number, even one typed by the user.
        If m_Id <= 0 AndAlso m_Year <> 0 AndAlso dtpDate.Value.Year <> m_Year Then
            Try
                Me.ProposeNumber()
            Catch ex As Exception
                MessageBox.Dialog.Show(ex)
            End Try
        End If
    End Sub

#End Region

#Region "Function"

    Private Sub ProposeNumber()
        ' m_Year is set before the number, so later date changes are compared with the year of
        ' this proposal.
        m_Year = dtpDate.Value.Year
        txtNumber.Text = Rules.DocumentExtra.GetLastNumber(m_Year, Nothing)
    End Sub

    Private Sub Fill()

        Dim row As Data.DocumentExtra.DocumentExtraRow
        ' If the document is not found, the index throws and the caller shows the error.
        row = Rules.DocumentExtra.GetSingle(m_Id, Nothing)(0)

        m_Year = row.DocumentDate.Year
        ' A null IsTrashed reads as not trashed.
        m_IsTrashed = Not row.IsIsTrashedNull AndAlso row.IsTrashed

        txtNumber.Text = If(row.IsDocumentNumberNull, "", row.DocumentNumber)
        dtpDate.Value = row.DocumentDate
        ' Only a flow equal to Out selects index 1; a null or any other flow shows index 0.
        cmbFlow.SelectedIndex = If(Not row.IsIdFlowNull AndAlso row.IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.Out, 1, 0)
        txtPeople.Text = If(row.IsPeopleNameNull, "", row.PeopleName)
        txtReference.Text = If(row.IsReferenceNull, "", row.Reference)
        txtTotal.Value = If(row.IsTotalIvaNull, 0, row.TotalIva)

        ' The document's own values take the place of the defaults; a feature it has no value
        ' for stays empty.
        Dim DT_Value As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable = Rules.DocumentExtra_Feature.GetList(m_Id, Nothing)
        For Each r As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow In m_Feature
            ' Matches on IdFeature; when several rows match, the first one is used.
            Dim found() As DataRow = DT_Value.Select(DT_Value.IdFeatureColumn.Caption & "=" & r.IdFeature)
            If found.Length > 0 Then
                r.FeatureValue = CType(found(0), DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow).FeatureValue
            Else
                r.FeatureValue = String.Empty
            End If
        Next

        ' The document's history: one row per write, change, bin and restore.
        DGWHistory.DataSource = Rules.DocumentExtra.GetHistoryList(m_Id)

    End Sub

#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            DGWFeature.EndEdit()
            ' Commits a cell still being edited into m_Feature before its values are read below.
            Me.BindingContext(DGWFeature.DataSource).EndCurrentEdit()

            ' A number already used in the date's year by another document is refused.
            If IsNumeric(txtNumber.Text) AndAlso Rules.DocumentExtra.IsNumberPresent(CShort(txtNumber.Text), dtpDate.Value.Year, m_Id, Nothing) Then
                ' Reached only for a numeric number; text that is not numeric skips the check and
                ' is saved as typed.
                MessageBox.Dialog.Show("Il numero " & txtNumber.Text & " è già presente nell'anno " & dtpDate.Value.Year & ".", Me.Text, MessageBoxButtons.OK, MessageBox.Dialog.Icon.Warning)
                Exit Sub
            End If

            If MessageBox.Dialog.Show("Sei sicuro?", Me.Text, MessageBoxButtons.YesNo, MessageBox.Dialog.Icon.Question) = System.Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                Dim tblModify As New Data.DocumentExtra.DocumentExtraDataTable
                Dim rowModify As Data.DocumentExtra.DocumentExtraRow = tblModify.NewRow

                rowModify.Id = m_Id
                rowModify.DocumentNumber = txtNumber.Text.Trim
                rowModify.DocumentDate = dtpDate.Value.Date
                ' The combo index is stored one higher: index 0 as IdFlow 1, index 1 as IdFlow 2.
                rowModify.IdFlow = cmbFlow.SelectedIndex + 1
                rowModify.PeopleName = txtPeople.Text
                rowModify.Reference = txtReference.Text
                rowModify.TotalIva = CDbl(txtTotal.Value)
                rowModify.IsTrashed = m_IsTrashed

                tblModify.Rows.Add(rowModify)

                ' A cleared cell holds DBNull: it is saved as an empty value.
                For Each r As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow In m_Feature
                    If IsDBNull(r.Item(m_Feature.FeatureValueColumn)) Then r.FeatureValue = String.Empty
                Next

                ' m_Id decides the call: above 0 the stored document is modified, otherwise a new
                ' one is added.
                If m_Id > 0 Then
                    Rules.DocumentExtra.Modify(tblModify, m_Feature, Nothing)
                Else
                    Rules.DocumentExtra.AddNew(tblModify, m_Feature, Nothing)
                End If

                ' Set only after the save returns; a failure shows the error and leaves the form
                ' open.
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
