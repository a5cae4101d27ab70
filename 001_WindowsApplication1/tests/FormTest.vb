''' <summary>
''' Opens Form1 as the start does, through its default instance, and drives it as a user does. A
''' timer answers each dialog and message box that a click opens with its accept button, or closes
''' it when the click is to cancel, and keeps the message texts.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Editor As Form1 = Global.WindowsApplication1.My.MyProject.Forms.Form1
    Protected ReadOnly Opened As String = Path.GetTempFileName()
    Protected ReadOnly Saved As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Sub New()
        Editor.Show()
    End Sub

    Protected Function Click(item As Object, Optional cancel As Boolean = False) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim closer As New Timer With {.Interval = 20}
        AddHandler closer.Tick,
            Sub()
                For Each other As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If other IsNot Editor AndAlso answered.Add(other) Then
                        Dim text = other.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then texts.Add(text.GetValue(other))
                        If cancel Then
                            other.Close()
                        Else
                            other.BeginInvoke(Sub() other.AcceptButton.PerformClick())
                        End If
                    End If
                Next
            End Sub
        closer.Start()
        Try
            item.PerformClick()
        Finally
            closer.Dispose()
        End Try
        Return texts
    End Function

    Protected Sub Load(data As Byte())
        File.WriteAllBytes(Opened, data)
        Editor.OpenFileDialog1.FileName = Opened
        Click(Editor.Button2)
    End Sub

    Protected Function Save() As List(Of String)
        Editor.SaveFileDialog1.FileName = Saved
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
