' Lists the people of one chosen entity type in a tree grouped by initial. For the selected
' person, it builds one tab of accounting documents per document type, plus a summary tab with
' totals for a year. On load, the form sets the year and fills the entity-type combo; the combo's
' change handler rebuilds the tree and selects its first person, and that selection's AfterSelect
' loads the documents. A year change reloads the selected person's documents, and a name filter
' rebuilds the tree with document loading switched off through m_LoadDocument. The combo rows and
' the image list follow one row order, so a combo index also works as an icon index.
Imports xPlanToolkit.Windows.Form
Imports xPlanToolkit.Drawing
Imports DataPLAN_SDK.Data
Imports DataPLAN_SDK.Rules
Imports ContabilityLibrary.Rules

Namespace Forms.Account
Public Class frmAccount

    ''' <summary>
    ''' Name filter kept across rebuilds: srcGrid_FilterChanged sets its Name, and every tree
    ''' rebuild passes it to EntityGetList, so a name search stays in force when the entity type
    ''' changes.
    ''' </summary>
    Private m_Filter As New DataPLAN_SDK.Rules.Common.Entity.SearchFilter
    ''' <summary>
    ''' Gate for tvPeople_AfterSelect: while False, selecting a node loads no documents.
    ''' srcGrid_FilterChanged clears it during a tree rebuild so the automatic first-person
    ''' selection does not load that person's documents.
    ''' </summary>
    Private m_LoadDocument As Boolean = True
#Region "Costruttore"
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent().
        Dim dt As New DataPLAN_SDK.Data.Common.EntityDataTable()
        ' Adds the grid's only search field, a text field captioned after the NameComplete column.
        ' That is why srcGrid_FilterChanged can read the name from items(0).
        Me.srcGrid.InsertItem("Nome:", dt.NameCompleteColumn.Caption, String.Empty, xPlanToolkit.Drawing.Format.Common.Value.Text, Nothing, "", True)
    End Sub
#End Region

    Private Sub frmAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The year is set before the combo is filled, so the first document load already uses the
        ' current year; the tree is still empty here, so the ValueChanged handler finds no
        ' selected node and does nothing.
        Me.txtYear.Value = Today.Year
        Me.cmbPeopleEntityName_Fill()
    End Sub

