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

    ''' <summary>
    ''' Once a form whose type name is name is open (a modal dialog or message box), runs act on it
    ''' from a timer, which also ticks inside the dialog's own message loop.
    ''' </summary>
    Sub OnForm(ByVal name As String, ByVal act As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = name AndAlso x.Visible)
                               If f IsNot Nothing Then
                                   t.Stop()
                                   act(f)
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Closes the next message box and hands back its text.</summary>
    Function NextMessage() As Func(Of String)
        Dim text As String = Nothing
        OnForm("MessageBoxForm", Sub(f)
                                     text = String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)) & " " & CStr(Field(f, "msgbox_text"))
                                     f.Close()
                                 End Sub)
        Return Function() text
    End Function

    Function Field(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Sub SetField(ByVal o As Object, ByVal name As String, ByVal value As Object)
        o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(o, value)
    End Sub

    ''' <summary>
    ''' Opens the main window as the program does and clicks the startup dialog's button.
    ''' </summary>
    Function StartMain() As frmEnviroMonitor
        Dim frm As New frmEnviroMonitor
        OnForm("frmTorvoRix", Sub(d) CType(d, frmTorvoRix).btnBoot.PerformClick())
        frm.Show()
        Assert.True(WaitFor(Function() frm.Text.Contains("remain")), frm.Text)
        Return frm
    End Function

End Module
