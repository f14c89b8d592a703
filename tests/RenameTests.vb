Imports System.Text
Imports WindowsApplication1

''' <summary>
''' Pick, preview, copy, clash list and logs, each through Form1 as the program runs it. Each test
''' has its own source folder with b.txt and c.jpg, and its own desktop folder, which is the root
''' that the program's folder dialogs offer.
''' </summary>
Public Class RenameTests

    ''' <summary>
    ''' xUnit makes a new instance per test, so each test gets fresh random folders under the temp
    ''' path.
    ''' </summary>
    Private ReadOnly src As String = NewFolder()
    Private ReadOnly desk As String = NewFolder()
    Private ReadOnly b As String = Path.Combine(src, "b.txt")
    Private ReadOnly c As String = Path.Combine(src, "c.jpg")

    Sub New()
        ' The contents B and C differ, so a test can tell which source a copied file came from.
        File.WriteAllText(b, "B")
        File.WriteAllText(c, "C")
        ' Points the desktop folder at desk, so the folder dialogs' root, which Ui.Desktop picks,
        ' is this test's own folder.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desk)
    End Sub

    Private Shared Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ' Form1 shown, with b.txt and c.jpg picked through FileOpen.
    Private Function Picked() As Form1
        Dim f As New Form1()
        f.Show()
        ' The answer is queued before the click, since the file dialog is modal and PerformClick
        ' returns only after it closes.
        Ui.Answer(Ui.Files(b, c))
        f.Button1.PerformClick()
        Return f
    End Function

    ' Form1 with both files picked and previewed under base name.
    Private Function Previewed(ByVal baseName As String) As Form1
        Dim f = Picked()
        ' The default options put the base name, then the 1-based pick position, then the old
        ' extension, giving photo1.txt and photo2.jpg.
        f.TextBox1.Text = baseName
        f.Button2.PerformClick()
        Return f
    End Function

    Private Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(x) x.ToString()).ToArray()
    End Function

    ' The source folder's name has a dot, and d has none.
    <Fact>
    Sub FileOpenListsThePickedNames()
        Dim d = Path.Combine(src, "d")
        File.WriteAllText(d, "D")
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   Ui.Answer(Ui.Files(b, c, d))
                   f.Button1.PerformClick()
                   Assert.Equal({"b.txt", "c.jpg", "d"}, Items(f.ListBox1))
                   ' RadioButton2 keeps each old stem ahead of the base name, so b.txt with photo
                   ' and 1 gives bphoto1.txt, and d, which has no extension, gives dphoto3.
                   f.RadioButton2.PerformClick()
                   f.TextBox1.Text = "photo"
                   f.Button2.PerformClick()
                   Assert.Equal({"bphoto1.txt", "cphoto2.jpg", "dphoto3"}, Items(f.ListBox2))
               End Sub)
    End Sub

    <Fact>
    Sub StartNumberSetsTheFirstNumberOfThePreview()
        Ui.Run(Sub()
                   Dim f = Picked()
                   ' CheckBox1 makes TextBox2 the first number, so 7 gives photo7 then photo8.
                   f.CheckBox1.Checked = True
                   f.TextBox2.Text = "7"
                   f.TextBox1.Text = "photo"
                   f.Button2.PerformClick()
                   Assert.Equal({"photo7.txt", "photo8.jpg"}, Items(f.ListBox2))
               End Sub)
    End Sub

    <Fact>
    Sub StartNumberWithALetterStopsThePreview()
        Ui.Run(Sub()
                   Dim f = Picked()
                   f.CheckBox1.Checked = True
                   f.TextBox2.Text = "7a"
                   f.TextBox1.Text = "photo"
                   ' The letter raises a message box, dismissed here; the warning also goes to
                   ' RichTextBox1 and no preview rows appear.
                   Ui.Answer(AddressOf Ui.Dismiss)
                   f.Button2.PerformClick()
                   Assert.Contains("数値のみ入力してください", f.RichTextBox1.Text)
                   Assert.Empty(f.ListBox2.Items)
               End Sub)
    End Sub

    <Fact>
    Sub RenameRunCopiesUnderTheNewNamesAndListsClashes()
        Ui.Run(Sub()
                   Dim f = Previewed("photo")
                   ' The first run goes into an empty desktop: both copies keep their source
                   ' contents and nothing clashes.
                   Ui.Answer(AddressOf Ui.Desktop)
                   f.Button4.PerformClick()
                   Assert.Equal("B", File.ReadAllText(Path.Combine(desk, "photo1.txt")))
                   Assert.Equal("C", File.ReadAllText(Path.Combine(desk, "photo2.jpg")))
                   Assert.Empty(f.ListBox3.Items)

                   ' The second run goes into the same folder, where both targets exist, so after
                   ' the folder answer two more dialogs are dismissed and ListBox3 lists the
                   ' clashes in pick order.
                   Ui.Answer(AddressOf Ui.Desktop, AddressOf Ui.Dismiss, AddressOf Ui.Dismiss)
                   f.Button4.PerformClick()
                   Assert.Equal(2, f.ListBox3.Items.Count)
                   Assert.EndsWith("photo2.jpg", f.ListBox3.Items(1).ToString())

                   f.Button5.PerformClick()
                   ' Button5 copies the clash list to the clipboard with CRLF after every entry,
                   ' the last one included.
                   Assert.Equal(String.Join("", Items(f.ListBox3).Select(Function(x) x & vbCrLf)), Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Sub CancelledRenameRunCopiesNothing()
        Ui.Run(Sub()
                   Dim f = Previewed("photo")
                   Ui.Answer(AddressOf Ui.Desktop)
                   f.ToolStripMenuItem1.PerformClick()
                   ' Closing the run's folder dialog without an answer ends the run before any
                   ' copy.
                   Ui.Answer(AddressOf Ui.Dismiss)
                   f.Button4.PerformClick()
                   Assert.False(File.Exists(Path.Combine(desk, "photo1.txt")))
               End Sub)
    End Sub

    <Fact>
    Sub ClearEmptiesTheListsAndDroppedTextReplacesTheBaseName()
        Ui.Run(Sub()
                   Dim f = Previewed("photo")
                   ' Button3 empties both lists and restores the start state, with Button1 enabled
                   ' and Button4 disabled.
                   f.Button3.PerformClick()
                   Assert.Empty(f.ListBox1.Items)
                   Assert.Empty(f.ListBox2.Items)
                   Assert.True(f.Button1.Enabled)
                   Assert.False(f.Button4.Enabled)

                   f.TextBox1.Text = "old"
                   ' A text drop replaces the box's content rather than adding to it.
                   Ui.Drop(f.TextBox1, New DataObject("new"))
                   Assert.Equal("new", f.TextBox1.Text)

                   ' Written after Clear, this timestamped log has no rows; the pick is then
                   ' dismissed, so the preview and run have nothing to copy.
                   Ui.Answer(AddressOf Ui.Desktop)
                   f.ToolStripMenuItem1.PerformClick()
                   Ui.Answer(AddressOf Ui.Dismiss)
                   f.Button1.PerformClick()
                   f.Button2.PerformClick()
                   Ui.Answer(AddressOf Ui.Desktop)
                   f.Button4.PerformClick()
               End Sub)
        Assert.Empty(File.ReadAllLines(Directory.GetFiles(desk).Single()))
    End Sub

    <Fact>
    Sub DroppedFilesAreListedAndPreviewed()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   ' Copy as the enter effect means ListBox1 accepted the file list and its drop
                   ' ran.
                   Dim e = Ui.Drop(f.ListBox1, New DataObject(DataFormats.FileDrop, {b, c}))
                   Assert.Equal(DragDropEffects.Copy, e.Effect)
                   Assert.Equal({"b.txt", "c.jpg"}, Items(f.ListBox1))
                   ' A later drop of b alone gets None at DragEnter, so DragDrop never runs.
                   Assert.Equal(DragDropEffects.None, Ui.Drop(f.ListBox1, New DataObject(DataFormats.FileDrop, {b})).Effect)
                   f.TextBox1.Text = "photo"
                   f.Button2.PerformClick()
                   Assert.Equal({"photo1.txt", "photo2.jpg"}, Items(f.ListBox2))
               End Sub)
    End Sub

    <Fact>
    Sub LogWritesEachRowWithItsResultInShiftJis()
        ' The existing 写真2.jpg makes the second copy clash; the second queued answer closes the
        ' dialog that follows, and its row ends Rename:NG.
        File.WriteAllText(Path.Combine(desk, "写真2.jpg"), "old")
        Ui.Run(Sub()
                   Dim f = Previewed("写真")
                   Ui.Answer(AddressOf Ui.Desktop, AddressOf Ui.Dismiss)
                   f.Button4.PerformClick()
                   Ui.Answer(AddressOf Ui.Desktop)
                   f.ログ出力ToolStripMenuItem.PerformClick()
               End Sub)
        ' Each row is the source folder with its trailing separator, old name, target folder, new
        ' name and result, read back as Shift_JIS.
        Dim folder = src & Path.DirectorySeparatorChar
        Assert.Equal({folder & ",b.txt," & desk & ",写真1.txt,Rename:OK", folder & ",c.jpg," & desk & ",写真2.jpg,Rename:NG"},
                     File.ReadAllLines(Path.Combine(desk, "rename_list.csv"), Encoding.GetEncoding("shift_jis")))
    End Sub

    <Fact>
    Sub LogBeforeThePreviewWritesNoRows()
        Ui.Run(Sub()
                   Dim f As New Form1()
                   f.Show()
                   ' With nothing picked, the log item writes no file, and with no answer queued
                   ' it must open no dialog either.
                   f.ログ出力ToolStripMenuItem.PerformClick()
                   Assert.Empty(Directory.GetFiles(desk))

                   Ui.Answer(Ui.Files(b, c))
                   f.Button1.PerformClick()
                   Ui.Answer(AddressOf Ui.Desktop)
                   ' With files picked but not previewed, the log is created with no rows.
                   f.ログ出力ToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Empty(File.ReadAllLines(Path.Combine(desk, "rename_list.csv")))
    End Sub

    <Fact>
    Sub TimeStampedLogWritesOldAndNewNames()
        Ui.Run(Sub()
                   Dim f = Previewed("photo")
                   Ui.Answer(AddressOf Ui.Desktop)
                   f.ToolStripMenuItem1.PerformClick()
               End Sub)
        Dim log = Directory.GetFiles(desk).Single()
        ' The name holds an eight-digit and a six-digit stamp; each row is the old name then the
        ' new name, in pick order.
        Assert.Matches("rename_list_\d{8}_\d{6}\.csv$", log)
        Assert.Equal({"b.txt,photo1.txt", "c.jpg,photo2.jpg"}, File.ReadAllLines(log))
    End Sub

End Class
