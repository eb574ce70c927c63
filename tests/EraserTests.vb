''' <summary>
''' The main window, erasing and the About box.
''' </summary>
Public Class EraserTests
    ''' <summary>
    ''' Each test gets its own empty folder under the temp path, since xUnit builds a new instance
    ''' of the class for each test, so no test sees another's files.
    ''' </summary>
    Private ReadOnly _store As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Two LF-ended items: a folder file still equal to this text was left alone, and one equal to
    ''' "" was cleared.
    ''' </summary>
    Private Const Items As String = "item 1" & vbLf & "item 2" & vbLf

    ' A store whose three folders each hold two items.
    Public Sub New()
        Directory.CreateDirectory(_store)
        ' ItemCollection reads this variable in its constructor, so it must be set before any
        ' session on the store is made; the variable is process-wide, so tests cannot share it at
        ' once.
        Environment.SetEnvironmentVariable("POCKETOUTLOOK_STORE", _store)
        For Each folder As String In {"Appointments", "Contacts", "Tasks"}
            File.WriteAllText(FolderFile(folder), Items)
        Next
    End Sub

    ''' <summary>
    ''' Builds the same path that ItemCollection builds for a folder: the store folder joined with
    ''' the name and ".txt".
    ''' </summary>
    Private Function FolderFile(ByVal folder As String) As String
        Return Path.Combine(_store, folder & ".txt")
    End Function

    ' Ticks the named boxes of a new main window, then Erase!, answering its message boxes in turn;
    ' returns their texts.
    Private Function EraseTicked(ByVal ticked() As String, ByVal ParamArray answers() As DialogResult) As List(Of String)
        ' Each message box's text is added in the order the boxes appear; a box that never appears
        ' adds nothing, so callers can also check the count.
        Dim shown As New List(Of String)
        Using main As New fMain()
            main.Show()
            For Each folder As String In ticked
                ' The key is "chk" plus the folder name; for an unknown name Controls returns
                ' Nothing and setting Checked throws.
                DirectCast(main.Controls("chk" & folder), CheckBox).Checked = True
            Next
            ' One Box step per answer, in order: the first answers the confirmation and the rest
            ' answer what follows it.
            Meet(AddressOf main.mnuErase.PerformClick, answers.Select(Function(answer) Box(answer, shown)).ToArray())
        End Using
        Return shown
    End Function

    <Fact>
    Sub StartOpensTheTitledMainWindow()
        Using main As New fMain()
            main.Show()
            Assert.Equal("PocketOutlook Eraser 1.1", main.Text)
            ' Only the top-level menu items are compared, not the items under them.
            Assert.Equal({"&Menu", "&Erase!"}, main.Menu.MenuItems.Cast(Of MenuItem)().Select(Function(item) item.Text))
            Assert.Equal({"Appointments", "Contacts", "Tasks"}, {main.chkAppointments.Text, main.chkContacts.Text, main.chkTasks.Text})
        End Using
    End Sub

    <Fact>
    Sub EraseClearsTheTickedFoldersAfterYes()
        ' Contacts is not ticked, so its file keeps both items while the other two are emptied.
        Assert.Equal({"Are you sure?", "All done."}, EraseTicked({"Appointments", "Tasks"}, DialogResult.Yes, DialogResult.OK))
        Assert.Equal("", File.ReadAllText(FolderFile("Appointments")))
        Assert.Equal(Items, File.ReadAllText(FolderFile("Contacts")))
        Assert.Equal("", File.ReadAllText(FolderFile("Tasks")))
    End Sub

    <Fact>
    Sub EraseAnsweredNoClearsNothing()
        ' Answering No leaves one box only, and every file keeps its items.
        Assert.Equal({"Are you sure?"}, EraseTicked({"Appointments", "Contacts", "Tasks"}, DialogResult.No))
        For Each folder As String In {"Appointments", "Contacts", "Tasks"}
            Assert.Equal(Items, File.ReadAllText(FolderFile(folder)))
        Next
    End Sub

    <Fact>
    Sub EraseStopsAtAFolderThatThrowsAndKeepsWhatItCleared()
        File.Delete(FolderFile("Contacts"))
        ' A folder at the file's path makes File.WriteAllText in Clear throw, so Contacts fails
        ' between the two folders that do not.
        Directory.CreateDirectory(FolderFile("Contacts"))
        Dim shown As List(Of String) = EraseTicked({"Appointments", "Contacts", "Tasks"}, DialogResult.Yes, DialogResult.OK)
        Assert.Equal("Are you sure?", shown(0))
        Assert.StartsWith("There was an error, plase e-mail me" & vbCrLf, shown(1))
        ' No third box follows the error box, and Tasks, ticked after Contacts, keeps its items.
        Assert.Equal(2, shown.Count)
        Assert.Equal("", File.ReadAllText(FolderFile("Appointments")))
        Assert.Equal(Items, File.ReadAllText(FolderFile("Tasks")))
    End Sub

    <Fact>
    Sub AboutShowsNameAndVersionAndOpensAgainAfterClose()
        Dim shown As New List(Of String)
        ' The same step meets both About forms, closing each through its own menu so that the
        ' second click can open a new one.
        Dim about As Func(Of Form, Action) = OnForm(Of fAbout)(
            Sub(f)
                shown.Add(f.lblAbout.Text)
                f.mnuClose.PerformClick()
            End Sub)
        Using main As New fMain()
            main.Show()
            ' The first click returns only after its modal About box is closed, so the second
            ' click opens a fresh box.
            Meet(Sub()
                     main.mnuAbout.PerformClick()
                     main.mnuAbout.PerformClick()
                 End Sub, about, about)
        End Using
        Assert.Equal({"About PocketOutlook Eraser 1.1", "About PocketOutlook Eraser 1.1"}, shown)
    End Sub
End Class
