' A list window for accounting documents, titled with the payment subtype, that loads rows into
' DGW through ContabilityDocumentGetList using one shared SearchFilter. The filter starts at the
' current calendar year and all flows. The search dialog, the year buttons and the year combo
' change that filter, and each change ends in Grid_Fill. The modify, delete and payment actions
' run once per selected row, passing that row's own entity name and subtype, and then reload the
' grid. Id, Code, DoubleClickModify and the Space key let a caller shown this form with ShowDialog
' use it as a picker.
Imports DataPLAN_SDK.Rules.Common.Contability
Imports DataPLAN_SDK.Data.Common
Imports xPlanToolkit.Windows.Form
Namespace Forms.Payment
Public Class frmPayment
    ''' <summary>
    ''' The filter Grid_Fill reads. Requery replaces the whole object, while the year buttons and
    ''' the combo change its date fields in place.
    ''' </summary>
    Private m_Filter As New SearchFilter
    Private m_ToFilter As Boolean = False
    ''' <summary>
    ''' Built once in the constructor, and the same instance is shown on every Requery.
    ''' </summary>
    Private m_frmSearch As frmPayment_SearchFilter

    ''' <summary>
    ''' When True, a double-click opens the editor. When False, it sets DialogResult to OK so a
    ''' modal caller can read Id or Code.
    ''' </summary>
    Public DoubleClickModify As Boolean = True

    ''' <summary>
    ''' Reads the first cell of SelectedRows(0) as the key, or returns -1 when no row is selected.
    ''' </summary>
    Public ReadOnly Property Id() As Long
        Get
            If DGW.SelectedRows.Count > 0 Then
                Return CType(DGW.SelectedRows(0).Cells(0).Value, Long)
            Else
                Return -1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the fourth cell (index 3) of SelectedRows(0), or returns an empty string when no row
    ''' is selected.
    ''' </summary>
    Public ReadOnly Property Code() As String
        Get
            If DGW.SelectedRows.Count > 0 Then
                Return CType(DGW.SelectedRows(0).Cells(3).Value, String)
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        'TEMPLATE: Imposta il titolo della maschera e lo usa come string di ricerca per le autorizzazioni
        Me.Text = Rules.Setting.Common.EntityDescription & " - " & ContabilityLibrary.Rules.Document.GetSubEntityTypeString(Rules.Document.SubEntityType.Payment)

        'TEMPLATE: Imposta le date "Dal" e "Al" dei filtri
        m_Filter.DocumentDateFrom = New DateTime(Today.Year, 1, 1)
        m_Filter.DocumentDateTo = New DateTime(Today.Year, 12, 31)

        'TEMPLATE: Imposta eventuali filtri di partenza applicati alla lista (es. Stato="Attivo")
        m_Filter.IdFlow = Flow.All

        'Carica il combo di ricerca anno
        For Year As Int16 = (Today.Year - 5) To (Today.Year + 5)
            ' Fills eleven years, from five before the current year to five after, in ascending
            ' order. The year buttons rely on this order when they insert at the top or append at
            ' the end.
            cmbYear.Items.Add(Year)
        Next
        ' If this changes the selection, cmbYear_SelectedIndexChanged runs and fills the grid for
        ' the same year while the form is still being built.
        xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, Today.Year)

        ' Must come after the dates and IdFlow are set, because the dialog is handed this same
        ' filter object.
        m_frmSearch = New frmPayment_SearchFilter(m_Filter)
    End Sub
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'TEMPLATE: Permessi per la maschera
        Dim Enabled As Boolean = DataPLAN_SDK.Rules.Security.Common.CheckPermission(ContabilityLibrary.Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Write)
        btnModify.Enabled = Enabled
        btnDelete.Enabled = Enabled
        btnModifyContext.Enabled = Enabled
        btnDeleteContext.Enabled = Enabled
    End Sub
    ''' <summary>
    ''' KeyPreview is on, so these keys reach the form before the grid. Escape disposes the form
    ''' outright. The edit keys act only while their button is enabled.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'TEMPLATE: Tasti scorciatoia
        Select Case e.KeyCode
            Case Keys.Escape : Dispose()
            ' Reloads with the current filter without opening the search dialog, then selects the
            ' first row.
            Case Keys.F5 : Grid_Fill(0)
            Case Keys.F2 : If btnModify.Enabled Then btnModify_Click(btnModify, EventArgs.Empty)
            Case Keys.Delete : If btnDelete.Enabled Then btnDelete_Click(btnDelete, EventArgs.Empty)
        End Select
    End Sub
    Public Overloads Sub Requery()
        'TEMPLATE: Gestione filtri
        With m_frmSearch
            ' On Cancel, both m_Filter and the grid are left as they were.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_Filter = .Filter
            Else
                Exit Sub
            End If
        End With

        'TEMPLATE: Ricarico la griglia
        Grid_Fill()
    End Sub
    Private Sub Grid_Fill(Optional ByVal RowIndex As Integer = 0)
        Try
            Dim FilteredTable As ContabilityDocumentDataTable
            Dim DateFrom As Date
            Dim DateTo As Date

            ' Locks the grid and toolbar while loading. The Finally block unlocks them on success,
            ' on error, and on early exit.
            DGW.Enabled = False
            tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            'TEMPLATE: Popolo il nuovo Datasource
            FilteredTable = Rules.Document.ContabilityDocumentGetList(m_Filter)
            DGW.DataSource = FilteredTable
            ' RowIndex must be below RowCount. A larger value throws, and the Catch block shows
            ' the error after the new data is already bound.
            If DGW.RowCount > 0 Then DGW.Rows(RowIndex).Selected = True

            'TEMPLATE: Visualizzo il riepilogo record trovati
            DateFrom = m_Filter.DocumentDateFrom
            DateTo = m_Filter.DocumentDateTo
            ' Turns the dates into text with Visual Basic's default Date conversion, then adds the
            ' grid's row count.
            lblRowCount.Text = "Dal: " & DateFrom & " al: " & DateTo & " - Trovati: " & DGW.RowCount

        Catch ex As Exception
            ' Errors are shown to the user and not passed on, so callers of Grid_Fill never see an
            ' exception.
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            DGW.Enabled = True
            tsMain.Enabled = True
        End Try
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, btnModifyContext.Click
        Try
            Dim RowIndex As Integer
            Dim Result As DialogResult

            DGW.Enabled = False
            tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' Exit Sub inside Try still runs Finally, so the controls are re-enabled.
            If DGW.SelectedRows.Count = 0 Then
                MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Error)
                Exit Sub
            End If

            'TEMPLATE: Lancio la form sulle righe selezionate
            RowIndex = 0
            ' Result starts as None, and RowIndex stays 0, so a reload always reselects the first
            ' row rather than the edited one.
            Result = Windows.Forms.DialogResult.None

            ' Each selected row opens its own editor through EntityModify, using the row's own
            ' entity name and subtype; Result keeps the last editor's answer.
            For Each Row As DataGridViewRow In DGW.SelectedRows
                Dim Id As Long = Row.Cells(0).Value
                Dim EntityName As String = Row.Cells(DGW_EntityNameColumn.Name).Value
                Dim SubEntityType As Integer = Row.Cells(DGW_SubEntityTypeColumn.Name).Value

                Result = DataPLAN_SDK.Rules.Common.Entity.EntityModify(EntityName, SubEntityType, CInt(Id))
            Next
            ' Only the value from the last editor counts. If an earlier row was saved with OK and
            ' the last one was cancelled, the grid is not reloaded.
            If Result = Windows.Forms.DialogResult.OK Then Grid_Fill(RowIndex)

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            DGW.Enabled = True
            tsMain.Enabled = True
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click, btnDeleteContext.Click
        Try
            DGW.Enabled = False
            tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            If DGW.SelectedRows.Count = 0 Then
                MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Error)
                Exit Sub
            Else
                ' One confirmation covers every selected row.
                If MessageBox.Dialog.Show("Sei sicuro?", "Spostamento nel cestino...", MessageBoxButtons.YesNo, MessageBox.Dialog.Icon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor

                    'TEMPLATE: Spostamento nel cestino
                    For Each Row As DataGridViewRow In DGW.SelectedRows
                        Dim Id As Long = Row.Cells(0).Value
                        Dim EntityName As String = Row.Cells(DGW_EntityNameColumn.Name).Value
                        Dim SubEntityType As Integer = Row.Cells(DGW_SubEntityTypeColumn.Name).Value

                        ' Each row is moved to the recycle bin by its own call. If one call
                        ' throws, the rows before it stay moved and the reload below is skipped.
                        DataPLAN_SDK.Rules.Common.Entity.EntityDelete(EntityName, SubEntityType, CInt(Id))
                    Next
                    Grid_Fill()
                End If
            End If

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            DGW.Enabled = True
            tsMain.Enabled = True
        End Try
    End Sub

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        '---------------------------------------------------------------------------
        'Caricamento griglia
        '---------------------------------------------------------------------------
        Requery()
    End Sub

    Private Sub btnYearPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYearPrevious.Click
        '---------------------------------------------------------------------------
        'Passa all'anno precedente
        '---------------------------------------------------------------------------
        Dim OldDateFrom As Date = m_Filter.DocumentDateFrom

        'Imposto il filtro
        m_Filter.DocumentDateFrom = New DateTime(OldDateFrom.AddYears(-1).Year, 1, 1)
        ' The new range comes from the year of the current start date. For example, a start of 1
        ' March in year Y gives 1 January to 31 December of Y-1.
        m_Filter.DocumentDateTo = New DateTime(OldDateFrom.AddYears(-1).Year, 12, 31)

        'Aggiorno il combo
        If xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, New DateTime(OldDateFrom.AddYears(-1).Year, 12, 31).Year) = False Then
            ' A missing earlier year goes at the top to keep the ascending order. Selecting it
            ' raises SelectedIndexChanged, which sets the same range again and fills the grid.
            cmbYear.Items.Insert(0, New DateTime(OldDateFrom.AddYears(-1).Year, 12, 31).Year)
            cmbYear.SelectedIndex = 0
        End If
    End Sub
    Private Sub btnYearNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYearNext.Click
        '---------------------------------------------------------------------------
        'Passa all'anno successivo
        '---------------------------------------------------------------------------
        Dim OldDateFrom As Date = m_Filter.DocumentDateFrom

        'Imposto il filtro
        m_Filter.DocumentDateFrom = New DateTime(OldDateFrom.AddYears(1).Year, 1, 1)
        ' Same as the previous-year step, but with one year added. A start date anywhere in year Y
        ' gives the full calendar year Y+1.
        m_Filter.DocumentDateTo = New DateTime(OldDateFrom.AddYears(1).Year, 12, 31)

        'Aggiorno il combo
        If xPlanToolkit.Windows.ControlUtility.ComboBox.FindByText(cmbYear, New DateTime(OldDateFrom.AddYears(1).Year, 12, 31).Year) = False Then
            ' A missing later year is added at the end, and selecting the last index refreshes the
            ' grid through the combo's handler.
            cmbYear.Items.Add(New DateTime(OldDateFrom.AddYears(1).Year, 12, 31).Year)
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If
    End Sub

    Private Sub btnPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPayment.ButtonClick, btnPaymentContext.Click
        Try
            DGW.Enabled = False
            tsMain.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            If DGW.SelectedRows.Count = 0 Then
                MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, MessageBox.Dialog.Icon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            'ITERAZIONE delle righe selezionate
            For Each Row As DataGridViewRow In DGW.SelectedRows
                Dim Id As Long = Row.Cells(0).Value
                ' The flow cell is converted with CInt and then treated as a Flow value. It
                ' decides which VAT total column to read.
                Dim IdFlow As Flow = CInt(Row.Cells(DGW_IdFlowColumn.Name).Value)
                Dim EntityName As String = Row.Cells(DGW_EntityNameColumn.Name).Value
                Dim EntityDescription As String = Row.Cells(DGW_EntityDescriptionColumn.Name).Value
                Dim SubEntityType As Integer = Row.Cells(DGW_SubEntityTypeColumn.Name).Value
                Dim SubEntityDescription As String = Row.Cells(DGW_SubEntityDescriptionColumn.Name).Value
                Dim Name As String = Row.Cells(DGW_NameColumn.Name).Value
                Dim TotalIva As Double

                Select Case IdFlow
                    ' Only Flow.In and Flow.Out read a total. Any other flow value leaves TotalIva
                    ' at 0.
                    Case Flow.In : TotalIva = Row.Cells(DGW_InTotalIvaColumn.Name).Value
                    Case Flow.Out : TotalIva = Row.Cells(DGW_OutTotalIvaColumn.Name).Value
                End Select

                ' Called once per selected row, with False as the last argument. The grid reloads
                ' after all rows, whatever each call returned.
                Rules.Payment.ShowEntity(CInt(Id), IdFlow, EntityName, EntityDescription, SubEntityType, SubEntityDescription, Name, TotalIva, False)
            Next

            Grid_Fill()

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
            DGW.Enabled = True
            tsMain.Enabled = True
        End Try
    End Sub
    Private Sub btnSmear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmear.Click, btnSmearContext.Click
        Try
            Dim Form As frmPaymentSmear = New frmPaymentSmear()

            With Form
                ' The grid reloads only when the form returns OK, and the form is disposed either
                ' way.
                If .ShowDialog() = DialogResult.OK Then
                    Grid_Fill()
                End If
                .Dispose()
            End With

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub DGW_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                ' When this form was opened with ShowDialog, setting DialogResult closes it and
                ' returns OK, so the caller can read Id and Code.
                DialogResult = Windows.Forms.DialogResult.OK
        End Select
    End Sub
    Private Sub DGW_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGW.MouseDoubleClick
        If DoubleClickModify = True Then
            If btnModify.Enabled Then btnModify_Click(btnModify, EventArgs.Empty)
        Else
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        ' Uses the Int16 year stored in the combo to build the full calendar range, then reloads
        ' the grid.
        If cmbYear.Items.Count > 0 Then
            m_Filter.DocumentDateFrom = New DateTime(cmbYear.SelectedItem, 1, 1)
            m_Filter.DocumentDateTo = New DateTime(cmbYear.SelectedItem, 12, 31)
            Grid_Fill()
        End If
    End Sub
End Class
End Namespace
