Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Closes the modal dialogs that open while it lives: a message box once its text is kept, a
''' file dialog once Answer is chosen in it.
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable
    Public ReadOnly Said As New List(Of String)
    Public Answer As String
    Private WithEvents Ticker As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each dialog As Form In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToArray()
            Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text Is Nothing Then
                dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Answer
                dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            Else
                Said.Add(CStr(text.GetValue(dialog)))
                Console.WriteLine(Said.Last())
                dialog.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class

''' <summary>
''' What the tests share, and the child process that runs the paths ending in End: it prints each
''' dialog's text, and "not ended" if it comes back.
''' </summary>
Module Harness
    Sub Main(ByVal args() As String)
        Using New Dialogs()
            If args(0) = "installer" Then
                Dim installer As New pspinstaller.Form1()
                installer.Show()
                Find(Of Button)(installer, "btnend").PerformClick()
            Else
                If args(0) = "unlocked" Then Chilkat.Zip.UnlockForTests()
                Dim maker As New pspinstallermaker.Form1()
                maker.Show()
                For field As Integer = 1 To 6
                    Find(Of TextBox)(maker, "TextBox" & field).Text = args(field)
                Next
                Find(Of Button)(maker, "Button2").PerformClick()
            End If
        End Using
        Console.WriteLine("not ended")
    End Sub

    ''' <summary>
    ''' Runs Main in a child process in folder, with both Temp and My Documents at home, and
    ''' returns what it printed.
    ''' </summary>
    Function RunChild(ByVal folder As String, ByVal home As String, ByVal ParamArray args() As String) As String
        Dim start As ProcessStartInfo = Mono(folder, "Tests.exe", args)
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        start.EnvironmentVariables("TMPDIR") = home
        start.EnvironmentVariables("HOME") = home
        Using child As Process = Process.Start(start)
            Dim output As String = child.StandardOutput.ReadToEnd()
            child.StandardError.ReadToEnd()
            child.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>
    ''' Starts a built program in folder as its user does, and tells whether it still runs three
    ''' seconds later.
    ''' </summary>
    Function KeepsRunning(ByVal folder As String, ByVal program As String) As Boolean
        Using started As Process = Process.Start(Mono(folder, program))
            If started.WaitForExit(3000) Then Return False
            started.Kill()
            Return True
        End Using
    End Function

    Private Function Mono(ByVal folder As String, ByVal program As String, ByVal ParamArray args() As String) As ProcessStartInfo
        Dim commandLine As String = """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, program) & """"
        For Each arg As String In args
            commandLine &= " """ & arg & """"
        Next
        Return New ProcessStartInfo("mono", commandLine) With {.WorkingDirectory = folder, .UseShellExecute = False}
    End Function

    Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ''' <summary>
    ''' A memory-stick layout with a nested folder.
    ''' </summary>
    Function NewStick() As String
        Dim stick As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(stick, "PSP", "GAME", "Demo"))
        File.WriteAllText(Path.Combine(stick, "PSP", "GAME", "Demo", "EBOOT.PBP"), "eboot")
        Return stick
    End Function

    ''' <summary>
    ''' main.xml as createxml writes it for Demo.
    ''' </summary>
    Public Const MainXml As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<installer>" & vbCrLf &
        "  <name installer=""RaltavelInstallerV2"">" & vbCrLf & "    <appName>Demo</appName>" & vbCrLf &
        "    <author>Ann Author</author>" & vbCrLf & "    <website>http://homebrew.example</website>" & vbCrLf &
        "  </name>" & vbCrLf & "</installer>"
End Module
