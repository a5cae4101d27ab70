''' <summary>
''' Opens Form1 as the start does, through its default instance, and drives it as a user does. A
''' timer closes each dialog and message box that a click opens and keeps the message texts; a
''' closed file dialog answers Cancel, so the path already typed in TextBox1 or TextBox2 is used.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Editor As Form1 = Global.WindowsApplication1.My.MyProject.Forms.Form1
    Protected ReadOnly Opened As String = Path.GetTempFileName()
    Protected ReadOnly Saved As String = Path.GetTempFileName()

    Sub New()
        Editor.Show()
    End Sub

    Protected Function Click(item As Object) As List(Of String)
        Dim texts As New List(Of String)
        Dim closer As New Timer With {.Interval = 20}
        AddHandler closer.Tick,
            Sub()
                For Each other As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If other IsNot Editor Then
                        Dim text = other.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then texts.Add(text.GetValue(other))
                        other.Close()
                    End If
                Next
            End Sub
        closer.Start()
        item.PerformClick()
        closer.Dispose()
        Return texts
    End Function

    Protected Sub Load(data As Byte())
        File.WriteAllBytes(Opened, data)
        Editor.TextBox1.Text = Opened
        Click(Editor.Button2)
    End Sub

    Protected Function Save() As List(Of String)
        Editor.TextBox2.Text = Saved
        Return Click(Editor.Button3)
    End Function

    Protected Function Grid() As Byte()
        Return Enumerable.Range(0, 256).Select(Function(i) Convert.ToByte(Editor.DataGridView1.Rows(i \ 16).Cells(i Mod 16).Value, 16)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Editor.Close()
        File.Delete(Opened)
        File.Delete(Saved)
    End Sub
End Class