#Region "Filter people"
    Private Sub cmbPeopleEntityName_Fill()
        Try
            Dim dt As New DataPLAN_SDK.Data.Common.ContabilityPeopleEntityNameDataTable
            ' Entity types for both flows go into one table, so the combo offers people that
            ' appear on incoming and on outgoing documents alike.
            dt.Merge(DataPLAN_SDK.Rules.Common.Contability.ContabilityPeopleEntityNameGetList(DataPLAN_SDK.Rules.Common.Contability.Flow.In))
            dt.Merge(DataPLAN_SDK.Rules.Common.Contability.ContabilityPeopleEntityNameGetList(DataPLAN_SDK.Rules.Common.Contability.Flow.Out))

            Me.cmbPeopleEntityName.DisplayMember = dt.EntityDescriptionColumn.Caption
            Me.cmbPeopleEntityName.ValueMember = dt.EntityNameColumn.Caption
            ' Binding the table makes the rows selectable; the tree itself is built by
            ' cmbPeopleEntityName_SelectedIndexChanged once a selection exists.
            Me.cmbPeopleEntityName.DataSource = dt

            '----------------------------------------------------------------------------------------
            '[caricamento icone dei tipi entità da misc nella treeview]
            '----------------------------------------------------------------------------------------
            Me.ImageList1.Images.Clear()
            ' Icons are added in the same row order as the combo items, so the combo's
            ' SelectedIndex is later used directly as the ImageIndex of every tree node.
            For Each r As DataPLAN_SDK.Data.Common.ContabilityPeopleEntityNameRow In dt
                Me.ImageList1.Images.Add(Image.Dialog.BytesToImg(r.Image))
            Next
            '----------------------------------------------------------------------------------------

            If Me.cmbPeopleEntityName.Items.Count > 0 Then
                Me.cmbPeopleEntityName.Enabled = True
                ' Selecting the first type raises SelectedIndexChanged, which builds the tree for
                ' it; with no types the combo stays disabled and the tree stays empty.
                Me.cmbPeopleEntityName.SelectedIndex = 0
            Else
                Me.cmbPeopleEntityName.Enabled = False
            End If
            Me.lblPeople.Text = "Seleziona un people"
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub
    Private Sub cmbPeopleEntityName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPeopleEntityName.SelectedIndexChanged
        Try
            ' The tree is rebuilt from scratch on each change, so groups and people from the
            ' previous type or filter never remain.
            Me.tvPeople.Nodes.Clear()

            ' The name filter in m_Filter narrows the people of the selected entity type; rows
            ' come back in the order used to build the groups.
            Dim dt As DataPLAN_SDK.Data.Common.EntityDataTable = DataPLAN_SDK.Rules.Common.Entity.EntityGetList(m_Filter, CType(cmbPeopleEntityName.SelectedValue, String), "-1")
            Me.tvPeople.BeginUpdate()
            For Each r As DataPLAN_SDK.Data.Common.EntityRow In dt.Rows
                ' A group node's Name is the first letter, uppercased, so Find can return the
                ' existing group for later people with the same initial.
                ' An empty name goes under a blank group, since Find takes no empty key.
                Dim key As String = Mid(r.NameComplete & " ", 1, 1).ToUpper
                ' Only top-level nodes are searched, because group nodes sit at the root and
                ' person nodes below them.
                Dim n As TreeNode() = Me.tvPeople.Nodes.Find(key, False)
                Dim AbcNode As TreeNode
                If n.Length = 0 Then
                    AbcNode = New TreeNode(key)
                    AbcNode.Name = key
                    AbcNode.Tag = key
                    ' Group and person nodes both take the icon of the selected entity type, since
                    ' image i belongs to combo row i.
                    AbcNode.ImageIndex = Me.cmbPeopleEntityName.SelectedIndex
                    AbcNode.SelectedImageIndex = AbcNode.ImageIndex
                    Me.tvPeople.Nodes.Add(AbcNode)
                Else
                    AbcNode = n(0)
                End If

                Dim PeopleNode As New TreeNode(r.NameComplete)
                PeopleNode.ToolTipText = r.NameComplete
                ' The person's Id is kept in Tag; the document filter and the modify and trash
                ' commands read it from here.
                PeopleNode.Tag = r.Id
                PeopleNode.ImageIndex = Me.cmbPeopleEntityName.SelectedIndex
                PeopleNode.SelectedImageIndex = PeopleNode.ImageIndex
                AbcNode.Nodes.Add(PeopleNode)

            Next
            Me.tvPeople.EndUpdate()
            If tvPeople.Nodes.Count > 0 Then
                tvPeople.Nodes(0).Expand()
                ' A group node is only created together with its first person, so Nodes(0) always
                ' has a child. Selecting it raises AfterSelect, which loads that person's
                ' documents unless m_LoadDocument is False.
                tvPeople.SelectedNode = tvPeople.Nodes(0).Nodes(0)
            End If

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try


    End Sub
