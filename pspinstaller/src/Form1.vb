' A Windows Forms installer that, on load, reads an app name, author and website from
' installer\main.xml under the working directory, shows installer\readme.txt and an optional
' installer\bgimage.jpg, and quits if main.xml or readme.txt is missing. The Install button copies
' the whole root folder from the working directory onto the path the user types, through the
' recursive CopyFiles. getXMLdata fills appname and Label3, which the load handler reads
' afterwards, and the install message reads appname, so getXMLdata must run first.
Imports System.IO
Imports System.Xml

Public Class Form1
    Dim trancplt As Boolean
    Dim filesok As Boolean = True
    Dim readme As Boolean = True
    Dim appname As String
    Dim appauthor As String
    ''' <summary>
    ''' Each flag is set to False when its file exists, so False here means found. A missing file
    ''' leaves the True default, which makes Form1_Load quit.
    ''' </summary>
    Private Sub checkeverything()
        If System.IO.File.Exists(Directory.GetCurrentDirectory() + "\installer\readme.txt") Then
            readme = False
        Else
            'do nothing
        End If
        If System.IO.File.Exists(Directory.GetCurrentDirectory() + "\installer\main.xml") Then
            filesok = False
        Else
            'do nothing
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        checkeverything()
        ' getXMLdata runs before the readme text and window title are built, because it fills
        ' appname and Label3, and both of those read them.
        If filesok = False And readme = False Then
            getXMLdata()
            Dim readmefile As String = File.ReadAllText(Directory.GetCurrentDirectory() + "\installer\readme.txt")
            If System.IO.File.Exists(Directory.GetCurrentDirectory() + "\installer\bgimage.jpg") Then
                pbbgimage.ImageLocation = Directory.GetCurrentDirectory() + "\installer\bgimage.jpg"
                lblNoImage.Visible = False
            Else
                lblNoImage.Visible = True
            End If
            readmetxt.Clear()
            ' The text of TextBox2 serves as the line separator between the readme header, the
            ' underline and the file contents.
            Dim spacer As String = TextBox2.Text
            readmetxt.Text = ("Readme file for " + appname + ":" + spacer + "___________________________________" + _
                              spacer + spacer + readmefile)
            Me.Text = ("Installer for " + appname + " By " + Label3.Text)
            readmetxt.Visible = True
        Else
            ' End stops the whole process at once, so the form is never shown without its
            ' configuration.
            MsgBox("You must extract all files in the archive to run this application!", MsgBoxStyle.Exclamation, _
                   "Application File Missing!")
            End
        End If
        Me.BackgroundImage = My.Resources._253_PSP_background_thor64
    End Sub
    ''' <summary>
    ''' The whole tree is copied depth-first. An empty folder runs neither loop, and File.Copy
    ''' overwrites a file that an earlier install left on the drive.
    ''' </summary>
    Private Sub CopyFiles(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)
        Dim Files() As String = Directory.GetFiles(FolderFrom.FullName)
        Dim Directories() As String = Directory.GetDirectories(FolderFrom.FullName)
        For X As Integer = Files.GetLowerBound(0) To Files.GetUpperBound(0)
            File.Copy(Files(X), FolderTo.FullName + "\" + _
                New FileInfo(Files(X)).Name, True)
        Next X
        For X As Integer = Directories.GetLowerBound(0) To Directories.GetUpperBound(0)
            Dim DirName As String = New DirectoryInfo(Directories(X)).Name
            Dim DestFolder As New DirectoryInfo(FolderTo.FullName + "\" + DirName)
            DestFolder.Create()
            CopyFiles(New DirectoryInfo(FolderFrom.FullName + "\" + DirName), DestFolder)
        Next X
    End Sub
    Private Sub btninstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninstall.Click
        ' Any existing folder path passes this check, not only a drive root. The root folder's
        ' contents are copied straight into that folder.
        If System.IO.Directory.Exists(txtdriveletter.Text) Then
            Dim currentloc As String = (Directory.GetCurrentDirectory + "\root\")
            Dim pspdrive As String = (txtdriveletter.Text + "\")
            ' CreateDirectory returns the existing folder without error when it is already there,
            ' giving CopyFiles the DirectoryInfo it needs as a target.
            Dim PSP As DirectoryInfo = Directory.CreateDirectory(pspdrive + "\")
            CopyFiles(New DirectoryInfo(currentloc), PSP)
            trancplt = True
            MsgBox((appname + " has been successfully installed on your PSP!"), _
                   MsgBoxStyle.Information, "Complete!")
        Else
            MsgBox("The PSP Drive letter is invalid!")
        End If
    End Sub
    Private Sub btnend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnend.Click
        MsgBox("Application created by RennoVan Network (RennoVan.example)", _
               MsgBoxStyle.Exclamation, "Application created by RennoVan Network")
        End
    End Sub
    Sub getXMLdata()
        If System.IO.File.Exists(Directory.GetCurrentDirectory() + "\installer\main.xml") Then
            Using reader As New XmlTextReader(Directory.GetCurrentDirectory() + "\installer\main.xml")
            ' With no resolver, external DTDs and entities referenced by the file are not fetched.
            reader.XmlResolver = Nothing
            reader.WhitespaceHandling = WhitespaceHandling.None
            ' These two reads step past the opening nodes of the document before the loop starts
            ' looking for records.
            reader.Read()
            reader.Read()
            While Not reader.EOF
                reader.Read()
                ' IsStartElement moves to the next content node and returns False at an end tag or
                ' at end of file, which ends the loop.
                If Not reader.IsStartElement Then
                    Exit While
                End If

                reader.Read()

                ' The three ReadElementString calls need appName, author and website in exactly
                ' this order, because a different element name raises XmlException. Each pass
                ' overwrites the earlier values, so the last record wins.
                Dim appNameValue As String = reader.ReadElementString("appName")
                Dim author As String = reader.ReadElementString("author")
                Dim website As String = reader.ReadElementString("website")

                appname = appNameValue
                appauthor = author

                Label3.Text = appauthor
                LinkLabel1.Text = website

            End While
            End Using
        Else
            MsgBox("XML Configuration file missing!")
            End
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the label text to the shell, which opens a URL in the default
        ' browser.
        System.Diagnostics.Process.Start(LinkLabel1.Text)
    End Sub
End Class
