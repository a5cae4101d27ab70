''' <summary>
''' Shows a file's first 256 bytes as a 16 by 16 hex grid and saves the grid back as bytes. Button1
''' must run first, since Button2 and Button3 index rows and columns it creates. Button2 fills edid
''' and the grid one 16-byte row at a time. Button3 parses every cell back into a byte in row order.
''' </summary>
Public Class Form1
    Dim a As Integer
    Dim edid(15)() As Byte
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        For a = 0 To 15
            ' Header text is the index as one hex digit, 0 to F.
            DataGridView1.Columns.Add("", a.ToString("X1"))
            DataGridView1.Columns(a).Width = 32
        Next
        For a = 0 To 15
            DataGridView1.Rows.Add()
            DataGridView1.RowHeadersWidth = 64
            DataGridView1.Rows(a).HeaderCell.Value = a.ToString("X1")
            DataGridView1.Rows(a).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
        Next
        DataGridView1.AllowUserToAddRows = False

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim filestream As IO.FileStream
        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            TextBox1.Text = OpenFileDialog1.FileName
        Else
            Return
        End If
        filestream = IO.File.Open(TextBox1.Text, IO.FileMode.Open)
        Try
            For b As Integer = 0 To 15
                ' ReDim makes a fresh zeroed row, so bytes that Read leaves unfilled, as in a file
                ' under 256 bytes, show as 00.
                ReDim edid(b)(15)
                filestream.Read(edid(b), 0, 16)
                For a = 0 To 15
                    DataGridView1.Rows(b).Cells(a).Value = edid(b)(a).ToString("X2")
                Next
            Next
        Finally
            filestream.Close()
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim filestream As IO.FileStream
        If (SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            TextBox2.Text = SaveFileDialog1.FileName
        Else
            Return
        End If
        filestream = IO.File.Open(TextBox2.Text, IO.FileMode.Create)
        Try
            For b As Integer = 0 To 15
                For a = 0 To 15
                    ' Each cell is read as base 16, so "1A" writes 26.
                    filestream.WriteByte(Convert.ToByte(CStr(DataGridView1.Rows(b).Cells(a).Value), 16))
                Next
            Next
        Finally
            filestream.Close()
        End Try
    End Sub
End Class
