''' <summary>
''' Checks the plainer editor, whose grid exists only after Button1 is clicked, so every test clicks
''' it before loading or saving.
''' </summary>
Public Class Form1Tests
    Inherits FormTest

    ''' <summary>
    ''' Each byte is 255 minus its index, so every position holds a different value and any shift or
    ''' swap shows.
    ''' </summary>
    Private Shared ReadOnly Data As Byte() = Enumerable.Range(0, 256).Select(Function(i) CByte(255 - i)).ToArray()

    <Fact>
    Sub Button1MakesTheSixteenBySixteenGrid()
        Click(Editor.Button1)
        Assert.Equal(16, Editor.DataGridView1.ColumnCount)
        Assert.Equal(16, Editor.DataGridView1.RowCount)
    End Sub

    <Fact>
    Sub Button2LoadsTheFileIntoTheGrid()
        Click(Editor.Button1)
        Load(Data)
        Assert.Equal(Data, Grid())
    End Sub

    <Fact>
    Sub Button3WritesTheGridBackAndCutsALongerFile()
        Click(Editor.Button1)
        Load(Data)
        ' A 300-byte file is already in place, so the save must replace it with exactly the 256
        ' grid bytes.
        File.WriteAllBytes(Saved, New Byte(299) {})
        Save()
        Assert.Equal(Data, File.ReadAllBytes(Saved))
    End Sub

    <Fact>
    Sub CancelledDialogsNeitherOpenNorWrite()
        Click(Editor.Button1)
        Click(Editor.Button2, cancel:=True)
        Load(Data)
        Save()
        File.WriteAllBytes(Saved, {1})
        Click(Editor.Button3, cancel:=True)
        Assert.Equal({CByte(1)}, File.ReadAllBytes(Saved))
    End Sub
End Class
