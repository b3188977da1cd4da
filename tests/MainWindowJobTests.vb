Imports System.IO
Imports System.Reflection

' Drives frmMain's jobs on stand-in folders: Mono takes the local application data folder, where
' the program looks for the data, from XDG_DATA_HOME.
Public Class MainWindowJobTests
    Implements IDisposable

    ''' <summary>
    ''' The ID typed into the username boxes, which names both the data folder and the backup
    ''' folder.
    ''' </summary>
    Private Const ID As String = "bob@example.com"
    ''' <summary>
    ''' xUnit builds the class anew for each test, so random names under the temp path give each
    ''' test its own empty folders, and Dispose deletes both recursively.
    ''' </summary>
    Private ReadOnly Data As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The place under Data where the tests expect frmMain to read and write the user's data.
    ''' </summary>
    Private ReadOnly ObjectStore As String = Data & "/Microsoft/Messenger/" & ID & "/ObjectStore"
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly main As New frmMain

    Public Sub New()
        Directory.CreateDirectory(Data)
        Directory.CreateDirectory(Folder)
        ' Cleared again in Dispose so that later tests don't inherit it.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Data)
        main.Show()
        ' Preset so that when Click accepts the folder dialog, the chosen path is Folder.
        main.Browse.SelectedPath = Folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
        Directory.Delete(Data, True)
        Directory.Delete(Folder, True)
    End Sub

    ' Presses the default button of each window that opens while the click runs (message boxes,
    ' the folder dialog) and returns what each one said.
    Private Shared Function Click(ByVal button As Button) As List(Of String)
        Dim said As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread through whatever message loop is running,
        ' so it still fires while PerformClick waits on a modal dialog.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    ' Copied first because closing a form removes it from
                                    ' OpenForms during the loop; frmMain itself stays open.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If TypeOf f Is frmMain Then Continue For
                                        ' Where a form type has a non-public field named
                                        ' msgbox_text, that value is reported; otherwise the
                                        ' window title is.
                                        Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                        said.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                                        ' Pressing AcceptButton answers the way the default choice
                                        ' would, so a folder dialog returns its preset path;
                                        ' windows without one are simply closed.
                                        If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.Close()
                                    Next
                                End Sub
        closer.Start()
        button.PerformClick()
        ' Stopped once the click returns, so it can't close windows opened by a later click.
        closer.Stop()
        Return said
    End Function

    Private Shared Sub MakeFiles(ByVal root As String)
        Directory.CreateDirectory(Path.Combine(root, "sub"))
        File.WriteAllText(Path.Combine(root, "a.png"), "a")
        File.WriteAllText(Path.Combine(root, "b.dat"), "b")
        File.WriteAllText(Path.Combine(root, "sub/c.png"), "c")
    End Sub

    Private Shared Sub AssertFiles(ByVal root As String)
        Assert.Equal("a", File.ReadAllText(Path.Combine(root, "a.png")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(root, "b.dat")))
        Assert.Equal("c", File.ReadAllText(Path.Combine(root, "sub/c.png")))
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDataFolder()
        MakeFiles(ObjectStore)
        main.txtSavePath.Text = Folder
        main.txtBackupUsername.Text = ID
        ' The last window is the closing message, and the backup lands in Folder under the ID
        ' followed by " - backup".
        Assert.Equal("Your Personal Data has been backed up successfully", Click(main.cmdBackup).Last())
        AssertFiles(Path.Combine(Folder, ID & " - backup"))
    End Sub

    <Fact>
    Public Sub BackupErrors()
        ' With no save path, a prompt comes first and then the folder dialog, whose accepted path
        ' fills txtSavePath.
        Assert.Equal({"Select the Backup Destination Folder", "Browse For Folder"}, Click(main.cmdBackup))
        Assert.Equal(Folder, main.txtSavePath.Text)

        ' The path is now set, so the only missing input left is the username, and that prompt is
        ' the only window shown.
        Assert.Equal({"Type your Windows Live Messenger ID (Username)"}, Click(main.cmdBackup))

        main.txtBackupUsername.Text = ID
        Assert.Equal("No Data to Copy, check that you type your username correctly", Click(main.cmdBackup).Last())
        ' With no ObjectStore present, no backup folder is left behind.
        Assert.False(Directory.Exists(Path.Combine(Folder, ID & " - backup")))

        ' A failed copy keeps an earlier backup of the same name.
        MakeFiles(Path.Combine(Folder, ID & " - backup"))
        Assert.Equal("No Data to Copy, check that you type your username correctly", Click(main.cmdBackup).Last())
        AssertFiles(Path.Combine(Folder, ID & " - backup"))

        ' A save path where no folder can be made gives the message too.
        main.txtSavePath.Text = Path.Combine(Folder, ID & " - backup", "a.png")
        Assert.Equal("No Data to Copy, check that you type your username correctly", Click(main.cmdBackup).Last())
    End Sub

    <Fact>
    Public Sub RestoreCopiesTheBackupIntoTheDataFolder()
        ' The restore source is Folder itself, and its contents must end up in ObjectStore, which
        ' doesn't exist yet.
        MakeFiles(Folder)
        main.txtRestorePath.Text = Folder
        main.txtRestoreUsername.Text = ID
        Assert.Equal("Your Personal Data has been Restored Successfully", Click(main.cmdRestore).Last())
        AssertFiles(ObjectStore)
    End Sub

    <Fact>
    Public Sub RestoreErrors()
        Assert.Equal({"Locate the Restore Folder", "Browse For Folder"}, Click(main.cmdRestore))
        Assert.Equal(Folder, main.txtRestorePath.Text)
        Assert.Equal({"Type your Windows Live Messenger ID (Username)"}, Click(main.cmdRestore))

        main.txtRestorePath.Text = Path.Combine(Folder, "gone")
        main.txtRestoreUsername.Text = ID
        Assert.Equal("No Data to Restore, check that you locate the Restore Folder correctly", Click(main.cmdRestore).Last())
    End Sub

    <Fact>
    Public Sub BrowseAndLocateFillTheirBoxes()
        Click(main.cmdBrowse)
        Assert.Equal(Folder, main.txtSavePath.Text)
        Click(main.cmdLocate)
        Assert.Equal(Folder, main.txtRestorePath.Text)
    End Sub

End Class