#End Region

    Private Sub tvPeople_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPeople.AfterSelect
        If m_LoadDocument Then
            Try
                If Not IsNothing(tvPeople.SelectedNode) Then
                    Dim node As TreeNode = Me.tvPeople.SelectedNode
                    Dim level As Integer = node.Level
                    ' Only person nodes (level 1) load documents; selecting a group node changes
                    ' nothing, and the tabs of the previously loaded person stay shown.
                    If level = 1 Then
                        ' The tab control stays hidden while the tabs are rebuilt; the Finally
                        ' block shows it again even after an error.
                        Me.tcDocument.Visible = False
                        '----------------------------------------------------------------------------------------------------
                        '[sostituzione di tipi documenti con tipi entità in people]
                        '----------------------------------------------------------------------------------------------------
                        Dim dt As DataPLAN_SDK.Data.Common.ContabilityDocumentEntityNameDataTable = DataPLAN_SDK.Rules.Common.Contability.ContabilityDocumentEntityNameGetList(DataPLAN_SDK.Rules.Common.Contability.Flow.All, CType(Me.cmbPeopleEntityName.SelectedValue, String))
                        '----------------------------------------------------------------------------------------------------
                        Me.tcDocument.TabPages.Clear()

                        Dim filter As New DataPLAN_SDK.Rules.Common.Contability.SearchFilter
                        ' Every document query below shares this filter; only EntityName and
                        ' SubEntityType change per tab.
                        filter.IdPeople = node.Tag
                        filter.IdFlow = DataPLAN_SDK.Rules.Common.Contability.Flow.All
                        ' The range covers the whole calendar year shown in txtYear, from the
                        ' first of January to the thirty-first of December.
                        filter.DocumentDateFrom = New Date(CInt(Me.txtYear.Value), 1, 1)
                        filter.DocumentDateTo = New Date(CInt(Me.txtYear.Value), 12, 31)

                        Dim rtp As New TabPage("Riepilogo")
                        Dim rtbl As New AccountTabPageTotalField
                        rtbl.Dock = DockStyle.Fill
                        rtp.Controls.Add(rtbl)

                        ' One grid row per document type: column 0 holds the tab name and column 1
                        ' holds its total, placed at the row's index in dt.
                        rtbl.table.RowCount = dt.Rows.Count
                        ' Each total label starts at 0 and is used as a running sum; adding a
                        ' number to the label text converts the text to a number and back. For
                        ' example, "0" plus 12.5 gives "12.5".
                        rtbl.lblIN.Text = 0
                        rtbl.lblOut.Text = 0
                        rtbl.lblPayment.Text = 0
                        rtbl.lblBalance.Text = 0

                        Me.pbDocument.Value = 0
                        Me.pbDocument.Maximum = dt.Rows.Count
                        Me.pbDocument.Visible = True
                        Me.lblPeople.Text = dt.Rows.Count & " tipi di documenti per " & node.Text
                        For Each r As DataPLAN_SDK.Data.Common.ContabilityDocumentEntityNameRow In dt
                            Dim p As New TabPage(r.SubEntityDescription)
                            Me.tcDocument.TabPages.Add(p)
                            p.Tag = r.EntityDescription & "/" & r.SubEntityType
                            Dim t As New AccountDataGrid
                            t.Dock = DockStyle.Fill
                            p.Controls.Add(t)
                            filter.EntityName = r.EntityName
                            filter.SubEntityType = r.SubEntityType
                            t.DataSource = Document.ContabilityDocumentGetList(filter)


                            Dim tls As New Label
                            tls.Text = p.Text
                            tls.TextAlign = ContentAlignment.MiddleRight
                            tls.Dock = DockStyle.Fill
                            rtbl.table.Controls.Add(tls, 0, dt.Rows.IndexOf(r))

                            Dim tl As New Label
                            ' Per-type total. Incoming and outgoing amounts both go into this one
                            ' figure, while lblIN and lblOut keep them apart.
                            tl.Text = 0


                            ' Each document counts toward In or Out by its flow. Null totals are
                            ' skipped, so a document without an amount adds nothing.
                            For Each d As DataPLAN_SDK.Data.Common.ContabilityDocumentRow In t.DataSource
                                Select Case d.IdFlow
                                    Case DataPLAN_SDK.Rules.Common.Contability.Flow.In
                                        If Not d.IsInTotalIvaNull Then
                                            tl.Text += d.InTotalIva
                                            rtbl.lblIN.Text += d.InTotalIva
                                        End If
                                        Exit Select
                                    Case DataPLAN_SDK.Rules.Common.Contability.Flow.Out
                                        If Not d.IsOutTotalIvaNull Then
                                            tl.Text += d.OutTotalIva
                                            rtbl.lblOut.Text += d.OutTotalIva
                                        End If
                                        Exit Select
                                End Select
                                ' Payment and balance totals are summed for every document,
                                ' whatever its flow.
                                If Not d.IsPaymentTotalIvaNull Then
                                    rtbl.lblPayment.Text += d.PaymentTotalIva
                                End If
                                If Not d.IsBalanceTotalIvaNull Then
                                    rtbl.lblBalance.Text += d.BalanceTotalIva
                                End If
                            Next
                            ' Formatting happens only after the loop, because the text must stay a
                            ' plain number while it is still being added to.
                            tl.Text = FormatNumber(tl.Text, 2)
                            tl.TextAlign = ContentAlignment.MiddleLeft
                            tl.Dock = DockStyle.Fill
                            rtbl.table.Controls.Add(tl, 1, dt.Rows.IndexOf(r))
                            rtbl.table.RowStyles.Add(New RowStyle(SizeType.Absolute, 30))

                            Me.pbDocument.Value += 1
                            ' Lets the progress bar repaint between document types; clicks and
                            ' keys wait until the load is over.
                            Me.pbDocument.Refresh()
                        Next

                        ' The overall totals are formatted once, after every document type has
                        ' been added in.
                        rtbl.lblIN.Text = FormatNumber(rtbl.lblIN.Text, 2)
                        rtbl.lblOut.Text = FormatNumber(rtbl.lblOut.Text, 2)
                        rtbl.lblPayment.Text = FormatNumber(rtbl.lblPayment.Text, 2)
                        rtbl.lblBalance.Text = FormatNumber(rtbl.lblBalance.Text, 2)

                        ' The summary tab is added last, once every total is complete, and put at
                        ' index 0 so it shows first: the selection moves off index 0 and back, as
                        ' the page shown follows only a change of the selected index.
                        Me.tcDocument.TabPages.Insert(0, rtp)

                        Me.tcDocument.SelectedIndex = 1
                        Me.tcDocument.SelectedIndex = 0

                        ' Focus goes back to the tree so the keyboard keeps moving through people
                        ' after the tabs are rebuilt.
                        Me.tvPeople.Focus()
                    End If
                End If
            Catch ex As Exception
                MessageBox.Dialog.Show(ex)
            Finally
                ' Runs whenever AfterSelect is allowed to load, even when no node or a group node
                ' is selected, so the tabs are never left hidden.
                Me.tcDocument.Visible = True
                pbDocument.Visible = False

            End Try
        End If
    End Sub

