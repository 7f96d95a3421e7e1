' Lists the first-note accounting documents of one month in a grid and lets the user change month,
' reload, modify, delete and print-preview them. The shared m_Filter holds the date range and
' flow; the month/year combos and arrow buttons update it, and every reload through Grid_Fill
' reads it. Each long-running handler disables the grid and tool strip and shows a wait cursor,
' restoring them in Finally even after an error. The form can also act as a picker: Space or a
' double-click (with DoubleClickModify off) sets DialogResult OK, and Id and Code expose the
' selected row to the caller.
Imports DataPLAN_SDK
Imports DataPLAN_SDK.Data.Common
Imports DataPLAN_SDK.Rules.Common

Namespace Forms.FirstNote
Public Class frmFirstNote

#Region " Declarations "

    ''' <summary>
    ''' Single filter instance kept for the form's lifetime; only its fields are changed, so
    ''' Grid_Fill always queries with the latest month range.
    ''' </summary>
    Private m_Filter As DataPLAN_SDK.Rules.Common.Contability.SearchFilter = New DataPLAN_SDK.Rules.Common.Contability.SearchFilter

#End Region

#Region " Properties "


    ''' <summary>
    ''' Reads the key from the first column of the first selected row; -1 means nothing is selected.
    ''' </summary>
    Public Overloads ReadOnly Property Id() As Long
        Get
            If DGW.SelectedRows.Count > 0 Then
                Return DGW.SelectedRows.Item(0).Cells.Item(0).Value()
            Else
                Return -1
            End If
        End Get
    End Property

    ''' <summary>
    ''' Taken from the fourth cell (index 3) of the first selected row; an empty string means no
    ''' selection.
    ''' </summary>
    Public ReadOnly Property Code() As String
        Get
            If (DGW.SelectedRows.Count > 0) Then
                Return DGW.SelectedRows(0).Cells(3).Value
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Private m_ToFilter As Boolean = False
    ''' <summary>
    ''' True makes a double-click open the modify path; False makes it close the form with OK so the
    ''' caller can read Id and Code.
    ''' </summary>
    Public DoubleClickModify As Boolean = True

#End Region

#Region " Constructors "

    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Imposta il titolo della maschera
        Me.Text = ContabilityLibrary.Rules.Setting.Common.EntityDescription & " - " & ContabilityLibrary.Rules.Document.GetSubEntityTypeString(ContabilityLibrary.Rules.Document.SubEntityType.FirstNote)
        ' Both bounds cover the whole current month: the first day through DaysInMonth, e.g. day
        ' 30 for a 30-day month.
        m_Filter.DocumentDateFrom = New Date(Today.Year, Today.Month, 1)
        m_Filter.DocumentDateTo = New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month))
        m_Filter.IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.All

        ' Imposta il mese corrente
        cmbMonth.SelectedIndex = Today.Month - 1

        ' Imposta l'anno corrente come centrale tra i 5 anni precedenti e i 5 successivi
        For index As Short = Today.Year - 5 To Today.Year + 5
            ' Fills eleven years, the current year in the middle with five on each side.
            cmbYear.Items.Add(index)
        Next
        xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, Today.Year)
    End Sub

#End Region

#Region " Form "

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid_Fill()

        ' Controllo dei permessi assegnati all'utente
        Dim hasPermission As Boolean = DataPLAN_SDK.Rules.Security.Common.CheckPermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)

        ' The same flags gate F2, Delete and double-click, because those paths call the click
        ' handlers only when the buttons are enabled.
        btnModify.Enabled = hasPermission
        btnDelete.Enabled = hasPermission
        btnModifyContext.Enabled = hasPermission
        btnDeleteContext.Enabled = hasPermission
    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Escape
                ' KeyPreview is on, so these keys reach the form before the grid handles them.
                ' The edit keys act only while their button is enabled.
                Me.Dispose()
                Exit Select
            Case Keys.F5
                Grid_Fill()
                Exit Select
            Case Keys.F2
                If Me.btnModify.Enabled Then Me.btnModify_Click(Me.btnModify, EventArgs.Empty)
                Exit Select
            Case Keys.Delete
                If Me.btnDelete.Enabled Then Me.btnDelete_Click(Me.btnDelete, EventArgs.Empty)
                Exit Select
        End Select
    End Sub

#End Region

#Region " Grid "


    ''' <summary>
    ''' Loads the list for m_Filter, binds it, selects the row at RowIndex, sorts by document date
    ''' and shows the row count. An exception, including a RowIndex beyond the loaded rows, is shown
    ''' in a dialog, and Finally always re-enables the controls.
    ''' </summary>
    Private Sub Grid_Fill(Optional ByVal RowIndex As Integer = 0)
        Try
            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim dt As ContabilityFirstNoteDocumentDataTable = DataPLAN_SDK.Rules.Common.Contability.ContabilityFirstNoteDocumentGetList(m_Filter)
            Me.DGW.DataSource = dt

            ' Guarded so an empty result does not index a missing row.
            If Me.DGW.RowCount > 0 Then Me.DGW.Rows(RowIndex).Selected = True
            DGW.Sort(DGW_DocumentDateColumn, System.ComponentModel.ListSortDirection.Ascending)
            lblRowCount.Text = "Trovati: " & DGW.RowCount
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub

