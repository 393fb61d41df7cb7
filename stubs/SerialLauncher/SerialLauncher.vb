''' <summary>
''' Stand-in for the Windows serial driver's receive event. Mono on Linux never raises
''' SerialPort.DataReceived, so this launcher runs Raldavex.exe's own entry point in its process
''' and, on a background thread, raises DataReceived on the open SerialPort objects of the
''' program's forms when bytes wait to be read, once for all bytes that came together, as
''' Windows' serial driver does. It must sit beside Raldavex.exe, so that
''' Application.StartupPath stays the program's own folder.
''' </summary>
Public Module SerialLauncher

    <STAThread()>
    Public Sub Main(ByVal args() As String)
        Dim raiser As New Threading.Thread(AddressOf RaiseDataReceived)
        raiser.IsBackground = True
        raiser.Start()
        GetType(Global.Raldavex.NETSerialTerm).Assembly.EntryPoint.Invoke(Nothing, New Object() {args})
    End Sub

    ''' <summary>Raises DataReceived once whenever bytes wait, however many, until the process ends.</summary>
    Public Sub RaiseDataReceived()
        Dim members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        ' Both members are internal in Mono's System.dll.
        Dim onDataReceived As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", members, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim chars As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), members, Nothing, New Object() {SerialData.Chars}, Nothing)
        Do
            Try
                For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    For Each field As FieldInfo In form.GetType().GetFields(members)
                        Dim port As SerialPort = TryCast(field.GetValue(form), SerialPort)
                        If port IsNot Nothing AndAlso port.IsOpen AndAlso port.BytesToRead > 0 Then
                            onDataReceived.Invoke(port, New Object() {chars})
                        End If
                    Next
                Next
            Catch
                ' A port closed by Stop while bytes were read, or a form closed during the scan.
            End Try
            Threading.Thread.Sleep(10)
        Loop
    End Sub

End Module
