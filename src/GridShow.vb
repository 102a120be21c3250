''' <summary>
''' A plain grid window. With a pick field it is a lookup: Enter or a double-click on a row
''' picks that row's field and closes. Without one it is a read-only list.
''' </summary>
Public Class GridShow
    Inherits System.Windows.Forms.Form
    Friend WithEvents DataGridView1 As New System.Windows.Forms.DataGridView
    Public Picked As String
    Dim mPickField As String

    Public Sub New(ByVal title As String, ByVal dtX As DataTable, ByVal field As String)
        mPickField = field
        Me.Text = title
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.StartPosition = FormStartPosition.CenterParent
        With DataGridView1
            .Dock = DockStyle.Fill
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .DataSource = dtX
        End With
        Me.Controls.Add(DataGridView1)
    End Sub

    Private Sub PickRow(ByVal rowindx As Integer)
        If Len(mPickField) = 0 Or rowindx < 0 Then
            Exit Sub
        End If
        Picked = DataGridView1.Rows(rowindx).Cells(mPickField).Value.ToString
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter And DataGridView1.CurrentRow IsNot Nothing Then
            PickRow(DataGridView1.CurrentRow.Index)
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        PickRow(e.RowIndex)
    End Sub
End Class
