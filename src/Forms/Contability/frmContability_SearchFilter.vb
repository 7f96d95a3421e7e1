Imports xPlanToolkit.Windows.Form

Namespace Forms.Contability
''' <summary>
''' Search dialog of frmContability: date from, date to and flow of a Contability.SearchFilter.
''' </summary>
Public Class frmContability_SearchFilter

#Region "Declarations"
    Private m_Filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter
#End Region

#Region "Properties"
    ''' <summary>
    ''' The filter given to New, holding the values of the last OK. Its other fields are left as
    ''' they were.
    ''' </summary>
    Public ReadOnly Property Filter() As DataPLAN_SDK.Rules.Common.Contability.SearchFilter
        Get
            Return m_Filter
        End Get
    End Property
#End Region

    Public Sub New(ByVal filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter)
        MyBase.New()

        InitializeComponent()

        m_Filter = filter
    End Sub

#Region "frm Events"
    Private Sub frm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The caller keeps one dialog and changes the filter between showings (year buttons), so
        ' the controls are loaded from the filter each time the dialog shows.
        If Me.Visible Then Fill()
    End Sub
#End Region

#Region "Functions"
    Private Sub Fill()
        Try
            If m_Filter.DocumentDateFrom <> String.Empty Then dtpDateFrom.Value = CDate(m_Filter.DocumentDateFrom)
            If m_Filter.DocumentDateTo <> String.Empty Then dtpDateTo.Value = CDate(m_Filter.DocumentDateTo)
            cmbFlow.SelectedIndex = m_Filter.IdFlow
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub
#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Only OK writes into the filter; Cancel leaves it as it was.
            m_Filter.DocumentDateFrom = CStr(dtpDateFrom.Value.Date)
            m_Filter.DocumentDateTo = CStr(dtpDateTo.Value.Date)
            m_Filter.IdFlow = cmbFlow.SelectedIndex

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub
End Class
End Namespace
