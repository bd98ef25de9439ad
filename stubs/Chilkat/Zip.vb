' Stand-in for Chilkat's Zip component, which no package here serves: the members that the
' maker calls, doing the zip work with System.IO.Compression. A self-extracting exe can't be
' made here, so WriteExe writes the opened archive as a plain zip. The licence check stays in
' force: UnlockComponent accepts no code, and until a test calls UnlockForTests every call fails.
Public Class Zip
    Private Const LockedText As String = "Chilkat Zip is locked: this stand-in accepts no unlock code."
    Private Shared unlockedByTest As Boolean
    Private newZipPath As String
    Private openedZipPath As String
    Private ReadOnly entries As New Dictionary(Of String, String)

    Public Property AutoRun As String
    Public Property AutoTemp As Boolean
    Public Property ExeIconFile As String
    Public Property LastErrorText As String = ""

    ''' <summary>
    ''' For tests alone: no program code calls this, so a run of the maker stays locked.
    ''' </summary>
    Public Shared Sub UnlockForTests()
        unlockedByTest = True
    End Sub

    Public Function UnlockComponent(ByVal unlockCode As String) As Boolean
        Return Unlocked()
    End Function

    Public Function NewZip(ByVal zipPath As String) As Boolean
        Return Attempt(Sub()
                           newZipPath = zipPath
                           entries.Clear()
                       End Sub)
    End Function

    ''' <summary>
    ''' Adds the folder's files, with recurse its subfolders' too, under names relative to the folder.
    ''' </summary>
    Public Function AppendFiles(ByVal folder As String, ByVal recurse As Boolean) As Boolean
        Return Attempt(Sub()
                           Dim options As SearchOption = If(recurse, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
                           For Each file As String In Directory.GetFiles(folder, "*", options)
                               entries(file.Substring(folder.Length).Replace("\"c, "/"c).TrimStart("/"c)) = file
                           Next
                       End Sub)
    End Function

    Public Function WriteZipAndClose() As Boolean
        Return Attempt(Sub()
                           Using archive As New ZipArchive(New FileStream(newZipPath, FileMode.Create), ZipArchiveMode.Create)
                               For Each entry As KeyValuePair(Of String, String) In entries
                                   archive.CreateEntryFromFile(entry.Value, entry.Key)
                               Next
                           End Using
                           entries.Clear()
                       End Sub)
    End Function

    Public Function OpenZip(ByVal zipPath As String) As Boolean
        Return Attempt(Sub()
                           ZipFile.OpenRead(zipPath).Dispose()
                           openedZipPath = zipPath
                       End Sub)
    End Function

    Public Function WriteExe(ByVal exePath As String) As Boolean
        Return Attempt(Sub()
                           If openedZipPath Is Nothing Then Throw New InvalidOperationException("No archive is open.")
                           File.Copy(openedZipPath, exePath, True)
                       End Sub)
    End Function

    ''' <summary>
    ''' Runs a call once unlocked; a failure returns False with its reason in LastErrorText.
    ''' </summary>
    Private Function Attempt(ByVal work As Action) As Boolean
        If Not Unlocked() Then Return False
        Try
            work()
            Return True
        Catch ex As Exception
            Return Failed(ex.Message)
        End Try
    End Function

    Private Function Unlocked() As Boolean
        Return unlockedByTest OrElse Failed(LockedText)
    End Function

    Private Function Failed(ByVal reason As String) As Boolean
        LastErrorText = reason
        Return False
    End Function
End Class