#End Region

#Region " Tool Strip "

    ''' <summary>
    ''' Shared by the tool strip button, its context-menu twin, F2 and double-click. Each selected
    ''' row is opened through EntityModify using its entity name and sub-entity type columns, so
    ''' mixed kinds of documents are handled.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifyContext.Click, btnModify.Click
        Try
            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            If DGW.SelectedRows.Count = 0 Then
                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Warning)
            Else
                Dim rowSavedIndex As Integer = 0

                Dim result As DialogResult = DialogResult.None
                For Each r As DataGridViewRow In DGW.SelectedRows
                    ' CInt raises an overflow error for ids beyond Integer range; the Catch below
                    ' shows it.
                    Dim id As Long = r.Cells(0).Value
                    Dim entityName As String = r.Cells(DGW_EntityNameColumn.Name).Value
                    Dim subEntityType As Integer = r.Cells(DGW_SubEntityTypeColumn.Name).Value

                    ' Each call overwrites result, so after the loop it holds the outcome of the
                    ' last row processed.
                    result = DataPLAN_SDK.Rules.Common.Entity.EntityModify(entityName, subEntityType, CInt(id))
                Next
                ' Reloads only when that last edit returned OK, selecting the row at index 0.
                If result = DialogResult.OK Then Grid_Fill(rowSavedIndex)
            End If
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' After a Yes to the confirmation, each selected row is deleted through EntityDelete and the
    ''' grid is reloaded. If one delete throws, the loop stops, the rest stay untouched, the reload
    ''' is skipped and the error is shown.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click, btnDeleteContext.Click
        Try
            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            If DGW.SelectedRows.Count = 0 Then
                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Warning)
            Else
                If xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Sei sicuro?", "Spostamento nel cestino...", MessageBoxButtons.YesNo, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Question) = DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor

                    For Each r As DataGridViewRow In DGW.SelectedRows
                        Dim id As Long = r.Cells(0).Value
                        Dim entityName As String = r.Cells(DGW_EntityNameColumn.Name).Value
                        Dim subEntityType As Integer = r.Cells(DGW_SubEntityTypeColumn.Name).Value

                        DataPLAN_SDK.Rules.Common.Entity.EntityDelete(entityName, subEntityType, CInt(id))
                    Next

                    Grid_Fill()
                End If
            End If
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Grid_Fill()
    End Sub

    ''' <summary>
    ''' DocumentDateFrom is always a first day, so stepping it back one month keeps it on day 1, and
    ''' the end is rebuilt with DaysInMonth.
    ''' </summary>
    Private Sub btnMonthPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonthPrevious.Click
        Dim date_ As Date = m_Filter.DocumentDateFrom
        date_ = date_.AddMonths(-1)
        m_Filter.DocumentDateFrom = date_
        ' This raises Date_SelectedIndexChanged, which rebuilds both bounds from the combos while
        ' cmbYear may still show the old year; the DateTo assignment below and the year selection
        ' that follows set the range again.
        cmbMonth.SelectedIndex = date_.Month - 1
        Dim dateTo As New Date(date_.Year, date_.Month, Date.DaysInMonth(date_.Year, date_.Month))
        m_Filter.DocumentDateTo = dateTo

        ' Crossing from January into a year missing from the list inserts it at the top, keeping
        ' the list ascending.
        If Not xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, dateTo.Year) Then
            cmbYear.Items.Insert(0, dateTo.Year)
            cmbYear.SelectedIndex = 0
        End If

        Grid_Fill()
    End Sub

    ''' <summary>
    ''' Mirror of the previous-month step; a new later year is appended at the end of cmbYear.
    ''' </summary>
    Private Sub btnMonthNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonthNext.Click
        Dim date_ As Date = m_Filter.DocumentDateFrom
        date_ = date_.AddMonths(+1)
        m_Filter.DocumentDateFrom = date_
        cmbMonth.SelectedIndex = date_.Month - 1
        Dim dateTo As New Date(date_.Year, date_.Month, Date.DaysInMonth(date_.Year, date_.Month))
        m_Filter.DocumentDateTo = dateTo

        If Not xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, dateTo.Year) Then
            cmbYear.Items.Add(dateTo.Year)
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If

        Grid_Fill()
    End Sub

    ''' <summary>
    ''' Sends the bound table to the report preview, together with a Period parameter built from the
    ''' month and year texts. A missing combo selection raises an error that the Catch shows.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            Dim reportDataSource As xPlanToolkit.Windows.Form.Report.DataSourceObject
            ' The report data source name is "Common_" followed by the data source's ToString
            ' text, so the report must expect that name.
            reportDataSource.Name = "Common_" & DGW.DataSource.ToString
            reportDataSource.Value = DGW.DataSource
            Dim listOfReportDataSource As New List(Of xPlanToolkit.Windows.Form.Report.DataSourceObject)
            listOfReportDataSource.Add(reportDataSource)

            Dim lst As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            lst.Add(New Microsoft.Reporting.WinForms.ReportParameter("Period", cmbMonth.SelectedItem.ToString & " - " & cmbYear.SelectedItem.ToString))

            DataPLAN_SDK.Rules.Report.Preview( _
            ContabilityLibrary.Rules.Setting.Common.EntityName, _
            String.Empty, _
            "rptFirstNote.rdlc", _
            listOfReportDataSource, _
            ContabilityLibrary.Rules.Document.GetSubEntityTypeString(ContabilityLibrary.Rules.Document.SubEntityType.FirstNote), _
            Me.MdiParent, _
            lst _
            )
        Catch ex As Exception
            xPlanToolkit.Windows.Form.MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            Me.DGW.Enabled = True
            Me.tsMain.Enabled = True
        End Try
    End Sub

#End Region

#Region " DataGridView "

    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        Select Case (e.KeyCode)
            Case Keys.Space
                ' Setting DialogResult closes a form shown with ShowDialog, returning the current
                ' selection to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Select
        End Select
    End Sub

    Private Sub DGW_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGW.MouseDoubleClick
        If Me.DoubleClickModify Then
            If Me.btnModify.Enabled Then Me.btnModify_Click(Me.btnModify, EventArgs.Empty)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

#End Region

#Region " General "

    ''' <summary>
    ''' Rebuilds the whole month range from both combos whenever either changes: month index 1 gives
    ''' month 2, from day 1 to DaysInMonth, 28 or 29. The Count check skips the constructor's early
    ''' month change before any year is loaded.
    ''' </summary>
    Private Sub Date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged, cmbYear.SelectedIndexChanged
        If cmbYear.Items.Count > 0 Then
            m_Filter.DocumentDateFrom = New Date(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1, 1)
            m_Filter.DocumentDateTo = New Date(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1, Date.DaysInMonth(cmbYear.SelectedItem, cmbMonth.SelectedIndex + 1))
        End If
    End Sub


#End Region

End Class
End Namespace
