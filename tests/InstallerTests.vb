''' <summary>
''' Drives pspinstaller.Form1 against package folders built on disk in the layout the maker
''' produces: installer\main.xml, installer\readme.txt, an optional installer\bgimage.jpg, and a
''' root tree. Tests that show the form in-process set the current directory first. Paths that reach
''' End run in a child process through RunChild, and the test compares the dialog text it printed.
''' Dialogs closes message boxes and keeps their text, so calls that raise MsgBox return and can be
''' checked in order.
''' </summary>
Public Class InstallerTests
    ''' <summary>
    ''' A package folder as the maker lays it out.
    ''' </summary>
    Private Shared Function Package(ByVal withImage As Boolean) As String
        Dim folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "installer"))
        File.WriteAllText(Path.Combine(folder, "installer", "main.xml"), MainXml)
        File.WriteAllText(Path.Combine(folder, "installer", "readme.txt"), "Put it on the stick.")
        If withImage Then
            Using image As New System.Drawing.Bitmap(8, 6)
                image.Save(Path.Combine(folder, "installer", "bgimage.jpg"), System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using
        End If
        ' Renaming the stick folder to root puts EBOOT.PBP at root\PSP\GAME\Demo, the tree that
        ' btninstall copies onto the drive.
        Directory.Move(NewStick(), Path.Combine(folder, "root"))
        Return folder
    End Function

    Private Shared Function ShowInstaller(ByVal folder As String) As pspinstaller.Form1
        ' Form1_Load looks for the installer files relative to the current directory, and Load
        ' fires on Show, so this has to come first.
        Directory.SetCurrentDirectory(folder)
        Dim installer As New pspinstaller.Form1()
        installer.Show()
        Return installer
    End Function

    <Fact>
    Sub StartsFromAPackageFolder()
        ' The program counts as running only if Load found both files and did not reach End within
        ' three seconds.
        Assert.True(KeepsRunning(Package(True), "install.exe"))
    End Sub

    <Fact>
    Sub ShowsThePackage()
        Using installer As pspinstaller.Form1 = ShowInstaller(Package(True))
            Assert.Equal("Readme file for Demo:" & vbCrLf & "___________________________________" & vbCrLf & vbCrLf & "Put it on the stick.",
                         Find(Of RichTextBox)(installer, "readmetxt").Text)
            Assert.Equal("Installer for Demo By Ann Author", installer.Text)
            Assert.Equal("Ann Author", Find(Of Label)(installer, "Label3").Text)
            Assert.Equal("http://homebrew.example", Find(Of LinkLabel)(installer, "LinkLabel1").Text)
            Dim picture As PictureBox = Find(Of PictureBox)(installer, "pbbgimage")
            ' PictureBox loads ImageLocation asynchronously by default, so this pumps messages for
            ' up to 100 × 20 ms = 2 s until the real image replaces InitialImage.
            For wait As Integer = 1 To 100
                If picture.Image IsNot picture.InitialImage Then Exit For
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Next
            ' 8 × 6 is the size of the bitmap that Package saved, which shows the file on disk was
            ' loaded.
            Assert.Equal(New System.Drawing.Size(8, 6), picture.Image.Size)
            Assert.False(Find(Of Label)(installer, "lblNoImage").Visible)
            Assert.NotNull(installer.BackgroundImage)
        End Using
        ' Without bgimage.jpg, Load takes the else branch and leaves lblNoImage showing.
        Using installer As pspinstaller.Form1 = ShowInstaller(Package(False))
            Assert.True(Find(Of Label)(installer, "lblNoImage").Visible)
        End Using
    End Sub

    <Fact>
    Sub InstallCopiesTheRootTreeToAnExistingDrive()
        Using dialogs As New Dialogs(), installer As pspinstaller.Form1 = ShowInstaller(Package(True))
            Dim drive As String = NewFolder()
            Find(Of TextBox)(installer, "txtdriveletter").Text = drive
            Find(Of Button)(installer, "btninstall").PerformClick()
            ' The second click copies over the first. The copy passes overwrite True, so it
            ' succeeds again and shows a second success message.
            Find(Of Button)(installer, "btninstall").PerformClick()
            Assert.Equal("eboot", File.ReadAllText(Path.Combine(drive, "PSP", "GAME", "Demo", "EBOOT.PBP")))
            Find(Of TextBox)(installer, "txtdriveletter").Text = Path.Combine(drive, "missing")
            Find(Of Button)(installer, "btninstall").PerformClick()
            ' A path that does not exist fails Directory.Exists, so nothing is created and only
            ' the invalid-drive message is shown.
            Assert.False(Directory.Exists(Path.Combine(drive, "missing")))
            Assert.Equal({"Demo has been successfully installed on your PSP!", "Demo has been successfully installed on your PSP!", "The PSP Drive letter is invalid!"}, dialogs.Said)
        End Using
    End Sub

    <Fact>
    Sub StartingWithoutTheFilesAndCloseEnd()
        Dim empty As String = NewFolder()
        ' In an empty folder checkeverything finds neither file, so Load shows its message and End
        ' stops the child before "not ended" is printed.
        Assert.Equal("You must extract all files in the archive to run this application!", RunChild(empty, empty, "installer").Trim())
        Dim folder As String = Package(True)
        ' With a full package, Load succeeds and Main clicks btnend, whose message is printed
        ' before End.
        Assert.Equal("Application created by RennoVan Network (RennoVan.example)", RunChild(folder, folder, "installer").Trim())
    End Sub
End Class