#Region "ToolStripMenu"
    Private Sub btnModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Try
            If Not IsNothing(tvPeople.SelectedNode) Then
                Dim node As TreeNode = Me.tvPeople.SelectedNode
                Dim level As Integer = node.Level
                If level = 1 Then
                    ' Only a person node carries an Id in its Tag; the tree is not refreshed after
                    ' the change.
                    DataPLAN_SDK.Rules.Common.Entity.EntityModify(CType(cmbPeopleEntityName.SelectedValue, String), -1, CType(node.Tag, Integer))
                End If
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub

    Private Sub btnTrash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTrash.Click
        Try
            If Not IsNothing(tvPeople.SelectedNode) Then
                Dim node As TreeNode = Me.tvPeople.SelectedNode
                Dim level As Integer = node.Level
                If level = 1 Then
                    ' The tabs and the node are removed only when the trash call returns OK. The
                    ' group node stays, even if it is left with no children.
                    If DataPLAN_SDK.Rules.Common.Entity.EntityTrash(CType(cmbPeopleEntityName.SelectedValue, String), -1, CType(node.Tag, Integer)) = Windows.Forms.DialogResult.OK Then
                        Me.tcDocument.TabPages.Clear()
                        Me.lblPeople.Text = "Seleziona un people"
                        node.Remove()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub
#End Region

    Private Sub txtYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYear.ValueChanged
        Try
            If Not IsNothing(tvPeople.SelectedNode) Then
                ' Reloads the selected node for the new year through the same path as a user
                ' selection; with no selection, nothing happens.
                Me.tvPeople_AfterSelect(tvPeople, New TreeViewEventArgs(tvPeople.SelectedNode))
            End If
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub


    Private Sub srcGrid_FilterChanged(ByVal items As System.Collections.Generic.List(Of DataPLAN_SDK.Controls.SearchGrid.Item)) Handles srcGrid.FilterChanged
        Try
            ' Only the grid's single name field is read, and it is kept in m_Filter for this and
            ' every later rebuild.
            m_Filter.Name = items(0).FieldValue
            m_LoadDocument = False
            ' Rebuilds the tree with document loading switched off, so the automatic first-person
            ' selection does not query documents.
            Me.cmbPeopleEntityName_SelectedIndexChanged(cmbPeopleEntityName, System.EventArgs.Empty)
            ' No person's documents stay shown, and the first person can be chosen with a click.
            Me.tvPeople.SelectedNode = Nothing
            Me.tcDocument.TabPages.Clear()
            Me.lblPeople.Text = "Seleziona un people"
            ' Loading is switched back on only after the selection has been cleared, so the next
            ' selection the user makes loads documents again.
            m_LoadDocument = True
        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try
    End Sub
End Class
End Namespace
