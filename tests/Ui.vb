Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers that drive the program's forms as a user would: pump the message loop, act on a
''' dialog while it is modal, and read a form's private state.
''' </summary>
Friend Module Ui

    ''' <summary>Pumps messages until cond holds or ms pass; returns cond.</summary>
    Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 15000) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If cond() Then Return True
            Threading.Thread.Sleep(20)
        Loop While sw.ElapsedMilliseconds < ms
        Return cond()
    End Function

    ''' <summary>Pumps messages for ms.</summary>
    Sub Pump(ByVal ms As Integer)
        WaitFor(Function() False, ms)
    End Sub

    Private ReadOnly mWatchers As New List(Of Timer)

    ''' <summary>Stops every OnForm and NextMessage that has not acted yet.</summary>
    Sub StopWatching()
        mWatchers.ForEach(Sub(t) t.Stop())
        mWatchers.Clear()
    End Sub

    ''' <summary>
    ''' Once a form whose type name is name is open (a modal dialog or message box), runs act on it
    ''' from a timer, which also ticks inside the dialog's own message loop.
    ''' </summary>
    Sub OnForm(ByVal name As String, ByVal act As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        mWatchers.Add(t)
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = name AndAlso x.Visible)
                               If f IsNot Nothing Then
                                   t.Stop()
                                   act(f)
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box with the button of the given result and hands back its text.
    ''' </summary>
    Function NextMessage(Optional ByVal answer As DialogResult = DialogResult.OK) As Func(Of String)
        Dim text As String = Nothing
        OnForm("MessageBoxForm", Sub(f)
                                     text = CStr(Field(f, "msgbox_text"))
                                     Dim b As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer.ToString())
                                     If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                 End Sub)
        Return Function() text
    End Function

    Function Field(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Sub SetField(ByVal o As Object, ByVal name As String, ByVal value As Object)
        o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(o, value)
    End Sub

    Function CallPrivate(ByVal o As Object, ByVal name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Function

    ReadOnly Property Settings As Global.EnviroMonitor.My.MySettings
        Get
            Return Global.EnviroMonitor.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Puts every setting back to its default, with the store folder a new empty folder of the
    ''' test's own; returns that folder.
    ''' </summary>
    Function FreshSettings() As String
        Dim loaded As Object = Settings.ComPort ' Mono's Reset resets only the values already loaded
        Settings.Reset()
        Settings.IsUpgraded = True
        Dim store As String = IO.Path.Combine(IO.Path.GetTempPath(), "em-test-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(store)
        Settings.RootFolder = store
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run")
        Return store
    End Function

    ''' <summary>The lines of the main window's log list.</summary>
    Function LogLines(ByVal frm As frmEnviroMonitor) As String()
        Return frm.lstLog.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>Chooses the port and presses 通信, then waits for the meter to be identified.</summary>
    Sub Connect(ByVal frm As frmEnviroMonitor, ByVal dev As Device, Optional ByVal model As String = "K4500")
        frm.cmbPortName.SelectedItem = dev.Link
        frm.chkPortOpen.Checked = True
        Assert.True(WaitFor(Function() frm.lblModel.Text = model), frm.lblModel.Text)
    End Sub

    ''' <summary>
    ''' Opens the main window as the program does and clicks the startup dialog's button.
    ''' </summary>
    Function StartMain() As frmEnviroMonitor
        StopWatching()
        Dim frm As New frmEnviroMonitor
        OnForm("frmTorvoRix", Sub(d) CType(d, frmTorvoRix).btnBoot.PerformClick())
        frm.Show()
        Assert.True(WaitFor(Function() frm.Text.Contains("remain")), frm.Text)
        Return frm
    End Function

End Module

''' <summary>
''' A stand-in device (stubs/Meter or stubs/Gps) that socat puts on a pseudo-terminal at Link, a
''' name the program's port list shows.
''' </summary>
Friend Class Device
    Implements IDisposable

    Public ReadOnly Link As String
    Private ReadOnly mProc As Process

    Public Sub New(ByVal link As String, ByVal program As String, ByVal args As String)
        Me.Link = link
        IO.File.Delete(link)
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(dir, "stubs", program))
            dir = IO.Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Dim exe As String = IO.Path.Combine(dir, "stubs", program, "bin", "Debug", "net48", program & ".exe")
        mProc = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & link & " ""EXEC:mono " & exe & " " & args & """") With {.UseShellExecute = False})
        Assert.True(WaitFor(Function() IO.File.Exists(link), 10000))
    End Sub

    ''' <summary>Sends a signal (STOP, CONT) to the stand-in program, as to a device that stops answering.</summary>
    Public Sub Signal(ByVal sig As String)
        Process.Start("pkill", "-" & sig & " -P " & mProc.Id.ToString()).WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Signal("CONT")
        Signal("TERM")
        If Not mProc.WaitForExit(3000) Then mProc.Kill()
    End Sub
End Class
