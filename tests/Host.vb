''' <summary>
''' Runs the main form as the program does, with the stand-ins of stubs/ as its host: the
''' controller stand-in on a pty in the current folder and the launcher's receive event.
''' </summary>
Public Module Host

    Private ReadOnly raiser As Threading.Thread = StartRaiser()

    Private Function StartRaiser() As Threading.Thread
        Dim thread As New Threading.Thread(AddressOf Global.SerialLauncher.SerialLauncher.RaiseDataReceived)
        thread.IsBackground = True
        thread.Start()
        Return thread
    End Function

    ''' <summary>Shows a new main form, so that its Load probes the ports and reads the settings.</summary>
    Public Function ShowForm() As NETSerialTerm
        Dim form As New NETSerialTerm()
        form.Show()
        Return form
    End Function

    ''' <summary>Raises the form's SaveTimer.Tick, as one passing interval does.</summary>
    Public Sub Tick(ByVal form As NETSerialTerm)
        GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.SaveTimer, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Presses OK on each message box that opens while the returned timer runs.</summary>
    Public Function DismissMessageBoxes() As Timer
        Dim dismiss As New Timer With {.Interval = 100}
        AddHandler dismiss.Tick, Sub()
                                     For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) TypeOf f IsNot NETSerialTerm).ToArray()
                                         box.Close()
                                     Next
                                 End Sub
        dismiss.Start()
        Return dismiss
    End Function

    ''' <summary>Lets the form's events run until the condition holds or ten seconds pass.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(10)
        While Not condition() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

End Module

''' <summary>The controller stand-in (stubs/raldavex-device.sh) with the given arguments.</summary>
Public Class Device
    Implements IDisposable

    Private ReadOnly script As Process

    Public Sub New(ByVal ParamArray args() As String)
        script = Process.Start(New ProcessStartInfo("bash", AppDomain.CurrentDomain.BaseDirectory & "raldavex-device.sh " & String.Join(" ", args)) With {.UseShellExecute = False})
        WaitFor(Function() IO.File.Exists(args(0) & ".geraet"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", script.Id.ToString()).WaitForExit()
        script.WaitForExit()
    End Sub

End Class
