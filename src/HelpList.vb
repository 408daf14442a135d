' The pick list: rows whose first or second column contains the filter text. Enter or a
' double-click picks the current row, Esc closes without a pick.
Public Class HelpList
    ''' <summary>
    ''' Stays empty until a row is picked; HelpShow reads it only when ShowDialog returns OK.
    ''' </summary>
    Public PickedCode As String = ""
    Dim dvList As DataView

    Public Sub New(ByVal sCaption As String, ByVal dt As DataTable, ByVal sFilter As String)
        InitializeComponent()
        Me.Text = sCaption
        dvList = dt.DefaultView
        DataGridView1.DataSource = dvList
        ' A non-empty sFilter raises TextChanged here, so the list opens already filtered.
        txtFilter.Text = sFilter
    End Sub

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        ' Single quotes are doubled for the filter syntax: O'Neil gives like '%O''Neil%'.
        Dim sLike As String = " like '%" & Replace(txtFilter.Text, "'", "''") & "%'"
        ' Only the first two columns are searched, each converted to text so that numeric codes
        ' match too.
        dvList.RowFilter = "convert([" & dvList.Table.Columns(0).ColumnName & "],'System.String')" & sLike &
            " or convert([" & dvList.Table.Columns(1).ColumnName & "],'System.String')" & sLike
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                PickRow()
                Return True
            Case Keys.Escape
                Me.Close()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' RowIndex is -1 for the header row, which picks nothing.
        If e.RowIndex > -1 Then
            PickRow()
        End If
    End Sub

    Private Sub PickRow()
        If DataGridView1.CurrentRow IsNot Nothing Then
            PickedCode = DataGridView1.CurrentRow.Cells(0).Value.ToString
            ' Setting DialogResult closes the modal form; with no current row the form stays open.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class
