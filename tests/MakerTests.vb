Imports System.IO.Compression

Public Class MakerTests
    ''' <summary>
    ''' Temp and My Documents of the child that runs the maker.
    ''' </summary>
    Private ReadOnly home As String = NewFolder()
    ''' <summary>
    ''' Order matches TextBox1 to TextBox6: name, author, website, source folder, image, readme.
    ''' </summary>
    Private ReadOnly fields() As String

    Sub New()
        Dim files As String = NewFolder()
        ' The image need not be a real JPEG, because the maker only checks that it exists and
        ' copies it.
        File.WriteAllText(Path.Combine(files, "art.jpg"), "jpeg")
        File.WriteAllText(Path.Combine(files, "readme.txt"), "Put it on the stick.")
        fields = {"Demo", "Ann Author", "http://homebrew.example", NewStick(), Path.Combine(files, "art.jpg"), Path.Combine(files, "readme.txt")}
    End Sub

    ''' <summary>
    ''' Fills the six fields and presses Start in a child, from the folder that holds install.exe and psp.ico.
    ''' </summary>
    Private Function Start(ByVal lock As String, ByVal fields() As String) As String
        ' The lock word becomes args(0), which selects the maker path, and Main copies args(1) to
        ' args(6) into TextBox1 to TextBox6.
        Return RunChild(AppDomain.CurrentDomain.BaseDirectory, home, (New String() {lock}).Concat(fields).ToArray()).Trim()
    End Function

    <Fact>
    Sub StartsWithItsBackground()
        Assert.True(KeepsRunning(AppDomain.CurrentDomain.BaseDirectory, "pspinstallermaker.exe"))
        Using maker As New pspinstallermaker.Form1()
            maker.Show()
            Assert.NotNull(maker.BackgroundImage)
        End Using
    End Sub

    <Fact>
    Sub StartLaysOutThePackageAndStopsAtTheLock()
        ' The first run stops at the lock and leaves klminstDemo behind. The second run passes
        ' only because dochecks deletes that folder, since CopyFiles and prepeverything would
        ' throw on existing files.
        Start("locked", fields)
        Dim said As String = Start("locked", fields)
        Dim package As String = Path.Combine(home, "klminstDemo")
        Assert.Equal("eboot", File.ReadAllText(Path.Combine(package, "root", "PSP", "GAME", "Demo", "EBOOT.PBP")))
        Assert.True(File.Exists(Path.Combine(package, "install.exe")))
        Assert.Equal("jpeg", File.ReadAllText(Path.Combine(package, "installer", "bgimage.JPG")))
        Assert.Equal("Put it on the stick.", File.ReadAllText(Path.Combine(package, "installer", "readme.txt")))
        Assert.Equal(MainXml, File.ReadAllText(Path.Combine(package, "installer", "main.xml")))
        Dim zip As New Chilkat.Zip()
        zip.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        ' A locked Zip sets the same LastErrorText that the child showed when AppendFiles failed.
        ' createzipfile then exits, the chain unwinds back to Main, and it prints "not ended".
        Assert.Equal(zip.LastErrorText & vbLf & "not ended", said)
        Assert.False(File.Exists(Path.Combine(home, "My Homebrew", "Demo.exe")))
    End Sub

    <Fact>
    Sub BehindTheLockStartWritesTheExeArchive()
        ' Once unlocked, WriteExe copies the zip under the .exe name, so ZipFile can open it.
        ' Entry names are relative to klminstDemo and use forward slashes.
        Start("unlocked", fields)
        Using exe As ZipArchive = ZipFile.OpenRead(Path.Combine(home, "My Homebrew", "Demo.exe"))
            Dim names As List(Of String) = exe.Entries.Select(Function(entry) entry.FullName).ToList()
            Assert.Contains("install.exe", names)
            Assert.Contains("root/PSP/GAME/Demo/EBOOT.PBP", names)
            Assert.Contains("installer/main.xml", names)
        End Using
        ' finishing deletes the temp folder before End.
        Assert.False(Directory.Exists(Path.Combine(home, "klminstDemo")))
    End Sub

    <Fact>
    Sub ChecksStopBeforeAnythingIsLaidOut()
        Dim blank() As String = fields.ToArray()
        ' Index 1 is the author, TextBox2, so the blank-field check fires first.
        blank(1) = ""
        Assert.Equal("One or More fields are left blank. Cannot continue" & vbLf & "not ended", Start("locked", blank))
        Dim noImage() As String = fields.ToArray()
        ' A missing image fails the first existence check, on TextBox5.
        noImage(4) = Path.Combine(home, "missing.jpg")
        Assert.Equal("One or more files entered are invalid!" & vbLf & "not ended", Start("locked", noImage))
        ' Both messages come before dochecks creates My Homebrew or the temp folder.
        Assert.False(Directory.Exists(Path.Combine(home, "klminstDemo")))
        Assert.False(Directory.Exists(Path.Combine(home, "My Homebrew")))
    End Sub

    <Fact>
    Sub BrowseButtonsFillTheImageAndReadme()
        Using dialogs As New Dialogs(), maker As New pspinstallermaker.Form1()
            maker.Show()
            ' Dialogs types Answer into the file dialog and clicks Open, and FileOk then copies
            ' FileName into the textbox.
            dialogs.Answer = fields(4)
            Find(Of Button)(maker, "Button1").PerformClick()
            dialogs.Answer = fields(5)
            Find(Of Button)(maker, "Button3").PerformClick()
            Assert.Equal(fields(4), Find(Of TextBox)(maker, "TextBox5").Text)
            Assert.Equal(fields(5), Find(Of TextBox)(maker, "TextBox6").Text)
        End Using
    End Sub
End Class
