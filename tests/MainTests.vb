' Each job through the program's own Main, with %windir% at a fresh stand-in Windows folder that
' holds a copy of the seeded explorer.exe of the folder the test command points windir at.
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Being Shared, this is read when the type is first used, before any constructor points windir
    ''' at its own folder, so it keeps the seeded explorer.exe's path for every test.
    ''' </summary>
    Shared ReadOnly Seed As String = Environment.GetEnvironmentVariable("windir") & "/explorer.exe"
    ReadOnly Orb As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "orb.bmp")
    ''' <summary>
    ''' Each instance gets a new random folder under the temp path, so no test sees files another
    ''' test wrote.
    ''' </summary>
    ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ReadOnly Form As W7SBC.Main
    Dim Loaded As Boolean

    Public Sub New()
        Directory.CreateDirectory(Folder)
        File.Copy(Seed, Folder & "/explorer.exe")
        ' windir is switched before the form is built, so everything Main does to explorer.exe
        ' lands on this copy and never on the seed.
        Environment.SetEnvironmentVariable("windir", Folder)
        Form = New W7SBC.Main()
        ' The handler is attached before Show, so the first preview load can't complete before
        ' anyone is listening.
        AddHandler Form.COP.LoadCompleted, Sub() Loaded = True
        Form.Show()
        WaitForPreview()
    End Sub

    ' The preview box loads its image in the background and hands it over through the message loop.
    Sub WaitForPreview()
        ' Up to 100 tries of 50 ms gives about five seconds; if the load never arrives, the wait
        ' just ends and the test carries on.
        For tries = 1 To 100
            If Loaded Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        ' Cleared so that the next wait holds out for a fresh load rather than one already seen.
        Loaded = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' Calls a non-public instance method by name with e as its single argument, firing the
        ' event without any user input.
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ' Picks the seeded orb with its pixels inverted, as a user would in the file dialog.
    Function ChangeOrb() As Byte()
        Dim chosen = File.ReadAllBytes(Orb)
        ' The first 54 bytes are left alone, which covers the 14-byte file header and a 40-byte
        ' info header; every byte after that is flipped, e.g. 16 becomes 239.
        For i = 54 To chosen.Length - 1
            chosen(i) = CByte(255 - chosen(i))
        Next
        File.WriteAllBytes(Folder & "/chosen.bmp", chosen)
        Form.O.FileName = Folder & "/chosen.bmp"
        Raise(Form.O, "OnFileOk", New ComponentModel.CancelEventArgs())
        WaitForPreview()
        Return chosen
    End Function

    Function Extracted(id As Integer) As Byte()
        ' Wait is True, so out.bmp is fully written before it is read.
        Shell(Folder & "/W7SBC/res.exe -extract " & Folder & "/explorer.exe, " & Folder & "/out.bmp, Bitmap, " & id & ",", AppWinStyle.Hide, True)
        Return File.ReadAllBytes(Folder & "/out.bmp")
    End Function

    <Fact>
    Sub StartBacksUpExplorerWritesItsFolderAndShowsTheCurrentOrb()
        Assert.Equal(File.ReadAllBytes(Seed), File.ReadAllBytes(Folder & "/explorer_backup_w7sbc.exe"))
        Assert.Equal(File.ReadAllBytes(Seed), File.ReadAllBytes(Folder & "/explorer_edit_w7sbc.exe"))
        For Each written In {"res.exe", "scr", "change.bat", "restore.bat"}
            Assert.True(File.Exists(Folder & "/W7SBC/" & written), written)
        Next
        Dim seeded As New Bitmap(Orb), shown = CType(Form.COP.Image, Bitmap)
        Assert.Equal(seeded.Size, shown.Size)
        For y = 0 To seeded.Height - 1
            For x = 0 To seeded.Width - 1
                Assert.Equal(seeded.GetPixel(x, y), shown.GetPixel(x, y))
            Next
        Next
    End Sub

    <Fact>
    Sub ChangePutsTheChosenBitmapInAsBitmaps6801To6812()
        Dim chosen = ChangeOrb()
        Assert.Equal(chosen, Extracted(6801))
        Assert.Equal(chosen, Extracted(6812))
        Assert.Equal(File.ReadAllBytes(Seed), File.ReadAllBytes(Folder & "/explorer_backup_w7sbc.exe"))
    End Sub

    <Fact>
    Sub RestorePutsTheBackupBackAndSaysSo()
        ChangeOrb()
        Dim closed = False
        ' Raise returns only once OnClick returns, and OnClick is held up while another form is
        ' open. This timer ticks through that form's message loop and closes every form except
        ' Form, which lets the click finish.
        Dim timer As New Timer() With {.Interval = 500}
        AddHandler timer.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form).ToList()
                                       box.Close()
                                       closed = True
                                   Next
                               End Sub
        timer.Start()
        Raise(Form.ROEB, "OnClick", EventArgs.Empty)
        timer.Dispose()
        Assert.True(closed)
        Assert.Equal(File.ReadAllBytes(Folder & "/explorer_backup_w7sbc.exe"), File.ReadAllBytes(Folder & "/explorer.exe"))
    End Sub

    <Fact>
    Sub DevelopersLinkOpensItsSite()
        Dim opened = Folder & "/opened"
        ' Set before the click, so the process the link starts inherits it.
        Environment.SetEnvironmentVariable("W7SBC_OPENED", opened)
        Raise(Form.lllDev, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Form.lllDev.Links(0)))
        ' Polls for up to about ten seconds, because the address is recorded by a separate
        ' process.
        For tries = 1 To 100
            If File.Exists(opened) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("http://www.alexsample.example/", File.ReadAllText(opened).Trim())
    End Sub
End Class
