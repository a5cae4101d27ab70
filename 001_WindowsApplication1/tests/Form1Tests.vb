''' <summary>
''' Tests of the EDID editor form, run through FormTest's clicks with dialogs and message boxes
''' answered automatically. Edid builds a 256-byte image, Load puts it into the grid through the
''' open dialog, and Parse then clicks Button4 so that the tree is built from the grid. Each edit
''' through a menu item is checked three ways: against the grid bytes read back by Grid, against the
''' tree node texts, and against the file written by Save. Each edit must leave the extension block
''' summing to zero mod 256. A refused edit must leave the grid byte-for-byte unchanged.
''' </summary>
Public Class Form1Tests
    Inherits FormTest

    ''' <summary>
    ''' Each block starts with a header byte whose low five bits give the payload length, so
    ''' &amp;H43 has three codes, shown as "video block size:3".
    ''' </summary>
    Private Shared ReadOnly Video As Byte() = {&H43, &H90, &H4, &H3}
    Private Shared ReadOnly Audio As Byte() = {&H23, &H9, &H7, &H7}
    Private Shared ReadOnly Speaker As Byte() = {&H83, &H1, 0, 0}
    Private Shared ReadOnly Vendor As Byte() = {&H65, &H3, &HC, 0, &H10, 0}
    ''' <summary>
    ''' These are message box texts that Click collects; a refused edit is recognised by matching
    ''' them exactly as spelled.
    ''' </summary>
    Private Const Refused As String = "you reach the maxim videoformat number here"
    Private Const LastOne As String = "you must have at least one videoformat here"

    ''' <summary>
    ''' A base block and a CEA-861 extension: the data blocks, then a 27 MHz detailed timing at
    ''' the offset held in byte 2, and the checksum in the last byte.
    ''' </summary>
    Private Shared Function Edid(flags As Byte, ParamArray blocks As Byte()()) As Byte()
        Dim data(255) As Byte
        Dim body = blocks.SelectMany(Function(b) b).ToArray()
        ' This is the fixed eight-byte EDID header pattern: a zero byte, six &HFF bytes, then a
        ' zero byte.
        Dim header As Byte() = {0, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, 0}
        ' Byte 2 is 4 plus the body length, which gives where the detailed timing starts. With
        ' Video, Audio, Speaker and Vendor the body is 4+4+4+6 = 18 bytes, so byte 2 is 22, shown
        ' as "DTD offset:0x16".
        Dim extensionHeader As Byte() = {2, 3, 4 + body.Length, flags}
        header.CopyTo(data, 0)
        ' Byte 126 of the base block holds the number of extension blocks that follow.
        data(126) = 1
        extensionHeader.CopyTo(data, 128)
        body.CopyTo(data, 132)
        data(132 + body.Length) = &H8C
        data(133 + body.Length) = &HA
        ' Mod binds tighter than minus, so this is 256 minus (sum Mod 256), reduced again. A sum
        ' of 300 gives 256-44 = 212, and a sum of 512 gives 256 Mod 256 = 0, so bytes 128-255
        ' always total a multiple of 256.
        data(255) = (256 - Sum(data.Skip(128)) Mod 256) Mod 256
        Return data
    End Function

    Private Shared Function Sum(bytes As IEnumerable(Of Byte)) As Integer
        Return bytes.Sum(Function(b) CInt(b))
    End Function

    Private Shared Function Lines(nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
    End Function

    ''' <summary>
    ''' Button4 parses what the grid holds, so Load must come first. The returned collection is the
    ''' live tree, which later clicks rebuild.
    ''' </summary>
    Private Function Parse(data As Byte()) As TreeNodeCollection
        Load(data)
        Click(Editor.Button4)
        Return Editor.TreeView1.Nodes
    End Function

    <Fact>
    Sub StartShowsTheSixteenBySixteenGrid()
        Assert.Equal(16, Editor.DataGridView1.ColumnCount)
        Assert.Equal(16, Editor.DataGridView1.RowCount)
    End Sub

    <Fact>
    Sub LoadShowsEachByteAsTwoDigitHex()
        Dim data = Edid(&H70, Video, Audio, Speaker, Vendor)
        Load(data)
        ' Cells are flattened row by row, so the sequence follows byte order 0-255 and must match
        ' upper-case two-digit hex.
        Dim cells = Editor.DataGridView1.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Select(Function(c) CStr(c.Value))
        Assert.Equal(data.Select(Function(b) b.ToString("X2")), cells)
    End Sub

    <Fact>
    Sub SaveWritesTheGridAndShowsTheSumOfEachHalf()
        Dim data = Edid(&H70, Video, Audio, Speaker, Vendor)
        Load(data)
        Dim texts = Save()
        Assert.Equal(data, File.ReadAllBytes(Saved))
        ' The expected texts are the full, unreduced sums of bytes 0-127 and 128-255, each
        ' formatted as eight hex digits.
        Assert.Equal({"chsum first 8:" + Sum(data.Take(128)).ToString("X8"), "chsum second 8:" + Sum(data.Skip(128)).ToString("X8")}, texts)
    End Sub

    <Fact>
    Sub CancelledDialogsNeitherOpenNorWrite()
        Click(Editor.Button2, cancel:=True)
        Load(Edid(&H70, Video, Audio))
        Save()
        ' The single-byte content shows whether the cancelled save below still wrote the grid.
        File.WriteAllBytes(Saved, {1})
        Click(Editor.Button3, cancel:=True)
        Assert.Equal({CByte(1)}, File.ReadAllBytes(Saved))
    End Sub

    <Fact>
    Sub Button4ListsTheHeaderAndEachDataBlock()
        Dim nodes = Parse(Edid(&H70, Video, Audio, Speaker, Vendor))
        Assert.Equal({"EIA/CEA-861 information", "Revision number:3", "DTD offset:0x16", "DTV underscan unsupported", "Basic audio supported", "YCbCr 4:4:4 supported", "YCbCr 4:2:2 supported", "Native format:0",
                      "video block size:3", "Audio block size:3", "speaker block size:3", "vendor block size:5 eee registration id:030C00"}, Lines(nodes))
        ' Nodes 0-7 are the header lines, so node 8 is the first data block. Its children keep the
        ' order in which the codes appear in the block.
        Assert.Equal({"90 - 1920x1080p at 60Hz 16:9", "04 - 1280x720p  at 60Hz 16:9", "03 -  720x480p  at 60Hz 16:9"}, Lines(nodes(8).Nodes))
        Assert.Equal({"1 - LPCM 2 channels 7sf7sbd"}, Lines(nodes(9).Nodes))
        Assert.Equal({"Front L/R "}, Lines(nodes(10).Nodes))
    End Sub

    <Fact>
    Sub Button4StopsAtTheDtdOffsetAndShowsUnlistedCodesAsUnknown()
        ' Without the speaker block, the detailed timing bytes follow the vendor block directly.
        ' The parser must stop at byte 2's offset of 18, or it would read them as a further block.
        Dim nodes = Parse(Edid(&HA2, {&H43, &H90, &H5F, &H3}, Audio, Vendor))
        Assert.Equal({"EIA/CEA-861 information", "Revision number:3", "DTD offset:0x12", "DTV underscan supported", "Basic audio unsupported", "YCbCr 4:4:4 supported", "YCbCr 4:2:2 unsupported", "Native format:2",
                      "video block size:3", "Audio block size:3", "vendor block size:5 eee registration id:030C00"}, Lines(nodes))
        Assert.Equal({"90 - 1920x1080p at 60Hz 16:9", "5F -  Unknown video format  ", "03 -  720x480p  at 60Hz 16:9"}, Lines(nodes(8).Nodes))
    End Sub

    <Fact>
    Sub AddToEdidPutsTheCodeAfterTheVideoHeader()
        Dim data = Edid(&H70, Video, Audio, Speaker, Vendor)
        Parse(data)
        ' With nothing selected, the add must change no byte.
        Editor.ListBox1.SelectedIndex = -1
        Click(Editor.AddToEdidToolStripMenuItem)
        Assert.Equal(data, Grid())
        Editor.ListBox1.SelectedIndex = 5
        Click(Editor.AddToEdidToolStripMenuItem)
        Dim extension = Grid().Skip(128).ToArray()
        ' One byte is added, so the offset grows from &H16 to &H17.
        Assert.Equal(CByte(&H17), extension(2))
        ' The new code 5 goes right after the header, which becomes &H44; the old codes and the
        ' audio header shift right by one.
        Assert.Equal(New Byte() {&H44, 5, &H90, &H4, &H3, &H23}, extension.Skip(4).Take(6))
        Assert.Equal(0, Sum(extension) Mod 256)
        Assert.Equal("video block size:4", Editor.TreeView1.Nodes(8).Text)
    End Sub

    <Fact>
    Sub AddToEdidRefusesAThirtySecondFormat()
        ' A header of &H5F has a length of 31, the most that five bits hold, so a 32nd code cannot
        ' fit.
        Dim full = Enumerable.Repeat(CByte(4), 32).ToArray()
        full(0) = &H5F
        Dim data = Edid(&H70, full, Audio)
        Parse(data)
        Editor.ListBox1.SelectedIndex = 5
        Assert.Equal({Refused}, Click(Editor.AddToEdidToolStripMenuItem))
        Assert.Equal(data, Grid())
    End Sub

    <Fact>
    Sub DeleteRemovesTheVideoFormatFromTreeGridAndSavedFile()
        Dim data = Edid(&H70, Video, Audio, Speaker, Vendor)
        Dim nodes = Parse(data)
        Editor.TreeView1.SelectedNode = nodes(8).Nodes(1)
        Click(Editor.ToolStripMenuItem4)
        Assert.Equal({"90 - 1920x1080p at 60Hz 16:9", "03 -  720x480p  at 60Hz 16:9"}, Lines(Editor.TreeView1.Nodes(8).Nodes))
        Save()
        Dim extension = File.ReadAllBytes(Saved).Skip(128).ToArray()
        ' Removing code 04 shortens the block by one byte, so the offset drops from &H16 to &H15.
        Assert.Equal(CByte(&H15), extension(2))
        Assert.Equal(New Byte() {&H42, &H90}, extension.Skip(4).Take(2))
        ' Bytes after the removed code move left by one. The comparison stops before the original
        ' checksum at byte 255.
        Assert.Equal(data.Skip(128 + 7).Take(120), extension.Skip(6).Take(120))
        Assert.Equal(0, Sum(extension) Mod 256)
    End Sub

    <Fact>
    Sub DeleteKeepsTheLastVideoFormat()
        ' This block holds a single code, &H90, so deleting it must be refused.
        Dim data = Edid(&H70, {&H41, &H90}, Audio)
        Dim nodes = Parse(data)
        Editor.TreeView1.SelectedNode = nodes(8).Nodes(0)
        Assert.Contains(LastOne, Click(Editor.ToolStripMenuItem4))
        Assert.Equal(data, Grid())
    End Sub

    <Fact>
    Sub AddToAudioBlockPutsTheDescriptorAfterTheAudioHeader()
        Dim data = Edid(&H70, Video, Audio, Speaker, Vendor)
        Parse(data)
        ' With no format selected, the add must leave the grid unchanged.
        Editor.ListBox2.SelectedIndex = -1
        Click(Editor.AddToAudioBlockToolStripMenuItem)
        Assert.Equal(data, Grid())
        Editor.ListBox2.SelectedIndex = 2
        Editor.NumericUpDown1.Value = 6
        Editor.CheckBox1.Checked = True
        Editor.CheckBox2.Checked = True
        Editor.CheckBox6.Checked = True
        Click(Editor.AddToAudioBlockToolStripMenuItem)
        Dim extension = Grid().Skip(128).ToArray()
        Assert.Equal(CByte(&H19), extension(2))
        Assert.Equal(New Byte() {&H26, &H15, &H6, &H4, &H9, &H7, &H7, &H83}, extension.Skip(8).Take(8))
        Assert.Equal(0, Sum(extension) Mod 256)
    End Sub

    <Fact>
    Sub AddToAudioBlockRefusesAnEleventhDescriptor()
        ' A header of &H3E gives a length of 30, which is ten three-byte descriptors; an eleventh
        ' would need 33 bytes, more than five bits hold.
        Dim full = Enumerable.Repeat(CByte(7), 31).ToArray()
        full(0) = &H3E
        Dim data = Edid(&H70, Video, full)
        Parse(data)
        Editor.ListBox2.SelectedIndex = 1
        Assert.Equal({Refused}, Click(Editor.AddToAudioBlockToolStripMenuItem))
        Assert.Equal(data, Grid())
        Assert.Equal("Audio block size:30", Editor.TreeView1.Nodes(9).Text)
    End Sub

    <Fact>
    Sub DeleteRemovesTheAudioDescriptorFromTreeGridAndSavedFile()
        ' The audio block holds two descriptors, so the offset is 4+15 = 19; removing one
        ' three-byte descriptor gives 16, or &H10.
        Dim data = Edid(&H70, Video, {&H26, &H9, &H7, &H7, &H15, &H6, &H4}, Speaker)
        Dim nodes = Parse(data)
        Editor.TreeView1.SelectedNode = nodes(9).Nodes(0)
        Click(Editor.ToolStripMenuItem1)
        Assert.Equal({"2 - AC-3 6 channels 6sf4sbd"}, Lines(Editor.TreeView1.Nodes(9).Nodes))
        Save()
        Dim extension = File.ReadAllBytes(Saved).Skip(128).ToArray()
        Assert.Equal(CByte(&H10), extension(2))
        ' Bytes from the second descriptor onward move left by three. The comparison stops before
        ' the original checksum.
        Assert.Equal(data.Skip(128 + 12).Take(115), extension.Skip(9).Take(115))
        Assert.Equal(CByte(&H23), extension(8))
        Assert.Equal(0, Sum(extension) Mod 256)
    End Sub

    <Fact>
    Sub DeleteKeepsTheLastAudioDescriptor()
        ' With only one audio descriptor in the block, its deletion must be refused.
        Dim data = Edid(&H70, Video, Audio)
        Dim nodes = Parse(data)
        Editor.TreeView1.SelectedNode = nodes(9).Nodes(0)
        Assert.Contains(LastOne, Click(Editor.ToolStripMenuItem1))
        Assert.Equal(data, Grid())
    End Sub
End Class
