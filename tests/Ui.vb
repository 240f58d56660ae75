Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Answers the modal windows a test's actions bring up, in order: message boxes (their text is
''' kept in Seen), file and folder pickers (given the next path of Paths) and the program's own
''' dialogs (kept by name). OnDialog runs first, so a test can look at a window while a box is up.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public ReadOnly Paths As New Queue(Of String)
    Public OnDialog As Action
    Private ReadOnly answers As Queue(Of DialogResult)
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers As DialogResult())
        Me.answers = New Queue(Of DialogResult)(answers)
        timer.Start()
    End Sub

    Private Sub Answer() Handles timer.Tick
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not (form.Modal AndAlso form.Visible) Then Continue For
            If OnDialog IsNot Nothing Then OnDialog()
            Dim text As FieldInfo = Field(form.GetType(), "msgbox_text")
            Dim owner As FieldInfo = Field(form.GetType(), "owner")
            If text IsNot Nothing Then
                Seen.Add(CStr(text.GetValue(form)))
            ElseIf owner IsNot Nothing Then
                Dim picker As Object = owner.GetValue(form)
                If TypeOf picker Is FileDialog Then
                    ' Typed into the name box and confirmed, as a user does.
                    CType(Field(GetType(FileDialog), "fileNameComboBox").GetValue(picker), ComboBox).Text = Paths.Dequeue()
                    CType(Field(GetType(FileDialog), "openSaveButton").GetValue(picker), Button).PerformClick()
                Else
                    Field(picker.GetType(), "selectedPath").SetValue(picker, Paths.Dequeue())
                    form.DialogResult = DialogResult.OK
                End If
                Exit Sub
            Else
                Seen.Add(form.Name)
            End If
            form.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
            Exit Sub
        Next
    End Sub

    Private Shared Function Field(ByVal type As Type, ByVal name As String) As FieldInfo
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

''' <summary>Helpers that stand in for the user and the machine around the programs.</summary>
Public Module Ui

    ''' <summary>Runs the message loop until done() holds, failing after the given seconds.</summary>
    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until done()
            If Date.Now > until Then Assert.True(done(), "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>The command line My.Application hands the program.</summary>
    Public Sub SetArguments(ByVal app As ApplicationServices.ConsoleApplicationBase, ParamArray args As String())
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(app, New ReadOnlyCollection(Of String)(args))
    End Sub

    ''' <summary>A click on a control that has no PerformClick, such as a picture.</summary>
    Public Sub ClickOn(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>A new empty folder.</summary>
    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Registers a CCleaner folder holding the program stand-in as ccleaner.exe, as the
    ''' installer does (App Paths and HKLM\SOFTWARE\CCleaner), and returns the folder.
    ''' </summary>
    Public Function InstallCCleaner() As String
        Dim folder As String = NewFolder()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StandIn.exe"), Path.Combine(folder, "ccleaner.exe"))
        Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\ccleaner.exe", "", folder & "\ccleaner.exe")
        Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\CCleaner", "", folder)
        Return folder
    End Function

    Public Sub UninstallCCleaner()
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\ccleaner.exe", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\CCleaner", False)
    End Sub

    ''' <summary>What the program stand-ins in folder were started with.</summary>
    Public Function Launched(ByVal folder As String) As String
        Dim log As String = Path.Combine(folder, "standin.log")
        Return If(File.Exists(log), File.ReadAllText(log), "")
    End Function

    ''' <summary>A process named name that runs until killed (a copy of sleep).</summary>
    Public Function StartProcessNamed(ByVal name As String) As Process
        Dim copy As String = Path.Combine(NewFolder(), name)
        File.Copy("/bin/sleep", copy)
        Process.Start("chmod", "+x " & copy).WaitForExit()
        Dim started As Process = Process.Start(copy, "300")
        WaitFor(Function() Process.GetProcessesByName(name).Any(Function(p) p.Id = started.Id))
        Return started
    End Function
End Module

''' <summary>
''' The content stand-in on a folder of the test's own, used as the proxy for the web requests of
''' this process while it lives; files are put in place by host and path.
''' </summary>
Public Class Content
    Implements IDisposable

    Public ReadOnly Root As String = NewFolder()
    Public ReadOnly Port As Integer
    Private ReadOnly server As Process
    Private ReadOnly previous As IWebProxy = WebRequest.DefaultWebProxy

    Public Sub New()
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ContentServer.exe") & """ 0 """ & Root & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        server = Process.Start(start)
        Port = CInt(server.StandardOutput.ReadLine())
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Port)
    End Sub

    Public Sub Serve(ByVal url As String, ByVal body As String)
        Dim address As New Uri(url)
        Dim file As String = Root & "/" & address.Host & address.AbsolutePath
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, body)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WebRequest.DefaultWebProxy = previous
        server.Kill()
    End Sub
End Class
