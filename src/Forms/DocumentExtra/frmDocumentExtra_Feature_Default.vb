Imports xPlanToolkit.Windows.Form

Namespace Forms.DocumentExtra
''' <summary>
''' Lists and edits the default features of this entity (name, type, default value), kept by the
''' host. Rows can be added, changed and deleted; OK writes the changes.
''' </summary>
Public Class frmDocumentExtra_Feature_Default

#Region "Properties"

    Private m_Feature As DataPLAN_SDK.Data.Common.Feature_Entity_DefaultDataTable

#End Region

#Region "frm Events"

    Public Sub New()

        InitializeComponent()

        ColumnIdType.Items.AddRange(TypeText(5), TypeText(1))

        Try
            m_Feature = DataPLAN_SDK.Rules.Common.Feature_Entity_Default.GetList(Rules.Setting.Common.EntityName, Nothing)

            ' The grid shows and edits the type by its text, kept in a column of its own.
            m_Feature.Columns.Add("TypeText", GetType(String))
            For Each r As DataRow In m_Feature.Rows
                r.Item("TypeText") = TypeText(r.Item("IdType"))
            Next
            m_Feature.AcceptChanges()

            ' A row added in the grid starts as text with no default value.
            m_Feature.Columns("EntityName").DefaultValue = Rules.Setting.Common.EntityName
            m_Feature.Columns("TypeText").DefaultValue = TypeText(5)
            m_Feature.FeatureValueColumn.DefaultValue = String.Empty

            DGW.DataSource = m_Feature

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        End Try

    End Sub

    Private Sub frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview lets the form see Escape before the focused control.
        If (e.KeyCode = Keys.Escape) Then
            Me.Dispose()
        End If
    End Sub

#End Region

#Region "Function"

    ' The types the search knows: 5 matches a text contained in the value, any other type the
    ' whole value.
    Private Function TypeText(ByVal IdType As Object) As String
        If Not IsDBNull(IdType) AndAlso IdType = 1 Then Return "Valore esatto"
        Return "Testo (contiene)"
    End Function

    Private Function TypeId(ByVal Text As Object) As Integer
        If Not IsDBNull(Text) AndAlso Text = "Valore esatto" Then Return 1
        Return 5
    End Function

#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            DGW.EndEdit()
            Me.BindingContext(m_Feature).EndCurrentEdit()

            For Each r As DataRow In m_Feature.Select()
                Dim noName As Boolean = IsDBNull(r.Item("Name")) OrElse CStr(r.Item("Name")).Trim = String.Empty
                ' A new row left without a name is dropped.
                If noName AndAlso r.RowState = DataRowState.Added Then
                    r.Delete()
                    Continue For
                End If
                If noName Then
                    MessageBox.Dialog.Show("E' necessario inserire il nome della caratteristica.", Me.Text, MessageBoxButtons.OK, MessageBox.Dialog.Icon.Warning)
                    Exit Sub
                End If
                If IsDBNull(r.Item(m_Feature.FeatureValueColumn)) Then r.Item(m_Feature.FeatureValueColumn) = String.Empty
                If IsDBNull(r.Item("IdType")) OrElse TypeText(r.Item("IdType")) <> r.Item("TypeText") Then r.Item("IdType") = TypeId(r.Item("TypeText"))
            Next

            Me.Cursor = Cursors.WaitCursor

            DataPLAN_SDK.Rules.Common.Feature_Entity_Default.Save(Rules.Setting.Common.EntityName, m_Feature, Nothing)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            MessageBox.Dialog.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
End Namespace
