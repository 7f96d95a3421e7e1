' Loads records from Rules.DocumentExtra.GetList into a grid, filtered by a SearchFilter that a
' search dialog edits. The form also offers create, edit and trash actions and a defaults dialog.
' Every action that changes data ends by calling Grid_Fill, which reloads the whole list with the
' current filter and reselects a row. Toolbar buttons, context menu items and keyboard shortcuts
' all route to the same click handlers, and the edit actions are enabled once at load from the
' Modify permission. The form can also close with OK, through Space or a double-click when
' DoubleClickModify is False, so the caller can read Id.
Namespace Forms.DocumentExtra
Public Class frmDocumentExtra
    Inherits DataPLAN_SDK.Forms.frmBase


#Region "Properties"

    ''' <summary>
    ''' Passed to GetList on every refill; Requery replaces it only when the search dialog returns
    ''' OK.
    ''' </summary>
    Private m_Filter As Rules.DocumentExtra.SearchFilter = New Rules.DocumentExtra.SearchFilter()
    Private m_ToFilter As Boolean = False
    ''' <summary>
    ''' Created once in the constructor and reused by each Requery, so the dialog keeps its values
    ''' between searches.
    ''' </summary>
    Private m_frmSearch As frmDocumentExtra_SearchFilter
    ''' <summary>
    ''' When True a double-click opens the editor for the selection; when False it closes the form
    ''' with OK instead.
    ''' </summary>
    Public DoubleClickModify As Boolean = True

    ''' <summary>
    ''' Key of the first selected row, read from its first cell, or -1 when no row is selected.
    ''' </summary>
    Public ReadOnly Property Id() As Long
        Get

            If Me.DGW.SelectedRows.Count > 0 Then

                Return Me.DGW.SelectedRows.Item(0).Cells.Item(0).Value

            Else

                Return -1

            End If

        End Get
    End Property

#End Region


#Region "frm Events"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = Rules.Setting.Common.EntityDescription + ": riepilogo"

        ' The dialog is built around the current filter before its feature values are cleared
        ' below.
        m_frmSearch = New frmDocumentExtra_SearchFilter(m_Filter)

        'Rinizializzo i filtri UI
        For Each r As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultRow In m_Filter.Feature.Rows

            ' Empties every feature value so the first load does not filter on features.
            r.FeatureValue = String.Empty

        Next


    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The grid is filled before the permission check, so the list shows even for users who
        ' cannot edit.
        Me.Grid_Fill()

        'Setto la UI su sessione/parametri
        Dim canEdit As Boolean = DataPLAN_SDK.Rules.Security.Common.CheckPermission(Rules.Setting.Common.EntityName, DataPLAN_SDK.Rules.Security.Common.PermitionType.Modify)

        ' One Modify permission governs adding, editing and trashing alike.
        Me.btnNew.Enabled = canEdit
        Me.btnModify.Enabled = canEdit
        Me.btnDelete.Enabled = canEdit

        ' Context menu items copy the toolbar state, so they must be set after the buttons above.
        Me.btnModifyContext.Enabled = Me.btnModify.Enabled
        Me.btnDeleteContext.Enabled = Me.btnDelete.Enabled

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' These shortcuts reach the form before the grid because KeyPreview is set in the
        ' designer. The edit keys act only while their button is enabled.
        Select Case e.KeyCode

            Case Keys.Escape

                ' Escape disposes the form directly rather than closing it with a result.
                Me.Dispose()

            Case Keys.F5

                Me.Grid_Fill()

            Case Keys.F2

                If Me.btnModify.Enabled Then Me.btnModify_Click(Me.btnModify, EventArgs.Empty)

            Case Keys.F3

                If Me.btnNew.Enabled Then Me.btnNew_Click(Me.btnNew, EventArgs.Empty)

            Case Keys.Delete

                If Me.btnDelete.Enabled Then Me.btnDelete_Click(Me.btnDelete, EventArgs.Empty)

            Case Keys.F9

                ' F9 opens the defaults dialog regardless of permission.
                Me.btnFeatureDefault_Click(Me.btnFeatureDefault, EventArgs.Empty)

        End Select

    End Sub

#End Region

#Region "Query"

    Public Sub Requery()

        With m_frmSearch

            ' Cancelling leaves both the filter and the grid untouched.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                m_Filter = .Filter

            Else

                Exit Sub

            End If

        End With

        Grid_Fill()

    End Sub

    ''' <summary>
    ''' Grid and toolbar are disabled during the load and re-enabled in Finally even if GetList
    ''' throws; errors are shown to the user, not rethrown. RowIndex must be a valid index in the
    ''' reloaded list, and it defaults to the first row.
    ''' </summary>
    Private Sub Grid_Fill(Optional ByVal RowIndex As Integer = 0)

        Try

            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False

            Me.Cursor = Cursors.WaitCursor

            Dim _List As Data.DocumentExtra.DocumentExtraDataTable = Rules.DocumentExtra.GetList(m_Filter, Nothing)

            Me.DGW.DataSource = _List

            'Seleziono la riga indicata
            ' The current cell moves too, so under Mono the old selection does not stay beside it.
            If Me.DGW.RowCount > 0 Then Me.DGW.CurrentCell = Me.DGW.Rows(RowIndex).Cells(1) : Me.DGW.Rows(RowIndex).Selected = True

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

