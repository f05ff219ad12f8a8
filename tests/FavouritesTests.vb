''' <summary>Job 10: favourite folders: add, add again, pick, remove, delete all; FavRead drops missing folders.</summary>
Public Class FavouritesTests
    Inherits FormTest
    Implements IDisposable

    ''' <summary>The program's favourites file (SaveDir\favorites.xml).</summary>
    Private ReadOnly FavFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "evdeRen", "evdeRen PlotManager", "favorites.xml")

    ''' <summary>
    ''' Each test starts without a stored favourites file; otherwise Start would load folders left
    ''' behind by an earlier test.
    ''' </summary>
    Public Sub New()
        If File.Exists(FavFile) Then File.Delete(FavFile)
    End Sub

    ''' <summary>Closing the form writes the favourites it holds: the file goes after that.</summary>
    Private Sub Cleanup() Implements IDisposable.Dispose
        ' The order matters: if the file were deleted before the base disposal, the closing form
        ' would write it again and the next test would find it.
        MyBase.Dispose()
        If File.Exists(FavFile) Then File.Delete(FavFile)
    End Sub

    ''' <summary>The favourites in the menu, after its four fixed items.</summary>
    Private Function Favourites() As String()
        ' Each remaining item's text is a folder path. With one favourite saved, the menu holds
        ' four fixed items plus Dir, and this returns {Dir}.
        Return Form.M4ToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Skip(4).Select(Function(i) i.Text).ToArray
    End Function

    <Fact>
    Sub AddIsRefusedTwicePickedRemovedAndAllDeleted()
        ' Two folders with one plot file each, so that picking a favourite visibly moves the list
        ' from "other" back to Dir.
        Dim other As String = Path.Combine(Dir, "other")
        Directory.CreateDirectory(other)
        WritePlot(Path.Combine(Dir, "a.plt"), A1Page)
        WritePlot(Path.Combine(other, "c.plt"), A1Page)
        Start()
        ' Each queued Yes answers the confirmation that the next menu click shows.
        Answers.Enqueue(DialogResult.Yes)
        Form.M41ToolStripMenuItem.PerformClick()
        Assert.Equal({Dir}, Favourites())
        Assert.True(File.Exists(FavFile))
        ' Adding the same folder again is refused with a message, and the list keeps one entry.
        Answers.Enqueue(DialogResult.Yes)
        Form.M41ToolStripMenuItem.PerformClick()
        Assert.Equal(Res.strFAVORITESEXISTSALREADY & "!", LastMessage())
        Assert.Equal({Dir}, Favourites())

        ' The file dialog's answer moves the form to "other", so the favourite click below has
        ' something to change.
        Answers.Enqueue(ChooseFile(Path.Combine(other, "c.plt")))
        Form.Button1.PerformClick()
        Assert.Equal(other, Form.Button1.Text)
        ' Index 4 is the first favourite, right after the fixed items.
        Form.M4ToolStripMenuItem.DropDownItems(4).PerformClick()
        Assert.Equal(Dir, Form.Button1.Text)
        Assert.Contains("a.plt", Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

        ' Removing the only favourite deletes the file rather than leaving it empty.
        Answers.Enqueue(DialogResult.Yes)
        Form.M42ToolStripMenuItem.PerformClick()
        Assert.Empty(Favourites())
        Assert.False(File.Exists(FavFile))
        ' Removing with no favourites left is reported, not ignored.
        Answers.Enqueue(DialogResult.Yes)
        Form.M42ToolStripMenuItem.PerformClick()
        Assert.Equal(Res.strFAVORITESEXISTSNOT & "!", LastMessage())

        ' Re-adds Dir so that "delete all" has something to clear.
        Answers.Enqueue(DialogResult.Yes)
        Form.M41ToolStripMenuItem.PerformClick()
        Answers.Enqueue(DialogResult.Yes)
        Form.M43ToolStripMenuItem.PerformClick()
        Assert.Empty(Favourites())
        Assert.False(File.Exists(FavFile))
    End Sub

    ''' <summary>Rule: a favourite whose folder no longer exists is not listed.</summary>
    <Fact>
    Sub FavouritesOfMissingFoldersAreDropped()
        ' The file is written by hand in the layout the program reads: a root element, a Version
        ' and one Folder per Favorite. The second folder is never created, so only Dir may appear.
        Directory.CreateDirectory(Path.GetDirectoryName(FavFile))
        File.WriteAllText(FavFile, "<?xml version=""1.0"" encoding=""utf-8""?><iPM_Favorites><Version>1</Version>" &
                          "<Favorite><Folder>" & Dir & "</Folder></Favorite><Favorite><Folder>" & Path.Combine(Dir, "gone") & "</Folder></Favorite></iPM_Favorites>")
        Start()
        Assert.Equal({Dir}, Favourites())
    End Sub
End Class
