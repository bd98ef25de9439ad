' Builds a self-extracting installer executable from form input, triggered by Button2. Control
' passes down a fixed chain where each step calls the next as its last action: dochecks,
' copytodest, prepeverything, createxml, createzipfile, CreateExe, finishing. All steps share a
' staging folder named Temp\klminst plus TextBox1's text. For example, "Game" stages into
' Temp\klminstGame and produces My Homebrew\Game.exe. A failed check or zip call stops the chain
' with a message, and exceptions from file operations are not caught.
Imports System.IO
Imports Chilkat
Public Class Form1
    ''' <summary>
    ''' Final packaging step; it reopens the zip that createzipfile just wrote to
    ''' Temp\tempzipfile.zip, so it must run after that file exists.
    ''' </summary>
    Private Sub CreateExe()

        Dim zip As New Zip()
        zip.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        Dim bSuccess As Boolean
        Dim tempzipfile As String
        tempzipfile = My.Computer.FileSystem.SpecialDirectories.Temp & "\tempzipfile.zip"
        bSuccess = zip.OpenZip(tempzipfile)

        If bSuccess <> True Then
            Label1.Text = "Operation Failed!"
            Exit Sub
        End If
        ' The generated executable runs install.exe after extracting, which is why prepeverything
        ' copies install.exe into the staging root.
        zip.AutoRun = "install.exe"
        zip.AutoTemp = True
        ' The icon is read from the process's current directory, so the program must be started
        ' from the folder that holds psp.ico.
        zip.ExeIconFile = IO.Directory.GetCurrentDirectory & "\psp.ico"

        ' The output name comes from TextBox1, so "Game" becomes My Homebrew\Game.exe; dochecks
        ' has already created that folder.
        bSuccess = zip.WriteExe(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My Homebrew\" & TextBox1.Text & ".exe")

        If bSuccess = False Then
            MsgBox(zip.LastErrorText)
            Exit Sub
        End If

        finishing()
    End Sub
    Sub createzipfile()
        Dim zip As New Zip()
        zip.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        zip.NewZip(My.Computer.FileSystem.SpecialDirectories.Temp & "\tempzipfile.zip")

        Dim bSuccess As Boolean
        ' Packs the whole staging folder; True makes AppendFiles include its subfolders, such as
        ' root and installer.
        bSuccess = zip.AppendFiles(My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text, True)
        If (Not bSuccess) Then
            MsgBox(zip.LastErrorText)
            Exit Sub
        End If

        bSuccess = zip.WriteZipAndClose()
        If (Not bSuccess) Then
            MsgBox(zip.LastErrorText)
            Exit Sub
        End If
        CreateExe()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        dochecks()


    End Sub
    ''' <summary>
    ''' Recursively mirrors FolderFrom into FolderTo, copying the files of each level before
    ''' descending into subfolders. File.Copy is called without overwrite, so any file already
    ''' present at the target throws, which is why dochecks clears the staging folder first.
    ''' </summary>
    Private Sub CopyFiles(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        Dim Files() As String = Directory.GetFiles(FolderFrom.FullName)
        Dim Folders() As String = Directory.GetDirectories(FolderFrom.FullName)

        For Each FileName As String In Files
            File.Copy(FileName, FolderTo.FullName & "\" & New FileInfo(FileName).Name)
        Next

        For Each Folder As String In Folders
            Dim FolderName As String = New DirectoryInfo(Folder).Name
            Dim NewFolder As DirectoryInfo = New DirectoryInfo(FolderTo.FullName & "\" & FolderName)
            ' The subfolder must exist before the recursive call copies files into it.
            NewFolder.Create()
            CopyFiles(New DirectoryInfo(FolderFrom.FullName & "\" & FolderName), NewFolder)
        Next
    End Sub
    Private Sub copytodest()

        Dim FolderFrom As String = TextBox4.Text
        ' User content goes under the root subfolder, beside the installer files added later.
        Dim NewFolderPath As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\root"
        Dim NewFolder As DirectoryInfo = System.IO.Directory.CreateDirectory(NewFolderPath & "\")

        CopyFiles(New DirectoryInfo(FolderFrom), NewFolder)
        prepeverything()
    End Sub
    ''' <summary>
    ''' Adds install.exe from the current directory, plus the background image and readme chosen in
    ''' TextBox5 and TextBox6, under fixed names in the installer subfolder. Repeating
    ''' CreateDirectory for an existing folder has no effect.
    ''' </summary>
    Private Sub prepeverything()
        Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\")
        File.Copy(Directory.GetCurrentDirectory & "\install.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\install.exe")
        Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\installer\")
        File.Copy(TextBox5.Text, My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\installer\bgimage.JPG")
        File.Copy(TextBox6.Text, My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\installer\readme.txt")
        createxml()
    End Sub
    Private Sub createxml()
        Dim nameinstall As String
        Dim author As String
        Dim website As String

        Dim mainxml As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\installer\main.xml"
        ' Escape makes each value safe inside XML text, so "A&B" is written as A&amp;B.
        nameinstall = "    <appName>" & System.Security.SecurityElement.Escape(TextBox1.Text) & "</appName>"
        author = "    <author>" & System.Security.SecurityElement.Escape(TextBox2.Text) & "</author>"
        website = "    <website>" & System.Security.SecurityElement.Escape(TextBox3.Text) & "</website>"


        ' The surrounding XML text comes from the xmlintro, spacer and xmlend controls. The three
        ' elements always follow in the order name, author, website.
        IO.File.WriteAllText(mainxml, xmlintro.Text & nameinstall & spacer.Text & author & spacer.Text & website & spacer.Text & xmlend.Text)
        createzipfile()


    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = My.Resources._253_PSP_background_drarotix
    End Sub

    ''' <summary>
    ''' The errors flag makes each check run only if all earlier ones passed, so the user sees at
    ''' most one message box.
    ''' </summary>
    Private Sub dochecks()
        Dim errors As Boolean = False
        ' Or evaluates every operand; that is harmless here because reading Text has no side
        ' effects.
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or TextBox5.Text = "" Or TextBox6.Text = "" Then
            MsgBox("One or More fields are left blank. Cannot continue")
            errors = True
        End If
        If errors = False Then
            If Not IO.File.Exists(TextBox5.Text) Then
                MsgBox("One or more files entered are invalid!")
                errors = True
            End If
        End If
        If errors = False Then
            If Not IO.File.Exists(TextBox6.Text) Then
                MsgBox("One or more files entered are invalid!")
                errors = True
            End If
        End If
        If errors = False Then
            If Not Directory.Exists(TextBox4.Text) Then
                MsgBox("One or more files entered are invalid!")
                errors = True
            End If
        End If
        If errors = False Then
            If Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My Homebrew\") Then
            Else
                Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My Homebrew\")
            End If

            ' A run that stopped before finishing leaves its folder behind; the copies don't overwrite.
            If Directory.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\") Then
                Directory.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\", True)
            End If
            ' Recreated empty so the copies in CopyFiles and prepeverything have no existing
            ' targets.
            Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\")
            copytodest()
        End If
    End Sub
    ''' <summary>
    ''' Removes the staging folder, opens the output folder in the shell, and then ends the whole
    ''' application with End.
    ''' </summary>
    Private Sub finishing()
        Directory.Delete(My.Computer.FileSystem.SpecialDirectories.Temp & "\klminst" & TextBox1.Text & "\", True)
        System.Diagnostics.Process.Start(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My Homebrew\")
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenFileDialog2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the background image path that prepeverything later copies as bgimage.JPG.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        TextBox5.Text = OpenFileDialog1.FileName

    End Sub

    ''' <summary>
    ''' Fills the readme path that prepeverything later copies as readme.txt.
    ''' </summary>
    Private Sub OpenFileDialog2_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog2.FileOk
        TextBox6.Text = OpenFileDialog2.FileName

    End Sub



End Class