#End Region


#Region "Entity CRUD"

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, btnNewContext.Click

        ' The list is reloaded only when the editor returns OK.
        If (Rules.DocumentExtra.ShowEntity(0) = Windows.Forms.DialogResult.OK) Then Grid_Fill()

    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, btnModifyContext.Click

        Try

            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False

            Me.Cursor = Cursors.WaitCursor

            If Me.DGW.SelectedRows.Count = 0 Then

                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)

            Else

                ' Each selected row gets its own editor, and rowIndex keeps the grid index of the
                ' last row confirmed with OK. With rows 2 and 5 selected and OK only on row 2, the
                ' grid reloads with row 2 selected. If no editor returns OK, the grid is not
                ' reloaded.
                Dim rowIndex As Integer = 0
                Dim retDialog As Windows.Forms.DialogResult = Windows.Forms.DialogResult.None

                For Each r As DataGridViewRow In Me.DGW.SelectedRows

                    If Rules.DocumentExtra.ShowEntity(CInt(r.Cells(0).Value)) = Windows.Forms.DialogResult.OK Then

                        rowIndex = r.Index
                        retDialog = Windows.Forms.DialogResult.OK

                    End If

                Next

                If retDialog = Windows.Forms.DialogResult.OK Then

                    Grid_Fill(rowIndex)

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

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click, btnDeleteContext.Click

        Try

            Me.DGW.Enabled = False
            Me.tsMain.Enabled = False

            Me.Cursor = Cursors.WaitCursor

            If Me.DGW.SelectedRows.Count = 0 Then

                xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Nessuna riga selezionata", "Si sono verificati i seguenti errori:", MessageBoxButtons.OK, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Error)

            Else

                ' Nothing is trashed unless the user answers Yes; then every selected row is
                ' trashed before one reload, which selects the first row again.
                If xPlanToolkit.Windows.Form.MessageBox.Dialog.Show("Sei sicuro?", "Spostamento nel cestino...", MessageBoxButtons.YesNo, xPlanToolkit.Windows.Form.MessageBox.Dialog.Icon.Question) = Windows.Forms.DialogResult.Yes Then

                    Me.Cursor = Cursors.WaitCursor

                    For Each r As DataGridViewRow In Me.DGW.SelectedRows

                        'Cestino l'entity
                        Rules.DocumentExtra.Trash(CInt(r.Cells(0).Value), Nothing)

                        'Cestino eventuali delegati
                        If Not IsNothing(Tag) Then Tag.Trash()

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

#End Region

#Region "Feature"

    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click

        Me.Requery()

    End Sub

    Private Sub btnFeatureDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFeatureDefault.Click

        Dim frm As New frmDocumentExtra_Feature_Default()

        frm.ShowDialog()
        ' Disposed right after it closes; the grid is not reloaded here.
        frm.Dispose()

    End Sub

#End Region

    Private Sub DGW_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown

        Select Case e.KeyCode

            Case Keys.Space

                ' Space closes a modally shown form with OK so the caller can read Id.
                Me.DialogResult = Windows.Forms.DialogResult.OK

        End Select

    End Sub

    Private Sub DGW_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGW.MouseDoubleClick

        If Me.DoubleClickModify Then

            ' Editing stays blocked when the Modify button is disabled.
            If Me.btnModify.Enabled Then Me.btnModify_Click(Me.btnModify, EventArgs.Empty)

        Else

            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub

End Class
End Namespace
