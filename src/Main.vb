' Replaces the bitmap resources inside the Windows explorer executable with an image the user
' picks, and can put the original back. On load the form keeps two one-time copies of
' explorer.exe, unpacks a bundled resource tool and writes a tool script and two batch files into
' a working folder under the Windows directory. GetOrb then extracts bitmap 6801 from the live
' executable as a preview. Choosing a file in the dialog O runs change.bat, while ROEB runs
' restore.bat; the other handlers only swap button images.
Imports System.ComponentModel
Public Class Main
    ''' <summary>
    ''' Declared without As, so it is a late-bound Object holding the Windows directory; every path
    ''' below is built from it.
    ''' </summary>
    Dim WINDIR = Environment.GetEnvironmentVariable("windir")
    Private Sub GetOrb()
        ' Passing True for Wait blocks until extraction ends, so cur.bmp exists before the preview
        ' loads it.
        Shell(WINDIR & "\W7SBC\res.exe -extract " & WINDIR & "\explorer.exe, " & WINDIR & "\W7SBC\cur.bmp, Bitmap, 6801,", AppWinStyle.MinimizedFocus, True)
        COP.ImageLocation = WINDIR & "\W7SBC\cur.bmp"
    End Sub

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copied only when absent, so a later launch after a change never replaces the saved
        ' original with an edited executable.
        If My.Computer.FileSystem.FileExists(WINDIR & "\explorer_backup_w7sbc.exe") = False Then
            FileSystem.FileCopy(WINDIR & "\explorer.exe", WINDIR & "\explorer_backup_w7sbc.exe")
        End If
        ' The script below always reads this first-run copy, so each change starts from the same
        ' base rather than stacking on earlier edits.
        If My.Computer.FileSystem.FileExists(WINDIR & "\explorer_edit_w7sbc.exe") = False Then
            FileSystem.FileCopy(WINDIR & "\explorer.exe", WINDIR & "\explorer_edit_w7sbc.exe")
        End If
        My.Computer.FileSystem.CreateDirectory(WINDIR & "\W7SBC\")
        ' With append set to False, the tool is rewritten on every launch.
        My.Computer.FileSystem.WriteAllBytes(WINDIR & "\W7SBC\res.exe", My.Resources.ResChange, False)
        ' The script loads the edit copy, overwrites bitmaps 6801 through 6812 all with the same
        ' new.bmp, and saves the result over explorer.exe.
        My.Computer.FileSystem.WriteAllText(WINDIR & "\W7SBC\scr", "[FILENAMES]" & vbNewLine & "Exe=" & WINDIR & "\explorer_edit_w7sbc.exe" & vbNewLine & "SaveAs=" _
        & WINDIR & "\explorer.exe" & vbNewLine & "[COMMANDS]" & vbNewLine & "-addoverwrite " & WINDIR & "\W7SBC\new.bmp, Bitmap, 6801," & vbNewLine _
        & "-addoverwrite " & WINDIR & "\W7SBC\new.bmp, Bitmap, 6802," & vbNewLine & "-addoverwrite " & WINDIR & "\W7SBC\new.bmp, Bitmap, 6803," & vbNewLine & "-addoverwrite " _
 & WINDIR & "\W7SBC\new.bmp, Bitmap, 6804," & vbNewLine & "-addoverwrite " & WINDIR & "\W7SBC\new.bmp, Bitmap, 6805," & vbNewLine & "-addoverwrite " _
 & WINDIR & "\W7SBC\new.bmp, Bitmap, 6806," & vbNewLine & "-addoverwrite " & WINDIR & "\W7SBC\new.bmp, Bitmap, 6807," & vbNewLine & "-addoverwrite " _
 & WINDIR & "\W7SBC\new.bmp, Bitmap, 6808," & vbNewLine & "-addoverwrite " & WINDIR & "\W7SBC\new.bmp, Bitmap, 6809," & vbNewLine & "-addoverwrite " _
 & WINDIR & "\W7SBC\new.bmp, Bitmap, 6810," & vbNewLine & "-addoverwrite " & WINDIR & "\W7SBC\new.bmp, Bitmap, 6811," & vbNewLine & "-addoverwrite " _
 & WINDIR & "\W7SBC\new.bmp, Bitmap, 6812,", False, System.Text.Encoding.ASCII)

        ' Explorer is killed and explorer.exe is taken over and deleted before the tool saves to
        ' that path. Substring(0, 2) gives the drive, e.g. "C:" from "C:\Windows", so the later cd
        ' lands in the working folder and "res.exe -script scr" resolves there.
        My.Computer.FileSystem.WriteAllText(WINDIR & "\W7SBC\change.bat", "taskkill /f /im explorer.exe" & vbNewLine & "takeown /f " & WINDIR & "\explorer.exe && icacls " _
        & WINDIR & "\explorer.exe /grant administrators:F" & vbNewLine & "del " & WINDIR & "\explorer.exe" & vbNewLine & WINDIR.ToString.Substring(0, 2) & vbNewLine & "cd " & WINDIR _
        & "\W7SBC\" & vbNewLine & "res.exe -script scr" & vbNewLine & "start explorer.exe", False, System.Text.Encoding.ASCII)

        ' Restore runs the same kill, ownership and delete steps, then copies the first-run backup
        ' back.
        My.Computer.FileSystem.WriteAllText(WINDIR & "\W7SBC\restore.bat", "taskkill /f /im explorer.exe" & vbNewLine & "takeown /f " & WINDIR & "\explorer.exe && icacls " _
        & WINDIR & "\explorer.exe /grant administrators:F" & vbNewLine & "del " & WINDIR & "\explorer.exe" & vbNewLine & "copy " & WINDIR & "\explorer_backup_w7sbc.exe " _
        & WINDIR & "\explorer.exe" & vbNewLine & "start explorer.exe", False, System.Text.Encoding.ASCII)
        GetOrb()
    End Sub

    Private Sub O_FileOk(sender As Object, e As CancelEventArgs) Handles O.FileOk
        FileSystem.FileCopy(O.FileName, WINDIR & "\W7SBC\new.bmp")
        COP.ImageLocation = O.FileName
        ' Unlike the restore path this does not wait, and the preview shows the chosen file
        ' instead of re-extracting it.
        Shell(WINDIR & "\W7SBC\change.bat", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub ROEB_Click(sender As Object, e As EventArgs) Handles ROEB.Click
        ' Waiting here lets GetOrb read the restored executable rather than the one being
        ' replaced.
        Shell(WINDIR & "\W7SBC\restore.bat", AppWinStyle.MinimizedFocus, True)
        GetOrb()
        MsgBox("Explorer backup restored!", MsgBoxStyle.Information)
    End Sub

    Private Sub SCSB_Click(sender As Object, e As EventArgs) Handles SCSB.Click
        O.ShowDialog()
    End Sub

    Private Sub SCSB_MouseHover(sender As Object, e As EventArgs) Handles SCSB.MouseHover
        SCSB.Image = My.Resources.OrbIconHover
    End Sub

    Private Sub SCSB_MouseLeave(sender As Object, e As EventArgs) Handles SCSB.MouseLeave
        SCSB.Image = My.Resources.OrbIconDefault
    End Sub

    ''' <summary>
    ''' Pressing shows the pressed image, and release returns to the default image rather than the
    ''' hover image.
    ''' </summary>
    Private Sub SCSB_MouseDown(sender As Object, e As MouseEventArgs) Handles SCSB.MouseDown
        SCSB.Image = My.Resources.OrbIconPressed
    End Sub

    Private Sub SCSB_MouseUp(sender As Object, e As MouseEventArgs) Handles SCSB.MouseUp
        SCSB.Image = My.Resources.OrbIconDefault
    End Sub

    Private Sub ROEB_MouseHover(sender As Object, e As EventArgs) Handles ROEB.MouseHover
        ROEB.Image = My.Resources.ExplorerIconHover
    End Sub

    Private Sub ROEB_MouseLeave(sender As Object, e As EventArgs) Handles ROEB.MouseLeave
        ROEB.Image = My.Resources.ExplorerIconDefault
    End Sub

    Private Sub ROEB_MouseDown(sender As Object, e As MouseEventArgs) Handles ROEB.MouseDown
        ROEB.Image = My.Resources.ExplorerIconPressed
    End Sub

    Private Sub ROEB_MouseUp(sender As Object, e As MouseEventArgs) Handles ROEB.MouseUp
        ROEB.Image = My.Resources.ExplorerIconDefault
    End Sub

    Private Sub lllDev_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lllDev.LinkClicked
        ' Process.Start with a web address hands it to the system's default handler.
        Process.Start("http://www.alexsample.example/")
    End Sub

    Private Sub lllPub_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lllPub.LinkClicked
        Process.Start("http://www.harborlane.example/")
    End Sub
End Class
