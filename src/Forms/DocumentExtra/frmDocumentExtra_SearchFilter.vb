Imports xPlanToolkit.Windows.Form

Namespace Forms.DocumentExtra
''' <summary>
''' Edits a search filter of the extra documents: number, date, person, flow and a value per
''' default feature. The filter changes only on OK.
''' </summary>
Public Class frmDocumentExtra_SearchFilter

#Region "Properties"

    Private m_Filter As Rules.DocumentExtra.SearchFilter
    ' The default features shown, with the values of the filter.
    Private m_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable

    Public ReadOnly Property Filter() As Rules.DocumentExtra.SearchFilter
        Get
            Return m_Filter
        End Get
    End Property

#End Region

#Region "frm Events"

    Public Sub New(ByVal filter As Rules.DocumentExtra.SearchFilter)

        InitializeComponent()

        ' setto le regole comuni ai Controls
        txtNumber.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing
        txtPeople.CharacterCasing = DataPLAN_SDK.Rules.Setting.Common.CharacterCasing

        m_Filter = filter

    End Sub

    ' The form is kept and shown again for each search, so it is filled each time it shows: the
    ' default features are read again and a feature added since then is offered too.
    Private Sub frm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            Me.Fill()
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes without changing the filter.
        If (e.KeyCode = Keys.Escape) Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

#End Region

#Region "Function"

    Private Sub Fill()

        txtNumber.Text = m_Filter.DocumentNumber
        dtpDate.Checked = m_Filter.DocumentDate <> String.Empty
        If dtpDate.Checked Then dtpDate.Value = CDate(m_Filter.DocumentDate)
        txtPeople.Text = m_Filter.People
        If m_Filter.IdFlow <> String.Empty Then
            cmbFlow.SelectedIndex = CInt(m_Filter.IdFlow)
        Else
            cmbFlow.SelectedIndex = 0
        End If

        ' Each default feature keeps the value the filter has for it; a new one starts empty.
        m_Feature = DataPLAN_SDK.Rules.Common.Feature_Entity_Default.GetList(Rules.Setting.Common.EntityName, Nothing)
        For Each r As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow In m_Feature
            Dim found() As DataRow = m_Filter.Feature.Select(m_Filter.Feature.IdFeatureColumn.Caption & "=" & r.IdFeature)
            If found.Length > 0 AndAlso Not IsDBNull(found(0).Item(m_Filter.Feature.FeatureValueColumn)) Then
                r.FeatureValue = found(0).Item(m_Filter.Feature.FeatureValueColumn)
            Else
                r.FeatureValue = String.Empty
            End If
        Next
        DGWFeature.DataSource = m_Feature

    End Sub

#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            DGWFeature.EndEdit()
            Me.BindingContext(DGWFeature.DataSource).EndCurrentEdit()

            ' A cleared cell holds DBNull: it means no criterion.
            For Each r As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow In m_Feature
                If IsDBNull(r.Item(m_Feature.FeatureValueColumn)) Then r.FeatureValue = String.Empty
            Next

            m_Filter.DocumentNumber = txtNumber.Text.Trim
            If dtpDate.Checked Then
                m_Filter.DocumentDate = dtpDate.Value.Date.ToShortDateString
            Else
                m_Filter.DocumentDate = String.Empty
            End If
            m_Filter.People = txtPeople.Text.Trim
            If cmbFlow.SelectedIndex > 0 Then
                m_Filter.IdFlow = CStr(cmbFlow.SelectedIndex)
            Else
                m_Filter.IdFlow = String.Empty
            End If
            m_Filter.Feature = m_Feature

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

End Class
End Namespace
