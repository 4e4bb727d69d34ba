Imports System.Collections
Imports System.Data.OleDb

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests run in one working folder laid out like the install folder. Each test class starts
''' with the data files and the database fresh from out/ and a new main window.
''' </summary>
Public Module Install

    Public ReadOnly Repo As String = FindRepo(AppDomain.CurrentDomain.BaseDirectory)
    Public Current As MainForm
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "comport-tests-" & Process.GetCurrentProcess().Id.ToString)

    ' Mono's settings provider reads the config of the process's entry program, not this test
    ' assembly's copy of the program's App.config: its values are put into the settings once.
    Sub New()
        Dim section = CType(Configuration.ConfigurationManager.GetSection("applicationSettings/ComPort.Settings"), Configuration.ClientSettingsSection)
        For Each setting As Configuration.SettingElement In section.Settings
            Global.ComPort.My.Settings(setting.Name) = setting.Value.ValueXml.InnerText
        Next
    End Sub

    Private Function FindRepo(ByVal dir As String) As String
        Do Until File.Exists(Path.Combine(dir, "Solution.slnx"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return dir
    End Function

    Public Sub Reset()
        Directory.CreateDirectory(Path.Combine(Folder, "XMLs"))
        For Each data As String In Directory.GetFiles(Path.Combine(Repo, "out", "XMLs"))
            File.Copy(data, Path.Combine(Folder, "XMLs", Path.GetFileName(data)), True)
        Next
        File.Copy(Path.Combine(Repo, "out", "dmm.mdb"), Path.Combine(Folder, "dmm.mdb"), True)
        Environment.CurrentDirectory = Folder
        Global.ComPort.My.MyProject.Forms.MainForm = Nothing
        ' The contacts the program read are kept for the whole process.
        CType(GetType(SIPManager).GetField("sipContactsHash", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), IDictionary).Clear()
    End Sub

    ''' <summary>
    ''' The main window of this thread, started as the program starts it (ports scanned, no modem
    ''' found), then working on the test folder's copy of the database.
    ''' </summary>
    Public Function Started() As MainForm
        Dim main As MainForm = Global.ComPort.My.MyProject.Forms.MainForm
        Current = main
        main.Show()
        Within(Function() main.rtbLog.Text.Contains("Testing COM128"))
        main.dbCon = New OleDbConnection("Data Source=" & Path.Combine(Folder, "dmm.mdb"))
        main.dbCon.Open()
        Return main
    End Function

    Public Function Scalar(ByVal main As MainForm, ByVal sql As String) As Object
        Dim command As New OleDbCommand With {.Connection = main.dbCon, .CommandText = sql}
        Using reader As OleDbDataReader = command.ExecuteReader()
            reader.Read()
            Return reader("value")
        End Using
    End Function

    ''' <summary>Pumps the window messages until the condition holds, for up to five seconds.</summary>
    Public Function Within(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Now.AddSeconds(5)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Runs the action; each time a form of type T shows while it runs, answer is called with it.
    ''' Returns how many forms it answered.
    ''' A form still open ten seconds after its answer is cancelled, so a failing test ends.
    ''' </summary>
    Public Function Answering(Of T As Form)(ByVal answer As Action(Of T), ByVal action As Action, Optional ByVal accept As Func(Of Form, Boolean) = Nothing) As Integer
        Dim answered As New Dictionary(Of Form, Date)
        Dim count As Integer = 0
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each form As T In Application.OpenForms.OfType(Of T)().ToList()
                                       If Not form.Visible OrElse (accept IsNot Nothing AndAlso Not accept(form)) Then Continue For
                                       If Not answered.ContainsKey(form) Then
                                           answered(form) = Now
                                           count += 1
                                           AddHandler form.VisibleChanged, Sub() answered.Remove(form)
                                           answer(form)
                                       ElseIf Now > answered(form).AddSeconds(10) Then
                                           form.DialogResult = DialogResult.Cancel
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return count
    End Function

    ''' <summary>Runs the action and presses the button captioned caption in each message box it shows; returns how many.</summary>
    Public Function Pressing(ByVal caption As String, ByVal action As Action) As Integer
        Return Answering(Of Form)(Sub(box) box.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick(), _
                           action, Function(form) form.GetType().Name = "MessageBoxForm")
    End Function

End Module

''' <summary>
''' A test that works in the test folder with fresh data; its main window, and the window's tray
''' icon, go when it ends.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Public Sub New()
        Install.Reset()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        If Current Is Nothing Then Return
        If Current.CommPort.IsOpen Then Current.CommPort.Close()
        Current.Close()
        Current.Dispose()
        Current = Nothing
    End Sub

End Class

''' <summary>A stand-in from stubs/ run as its own process in the working folder; it keeps the lines it prints.</summary>
Public Class StandIn
    Implements IDisposable

    Private ReadOnly program As Process
    Private ReadOnly lines As New List(Of String)

    Public Sub New(ByVal script As String, ByVal arguments As String, ByVal ready As String)
        Dim start As New ProcessStartInfo("python3", Path.Combine(Repo, "stubs", script) & " " & arguments)
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardInput = True
        start.WorkingDirectory = Folder
        program = Process.Start(start)
        AddHandler program.OutputDataReceived, Sub(sender, e)
                                                   SyncLock lines
                                                       If e.Data IsNot Nothing Then lines.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        program.BeginOutputReadLine()
        Within(Function() Printed(ready))
    End Sub

    Public Function Printed(ByVal line As String) As Boolean
        SyncLock lines
            Return lines.Contains(line)
        End SyncLock
    End Function

    Public Sub Send(ByVal line As String)
        program.StandardInput.WriteLine(line)
        program.StandardInput.Flush()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        program.Kill()
        program.WaitForExit()
    End Sub

End Class
