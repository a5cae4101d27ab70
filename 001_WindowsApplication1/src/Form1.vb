''' <summary>
''' Edits a 256-byte EDID image shown as a 16×16 hex grid, and decodes its second 128 bytes as a CEA
''' extension. A load copies grid rows 8-15 into the flat extblock array. Parsing walks that array's
''' data blocks into TreeView1, and records the position and length of the audio and video blocks in
''' audiopoint, videopoint, audioformatnumber and videoformatnumber. The context-menu add and delete
''' handlers rely on those values, so parsing must run before any edit. Each edit shifts bytes,
''' adjusts the offset in byte 2, recomputes the checksum in byte 127, rewrites the grid and parses
''' again. Saving writes the grid cells, not extblock, back to the file.
''' </summary>
Public Class Form1
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Form-level loop variable, reused as the column counter by Button1_Click and Button2_Click.
    ''' </summary>
    Dim a As Integer
    ''' <summary>
    ''' Indexed by the 4-bit format code of a short audio descriptor, so its 16 entries cover every
    ''' code.
    ''' </summary>
    Dim audioformats As String() = {"???", "LPCM", "AC-3", "MPEG1", "MP3", "MPEG2", "AAC", "DTS", "ATRAC", "SACD", "DD+", "DTS-HD", "MLP/DOLBY True HD", "DST_AUDIO", "WMA PRO", "???"}
    Dim audiosamplerate As String() = {"32", "44", "48", "88", "96", "176", "192"}
    Dim audiosamplebit As String() = {"16", "20", "24"}
    ''' <summary>
    ''' Indexed by a short video descriptor code with bit 7 cleared.
    ''' </summary>
    Dim videoformats As String() = {" Unknown video format  ", " 640x480p  at 60Hz  4:3", " 720x480p  at 60Hz  4:3", " 720x480p  at 60Hz 16:9", "1280x720p  at 60Hz 16:9", "1920x1080i at 60Hz 16:9", " 720x480i  at 60Hz  4:3", " 720x480i  at 60Hz 16:9", " 720x240p  at 60Hz  4:3", " 720x240p  at 60Hz 16:9", "2880x480i  at 60Hz  4:3", "2880x480i  at 60Hz 16:9", "2880x240p  at 60Hz  4:3", "2880x240p  at 60Hz 16:9", "1440x480p  at 60Hz  4:3", "1440x480p  at 60Hz 16:9", "1920x1080p at 60Hz 16:9", " 720x576p  at 50Hz  4:3", " 720x576p  at 50Hz 16:9", "1280x720p  at 50Hz 16:9", "1920x1080i at 50Hz 16:9", " 720x576i  at 50Hz  4:3", " 720x576i  at 50Hz 16:9", " 720x288p  at 50Hz  4:3", " 720x288p  at 50Hz 16:9", "2880x576i  at 50Hz  4:3", "2880x576i  at 50Hz 16:9", "2880x288p  at 50Hz  4:3", "2880x288p  at 50Hz 16:9", "1440x576p  at 50Hz  4:3", "1440x576p  at 50Hz 16:9", "1920x1080p at 50Hz 16:9", "1920x1080p at 24Hz 16:9", "1920x1080p at 25Hz 16:9", "1920x1080p at 30Hz 16:9"}
    ''' <summary>
    ''' Jagged array of 16 rows; each row is allocated only when a file is loaded, so parsing needs
    ''' a prior load.
    ''' </summary>
    Dim edid(15)() As Byte
    ''' <summary>
    ''' Filled by Button4_Click: the header offsets in extblock of the last audio and video blocks
    ''' found, and the 5-bit length fields of those blocks.
    ''' </summary>
    Dim audiopoint, videopoint, videoformatnumber, audioformatnumber, speakerpoint As Integer
    ''' <summary>
    ''' Indices 0-127 mirror grid rows 8-15, so grid row r, column c is extblock((r - 8) * 16 + c).
    ''' </summary>
    Dim extblock(128) As Byte
    ''' <summary>
    ''' Builds the 16 hex-labelled columns and rows that every other handler addresses as
    ''' Rows(0-15).Cells(0-15); Form1_Load runs it at startup.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For a = 0 To 15
            DataGridView1.Columns.Add("", a.ToString("X1"))
            DataGridView1.Columns(a).Width = 36
        Next
        For a = 0 To 15
            DataGridView1.Rows.Add()
            DataGridView1.RowHeadersWidth = 64
            DataGridView1.Rows(a).HeaderCell.Value = a.ToString("X1")
            DataGridView1.Rows(a).HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
        Next
        ' Without the blank new-row placeholder the grid holds exactly the 16 rows that the save
        ' loop reads.
        DataGridView1.AllowUserToAddRows = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        Else
            Return
        End If

        ' FileMode.Open throws if the chosen file has vanished.
        Dim fs As IO.FileStream = IO.File.Open(TextBox1.Text, IO.FileMode.Open)

        For b = 0 To 15
            ReDim edid(b)(15)
            ' The count returned by Read is not checked, and ReDim gives a zeroed row, so a
            ' 128-byte file shows rows 8-15 as 00.
            fs.Read(edid(b), 0, 16)
            For a = 0 To 15
                DataGridView1.Rows(b).Cells(a).Value = edid(b)(a).ToString("X2")
            Next
        Next

        fs.Close()
        ' Flattens rows 8-15; for example row 9, column 2 lands in extblock(18).
        For b = 0 To 7
            For c = 0 To 15
                extblock(b * 16 + c) = edid(b + 8)(c)
            Next
        Next

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox2.Text = SaveFileDialog1.FileName
        Else
            Return
        End If

        Dim fs As IO.FileStream = IO.File.Open(TextBox2.Text, IO.FileMode.OpenOrCreate)
        Dim chsum As Integer = 0

        Try
            'save data to file
            For b = 0 To 15
                For a = 0 To 15
                    ' Each cell's text is read as hex through the "&h" prefix; a cell that is not
                    ' hex, or is above FF, throws, and Finally still closes the stream.
                    fs.WriteByte(CByte("&h" + DataGridView1.Rows(b).Cells(a).Value))
                    ' A block whose byte 127 was set by RefreshExtension sums to a multiple of
                    ' 256, so its total ends in 00.
                    chsum += CByte("&h" + DataGridView1.Rows(b).Cells(a).Value)
                Next
                If (b = 7) Then
                    MessageBox.Show("chsum first 8:" + chsum.ToString("X8"))
                    ' The second total starts again, so it sums rows 8-15 alone.
                    chsum = 0
                End If
                If (b = 15) Then
                    MessageBox.Show("chsum second 8:" + chsum.ToString("X8"))
                End If
            Next
        Finally
            fs.Close()
        End Try

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' parse editing data into tree
        Dim nodeindex, page, index, length, blockcount, i, j As Integer
        ' Edit handlers call this again after every change, so the tree is rebuilt from scratch.
        TreeView1.Nodes.Clear()
        'cea extension version
        'revision number
        If (edid(8)(0) = 2) Then
            TreeView1.Nodes.Add("EIA/CEA-861 information")
        End If
        TreeView1.Nodes.Add("Revision number:" + edid(8)(1).ToString())
        ' dtd offset
        TreeView1.Nodes.Add("DTD offset:0x" + extblock(2).ToString("X2"))
        ' underscan supported
        If edid(8)(3) And &H80 Then
            TreeView1.Nodes.Add("DTV underscan supported")
        Else
            TreeView1.Nodes.Add("DTV underscan unsupported")
        End If
        ' basic audio supported
        If edid(8)(3) And &H40 Then
            TreeView1.Nodes.Add("Basic audio supported")
        Else
            TreeView1.Nodes.Add("Basic audio unsupported")
        End If
        ' YCbCr 4:4:4 supported
        If edid(8)(3) And &H20 Then
            TreeView1.Nodes.Add("YCbCr 4:4:4 supported")
        Else
            TreeView1.Nodes.Add("YCbCr 4:4:4 unsupported")
        End If
        'YCbCr 4:2:2 supported
        If edid(8)(3) And &H10 Then
            TreeView1.Nodes.Add("YCbCr 4:2:2 supported")
        Else
            TreeView1.Nodes.Add("YCbCr 4:2:2 unsupported")
        End If
        ' Native format
        TreeView1.Nodes.Add("Native format:" + (edid(8)(3) And &HF).ToString())
        ' parsing data block
        page = 4
        length = 0
        blockcount = 0
        ' At most four passes run, so at most four data blocks are shown.
        Do
            ' The node count before adding is the index of the node this pass may add; the test
            ' further down uses it to tell whether a known tag matched.
            nodeindex = TreeView1.Nodes().Count()
            'audioblock disption and contextmenu 
            If extblock(page) >> 5 = 1 Then
                audiopoint = page
                length = (extblock(page) And &H1F)
                audioformatnumber = length
                TreeView1.Nodes.Add("Audio block size:" + length.ToString)
                TreeView1.Nodes(nodeindex).ContextMenuStrip = ContextMenuStrip2
                For i = 0 To length \ 3 - 1
                    ' Bits 6-3 of a descriptor's first byte are the format code, and bits 2-0 are
                    ' the channel count minus one.
                    index = (extblock(page + (i * 3) + 1) And &H78) >> 3
                    TreeView1.Nodes(nodeindex).Nodes.Add(index.ToString + " - " + audioformats(index) + " " + ((extblock(page + (i * 3) + 1) And &H7) + 1).ToString + " channels " + extblock(page + (i * 3) + 2).ToString + "sf" + extblock(page + (i * 3) + 3).ToString + "sbd")
                    TreeView1.Nodes(nodeindex).Nodes(TreeView1.Nodes(nodeindex).Nodes().Count() - 1).ContextMenuStrip = ContextMenuStrip1
                Next
            End If
            'videoblock disption and contextmenu 
            If extblock(page) >> 5 = 2 Then
                videopoint = page
                length = (extblock(page) And &H1F)
                videoformatnumber = length
                TreeView1.Nodes.Add("video block size:" + length.ToString)
                TreeView1.Nodes(nodeindex).ContextMenuStrip = ContextMenuStrip1
                For j = 1 To length
                    ' Bit 7 marks a native format, so it is masked off before the table lookup; a
                    ' code past the table shows as entry 0, the unknown format.
                    TreeView1.Nodes(nodeindex).Nodes.Add(extblock(page + j).ToString("X2") + " - " + videoformats(If((extblock(page + j) And &H7F) < videoformats.Length, extblock(page + j) And &H7F, 0)))
                Next
            End If
            'vendor specific data block
            If extblock(page) >> 5 = 3 Then
                length = (extblock(page) And &H1F)
                TreeView1.Nodes.Add("vendor block size:" + length.ToString + " eee registration id:" + extblock(page + 1).ToString("X2") + extblock(page + 2).ToString("X2") + extblock(page + 3).ToString("X2"))
            End If
            'speaker data block
            If extblock(page) >> 5 = 4 Then
                length = (extblock(page) And &H1F)
                TreeView1.Nodes.Add("speaker block size:" + length.ToString)
                If (extblock(page + 1) And &H1) = &H1 Then
                    TreeView1.Nodes(nodeindex).Nodes.Add("Front L/R ")
                End If
                If (extblock(page + 1) And &H2) = &H2 Then
                    TreeView1.Nodes(nodeindex).Nodes.Add("LFE ")
                End If
                If (extblock(page + 1) And &H4) = &H4 Then
                    TreeView1.Nodes(nodeindex).Nodes.Add("Rear L/R ")
                End If
                If (extblock(page + 1) And &H8) = &H8 Then
                    TreeView1.Nodes(nodeindex).Nodes.Add("Front Center ")
                End If
                If (extblock(page + 1) And &H10) = &H10 Then
                    TreeView1.Nodes(nodeindex).Nodes.Add("Rear Center ")
                End If
                If (extblock(page + 1) And &H20) = &H20 Then
                    TreeView1.Nodes(nodeindex).Nodes.Add("Front L/R Center ")
                End If
                If (extblock(page + 1) And &H40) = &H40 Then
                    TreeView1.Nodes(nodeindex).Nodes.Add("Rear L/R Center")
                End If

            End If
            ' Page moves only when one of tags 1-4 added a node. An unknown tag leaves page
            ' unchanged, so the remaining passes read the same header until blockcount ends the
            ' loop.
            If nodeindex <> TreeView1.Nodes().Count() Then
                page = page + length + 1
            End If
            ' Example: offset 0x15 with blocks at 4 (length 6) and 11 (length 9) gives pages 11
            ' and 21, and parsing stops at 21.
            If page >= extblock(2) Then
                Exit Do
            End If
            blockcount = blockcount + 1
        Loop Until blockcount > 3

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' A right click first selects the node under the pointer, because the delete handlers use
    ''' SelectedNode.Index as the descriptor position.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        Dim clickednode As TreeNode
        'set selected node while right click before show menustrip
        clickednode = TreeView1.GetNodeAt(e.X, e.Y)
        If Not (clickednode Is Nothing) Then
            TreeView1.SelectedNode = clickednode
        End If
    End Sub

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        MessageBox.Show("add was selected")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim a As Integer
        MessageBox.Show(TreeView1.SelectedNode.Index.ToString)
        ' A video length of 1 means one descriptor is left, so the delete is refused.
        If videoformatnumber = 1 Then
            MessageBox.Show("you must have at least one videoformat here")
            Return
        End If
        ' Keeps tag bits 7-5 and lowers the length; for example, 0x45 becomes 0x44.
        extblock(videopoint) = (extblock(videopoint) >> 5 << 5) + videoformatnumber - 1
        ' Descriptor i sits at videopoint + i + 1; the bytes after it move left by one, and byte
        ' 127 is recomputed afterwards.
        For a = videopoint + TreeView1.SelectedNode.Index + 1 To 126
            extblock(a) = extblock(a + 1)
        Next
        ' The data after the blocks moved up by one, so the offset in byte 2 follows it.
        extblock(2) = extblock(2) - 1
        RefreshExtension()
        ' Parsing again refreshes videopoint and videoformatnumber for the next edit.
        Button4_Click(sender, e)

    End Sub

    ''' <summary>
    ''' This brings rows 8-15 of the grid and the checksum in byte 127 up to date with extblock
    ''' after a delete, the way the add handlers do.
    ''' </summary>
    Private Sub RefreshExtension()
        Dim chksum, index As Integer
        chksum = 0
        For index = 0 To 127
            ' The sum includes the old byte 127; it is subtracted out below.
            chksum = chksum + extblock(index)
            ' Example: index 37 goes to row 10, column 5.
            DataGridView1.Rows(index \ 16 + 8).Cells(index Mod 16).Value = extblock(index).ToString("X2")
        Next
        ' Example: bytes 0-126 summing to 0x1234 give -0x1234 And 0xFF = 0xCC, and 0x34 + 0xCC =
        ' 0x100.
        chksum = 0 - (chksum - extblock(127))
        extblock(127) = (chksum And &HFF)
        ' The loop above wrote the old byte 127 to this cell, so it is written again.
        DataGridView1.Rows(15).Cells(15).Value = extblock(127).ToString("X2")
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' IndexFromPoint returns -1 over empty space, which clears the selection, and the add
        ' handlers then return early.
        ListBox1.SelectedIndex = ListBox1.IndexFromPoint(e.X, e.Y)
    End Sub

    Private Sub AddToEdidToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToEdidToolStripMenuItem.Click
        Dim chksum As Integer
        Dim index, a As Integer
        ' 31 is the largest value the 5-bit length field holds.
        If videoformatnumber = 31 Then
            MessageBox.Show("you reach the maxim videoformat number here")
            Return
        End If
        If ListBox1.SelectedIndex < 0 Then
            Return
        End If
        extblock(videopoint) = (extblock(videopoint) >> 5 << 5) + videoformatnumber + 1
        index = 0
        ' Copies back to front, so each byte moves right before it is overwritten; the old byte
        ' 127 drops off and is recomputed below.
        For a = 0 To 127 - videopoint - 1
            extblock(127 - a) = extblock(127 - a - 1)
        Next
        ' The new code goes first in the block, and the list position itself becomes the stored
        ' code.
        extblock(videopoint + 1) = ListBox1.SelectedIndex()
        ' The data after the blocks moved down by one.
        extblock(2) = extblock(2) + 1
        chksum = 0
        For index = 0 To 127
            chksum = chksum + extblock(index)
            DataGridView1.Rows(index \ 16 + 8).Cells(index Mod 16).Value = extblock(index).ToString("X2")
        Next
        ' Shows the total before byte 127 is corrected.
        MessageBox.Show("check sum is " + chksum.ToString("X8"))
        chksum = 0 - (chksum - extblock(127))
        extblock(127) = (chksum And &HFF)
        DataGridView1.Rows(15).Cells(15).Value = extblock(127).ToString("X2")
        Button4_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim a As Integer
        MessageBox.Show(TreeView1.SelectedNode.Index.ToString)
        ' An audio length of 3 means one descriptor is left, so the delete is refused.
        If audioformatnumber = 3 Then
            MessageBox.Show("you must have at least one videoformat here")
            Return
        End If
        extblock(audiopoint) = (extblock(audiopoint) >> 5 << 5) + audioformatnumber - 3
        ' Descriptor i starts at audiopoint + i * 3 + 1; the bytes after it move left by three.
        For a = audiopoint + TreeView1.SelectedNode.Index * 3 + 1 To 124
            extblock(a) = extblock(a + 3)
        Next
        extblock(2) = extblock(2) - 3
        RefreshExtension()
        Button4_Click(sender, e)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1_Click(Nothing, Nothing)
    End Sub

    Private Sub AddToAudioBlockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToAudioBlockToolStripMenuItem.Click
        Dim formatandchannels, samplerate, bitspersample As Byte
        Dim chksum, index, a As Integer
        ' 30 is the largest multiple of 3 that fits the 5-bit length.
        If audioformatnumber = 30 Then
            MessageBox.Show("you reach the maxim videoformat number here")
            Return
        End If
        If ListBox2.SelectedIndex < 0 Then
            Return
        End If
        extblock(audiopoint) = (extblock(audiopoint) >> 5 << 5) + audioformatnumber + 3
        index = 0
        ' Moves everything from audiopoint + 1 right by three, back to front; the three bytes
        ' written below fill the gap.
        For a = 0 To 127 - audiopoint - 1
            extblock(127 - a) = extblock(127 - a - 3)
        Next
        formatandchannels = ListBox2.SelectedIndex
        formatandchannels = formatandchannels << 3
        ' Example: list index 2 with 6 channels gives (2 << 3) + 5 = 0x15.
        formatandchannels = formatandchannels + NumericUpDown1.Value - 1
        samplerate = 0
        ' CheckBox1 to CheckBox3 set bits 2, 1 and 0 of the second descriptor byte.
        If CheckBox1.Checked Then
            samplerate = samplerate Or &H4
        End If
        If CheckBox2.Checked() Then
            samplerate = samplerate Or &H2
        End If
        If CheckBox3.Checked() Then
            samplerate = samplerate Or &H1
        End If

        bitspersample = 0
        ' The checkbox order is reversed here: CheckBox6 sets bit 2 and CheckBox4 sets bit 0.
        If CheckBox6.Checked Then
            bitspersample = bitspersample Or &H4
        End If
        If CheckBox5.Checked() Then
            bitspersample = bitspersample Or &H2
        End If
        If CheckBox4.Checked() Then
            bitspersample = bitspersample Or &H1
        End If

        extblock(audiopoint + 1) = formatandchannels
        extblock(audiopoint + 2) = samplerate
        extblock(audiopoint + 3) = bitspersample
        ' The data after the blocks moved down by three.
        extblock(2) = extblock(2) + 3
        chksum = 0

        For index = 0 To 127
            chksum = chksum + extblock(index)
            DataGridView1.Rows(index \ 16 + 8).Cells(index Mod 16).Value = extblock(index).ToString("X2")
        Next
        MessageBox.Show("check sum is " + chksum.ToString("X8"))
        chksum = 0 - (chksum - extblock(127))
        extblock(127) = (chksum And &HFF)
        DataGridView1.Rows(15).Cells(15).Value = extblock(127).ToString("X2")
        ' Parsing again refreshes audiopoint and audioformatnumber for the next edit.
        Button4_Click(sender, e)
    End Sub

    Private Sub ListBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseDown
        ListBox2.SelectedIndex = ListBox2.IndexFromPoint(e.X, e.Y)
    End Sub
End Class
