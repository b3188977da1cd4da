''' <summary>
''' Backs up and restores one Messenger user's ObjectStore folder under the local application data
''' folder, copying it to or from a folder the user picks. Backup and restore each check their text
''' boxes first and use GoTo labels to prompt for a missing value. Any later runtime error jumps to
''' an error label. The Browse dialog is shared by all four pickers, so its SelectedPath carries
''' over between them. BackupFolderCreated is set during a backup and read by HandleBackupError to
''' decide whether the target folder may be deleted.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' True only when the current backup's target folder did not exist beforehand, so a failed run
    ''' never deletes an earlier backup with the same name.
    ''' </summary>
    Private BackupFolderCreated As Boolean

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' The dialog result is ignored; on cancel the text box gets whatever SelectedPath already
        ' held.
        Browse.ShowDialog()
        txtSavePath.Text = Browse.SelectedPath
        txtBackupUsername.Focus()
    End Sub

    ''' <summary>
    ''' Uses the same Browse dialog as the backup picker, so the folder last chosen there is
    ''' preselected here and kept on cancel.
    ''' </summary>
    Private Sub cmdLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLocate.Click
        Browse.ShowDialog()
        txtRestorePath.Text = Browse.SelectedPath
        txtRestoreUsername.Focus()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        End
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        frmAbout.Show()
    End Sub

    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        ' Any runtime error below jumps to ErrorMessage, so HandleBackupError deletes the backup folder this
        ' run created.
        On Error GoTo ErrorMessage
        ' The empty checks run before any path is built, so neither label ever sees a half-built
        ' path.
        If txtSavePath.Text = "" Then GoTo ErrorMessageDF
        If txtBackupUsername.Text = "" Then GoTo ErrorUsername
        Dim Username As String = txtBackupUsername.Text

        ' For example, with username jo and save path C:\B, the source is
        ' LocalAppData\Microsoft\Messenger\jo\ObjectStore and the target is C:\B\jo - backup. A
        ' mistyped username leaves the source missing, so the copy fails and control reaches
        ' ErrorMessage.
        Dim EmoticonsFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & _
                                        "\Microsoft\Messenger\" & _
                                        Username & "\ObjectStore"
        Dim SavePath As String = txtSavePath.Text & "\" & Username & " - backup"

        MsgBox("The backup proccess will take some seconds, press OK and wait until finishes", MsgBoxStyle.Information, "Backing up...")
        ' The folder is created before copying so HandleBackupError has a folder to delete if the copy fails.
        BackupFolderCreated = Not My.Computer.FileSystem.DirectoryExists(SavePath)
        My.Computer.FileSystem.CreateDirectory(SavePath)
        ' True overwrites files already in an earlier backup of the same name.
        My.Computer.FileSystem.CopyDirectory(EmoticonsFolder, SavePath, True)
        MsgBox("Your Personal Data has been backed up successfully", MsgBoxStyle.Information, "Success")
        Exit Sub

ErrorMessageDF:
        MsgBox("Select the Backup Destination Folder", MsgBoxStyle.Exclamation, "Error")
        Browse.ShowDialog()
        txtSavePath.Text = Browse.SelectedPath
        txtBackupUsername.Focus()
        Exit Sub

ErrorUsername:
        MsgBox("Type your Windows Live Messenger ID (Username)", MsgBoxStyle.Exclamation, "Error")
        txtBackupUsername.Focus()
        ' Control falls through into ErrorMessage and its cleanup only if the box is no longer
        ' empty.
        If txtBackupUsername.Text = "" Then Exit Sub

ErrorMessage:
        HandleBackupError()
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        ' Restore has no cleanup, and every runtime error shows the same missing-data message, not
        ' just a wrong folder.
        On Error GoTo ErrorRestore
        If txtRestorePath.Text = "" Then GoTo ErrorRestoreFolder
        If txtRestoreUsername.Text = "" Then GoTo ErrorRestoreUsername
        Dim Username As String = txtRestoreUsername.Text

        Dim EmoticonsFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & _
                                       "\Microsoft\Messenger\" & _
                                       Username & "\ObjectStore\"
        ' The chosen folder's contents are copied straight into ObjectStore, so pick the "<user> -
        ' backup" folder itself.
        Dim SavePath As String = txtRestorePath.Text & "\"
        MsgBox("The Restore proccess will take some seconds, press OK and wait until finishes", MsgBoxStyle.Information, "Backing up...")
        ' A missing folder jumps to ErrorRestore.
        My.Computer.FileSystem.CopyDirectory(SavePath, EmoticonsFolder, True)
        MsgBox("Your Personal Data has been Restored Successfully", MsgBoxStyle.Information, "Success")
        Exit Sub

ErrorRestoreFolder:
        MsgBox("Locate the Restore Folder", MsgBoxStyle.Exclamation, "Error")
        Browse.ShowDialog()
        txtRestorePath.Text = Browse.SelectedPath
        txtRestoreUsername.Focus()
        Exit Sub

ErrorRestoreUsername:
        MsgBox("Type your Windows Live Messenger ID (Username)", MsgBoxStyle.Exclamation, "Error")
        txtRestoreUsername.Focus()
        Exit Sub

ErrorRestore:
        MsgBox("No Data to Restore, check that you locate the Restore Folder correctly", MsgBoxStyle.Exclamation, "Error")
    End Sub

    Private Sub llblBlog_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblBlog.LinkClicked
        ' The label's visible text is passed to the shell as the target, so it must be something
        ' the shell can open.
        System.Diagnostics.Process.Start(llblBlog.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds the backup path from the text boxes, so it must match SavePath in cmdBackup_Click.
    ''' </summary>
    Public Sub HandleBackupError()
        MsgBox("No Data to Copy, check that you type your username correctly", MsgBoxStyle.Exclamation, "Error")
        ' Selecting the username lets the user retype it at once.
        txtBackupUsername.Select()
        txtBackupUsername.SelectAll()
        Dim DeleteFolder As String = txtSavePath.Text & "\"
        DeleteFolder = DeleteFolder & txtBackupUsername.Text & " - backup"
        ' The flag protects an existing backup, and DirectoryExists covers a failure before the
        ' folder was made. DeletePermanently skips the Recycle Bin.
        If BackupFolderCreated And My.Computer.FileSystem.DirectoryExists(DeleteFolder) Then My.Computer.FileSystem.DeleteDirectory(DeleteFolder, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        Exit Sub
    End Sub

End Class
