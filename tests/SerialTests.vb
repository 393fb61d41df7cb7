''' <summary>
''' Checks port probing, opening and frame decoding against the device script; each test starts its
''' device before the form, so the probe in Load can find the port. Frames reach the form through
''' receive events raised on the Host module's thread, and the tests wait until Label26 leaves "-",
''' which marks a decoded frame.
''' </summary>
Public Class SerialTests

    <Fact>
    Public Sub ProbeListsTheDevicePortAndStartOpensIt()
        Using device As New Device("COM3"), form As NETSerialTerm = ShowForm()
            Assert.Contains("COM3", form.ComboBoxComPortListe.Items.Cast(Of String)())
            form.btnStart.PerformClick()
            Assert.True(form.SerialPort1.IsOpen)
            Assert.Equal("Raldavex aktiv an Port: COM3", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Type10FrameFillsTheLabels()
        Using device As New Device("COM3", "10", "452", "387", "65", "8", "30", "10", "150", "1", "1", "1", "8"), form As NETSerialTerm = ShowForm()
            Dim writer As Integer
            ' Records which thread changes Label12; the assertion below expects the test thread,
            ' which runs the form's messages in WaitFor, not the thread raising the receive
            ' events.
            AddHandler form.Label12.TextChanged, Sub() writer = Threading.Thread.CurrentThread.ManagedThreadId
            form.btnStart.PerformClick()
            WaitFor(Function() form.Label26.Text <> "-")
            Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, writer)
            ' Worked case: 452 and 387 show as 45,2 °C and 38,7 °C, 65 as 65 %, and the three
            ' equal counts give shares of 33,3, 33,3 and 33,4 % that add up to 100.
            Assert.Equal({"1V30", "Vorlauftemp.", "45,2 °C", "38,7 °C", "65 %", "Hand", "2,5", "33,3 %", "33,3 %", "33,4 %"},
                         {form.Label10.Text, form.Label11.Text, form.Label12.Text, form.Label14.Text, form.Label16.Text, form.Label28.Text, form.Label20.Text, form.Label41.Text, form.Label42.Text, form.Label43.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Type12FrameShowsWtdFieldsAndMissingSensor()
        Using device As New Device("COM3", "12", "55550", "387", "65", "8", "30", "10", "9000", "600", "300", "100", "1", "3", "1"), form As NETSerialTerm = ShowForm()
            form.btnStart.PerformClick()
            WaitFor(Function() form.Label26.Text <> "-")
            ' In this type 12 frame the first temperature shows "Kein Sensor", and Panel4 must be
            ' visible.
            Assert.Equal({"WT-D", "Primärtemp.", "Kein Sensor", "8", "3", "Pumpe aus"},
                         {form.Label10.Text, form.Label11.Text, form.Label12.Text, form.Label32.Text, form.Label24.Text, form.Label26.Text})
            Assert.True(form.Panel4.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OneEventReadsAllWaitingBytes()
        Using device As New Device("COM3"), form As NETSerialTerm = ShowForm()
            form.btnStart.PerformClick()
            ' The launcher's events wait for this thread, which does not let them run here, so two
            ' frames gather in the port before this thread raises one event of its own.
            Threading.SpinWait.SpinUntil(Function() form.SerialPort1.BytesToRead >= 50, 5000)
            ' SpinUntil gives up after five seconds without failing; CommIn then runs once on this
            ' thread with the port as sender and no event arguments, and must decode from the
            ' bytes that gathered.
            GetType(NETSerialTerm).GetMethod("CommIn", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, New Object() {form.SerialPort1, Nothing})
            Assert.Equal("45,2 °C", form.Label12.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BytesBeforeTheHeaderAreSkipped()
        Using device As New Device("COM3"), form As NETSerialTerm = ShowForm()
            form.btnStart.PerformClick()
            WaitFor(Function() form.Label26.Text <> "-")
            ' Reset, so the wait below notices the next decoded frame.
            form.Label12.Text = "-"
            ' Between two frames of the device, which come a second apart.
            Threading.Thread.Sleep(300)
            ' FileMode.Open with write access writes these bytes at the start of the existing
            ' COM3.geraet file, which the Device constructor waited for.
            Using geraet As New IO.FileStream("COM3.geraet", IO.FileMode.Open, IO.FileAccess.Write)
                geraet.Write(New Byte() {&H1, &H54, &H2, &H54, &H48, &H1, &H50}, 0, 7)
            End Using
            WaitFor(Function() form.Label12.Text <> "-")
            Assert.Equal("45,2 °C", form.Label12.Text)
        End Using
    End Sub

End Class
