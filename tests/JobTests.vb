''' <summary>
''' Checks the form's log writing, save controls and settings file against a device script on COM3.
''' xUnit builds a new instance for each test, so every test gets its own device and its own empty
''' temporary folder, and Dispose stops the device and deletes the folder and the settings file, so
''' no saved settings reach the next test. Tests point saveFolder at that folder and call Tick to
''' write one log row without waiting for the timer.
''' </summary>
Public Class JobTests
    Implements IDisposable

    Private ReadOnly device As New Device("COM3")
    ''' <summary>
    ''' A random name under the temp path, created when the instance is built, so
    ''' GetFiles(...).Single() sees only this test's log.
    ''' </summary>
    Private ReadOnly folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Private ReadOnly config As String = IO.Path.Combine(Application.StartupPath, "config.resources")

    Public Sub Dispose() Implements IDisposable.Dispose
        device.Dispose()
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.File.Delete(config)
    End Sub

    <Fact>
    Public Sub TickWritesHeaderAndDecodedRow()
        Using form As NETSerialTerm = ShowForm()
            form.saveFolder = folder
            form.btnStart.PerformClick()
            ' Label26 leaves "-" only once a frame has been decoded, so the tick below logs
            ' received values rather than zeros.
            WaitFor(Function() form.Label26.Text <> "-")
            Tick(form)
            Dim log As String = IO.Directory.GetFiles(folder).Single()
            Assert.Matches("^Log_\d{4}_\d+_\d+_\d+H\d+_\d+\.txt$", IO.Path.GetFileName(log))
            Dim lines() As String = IO.File.ReadAllLines(log)
            Assert.Equal(2, lines.Length)
            Assert.Equal("Datum;Vorlauftemp.;Rücklauftemp.;PWM;Typ;Prog. Diff-Temp.;Prog. min-Drehz.;Anlaufzeit;Betriebsminuten;Niedrig;Mittel;Hoch;Betriebsstatus;Pumpenstatus;Prog. Offset-Temp.", lines(0))
            Dim row() As String = lines(1).Split(";"c)
            Assert.InRange(CDate(row(0)), Now.AddMinutes(-1), Now)
            ' Values keep the decimal comma (45,2), and the last two value columns stay empty.
            Assert.Equal("45,2;38,7;65;10;8;30;10;9000;600;300;100;1;;", String.Join(";", row.Skip(1)))
        End Using
    End Sub

    <Fact>
    Public Sub TickWithoutFrameWritesZerosAndUncheckedWritesNothing()
        Using form As NETSerialTerm = ShowForm()
            form.saveFolder = folder
            form.CheckBoxDatenSpeichern.Checked = False
            Tick(form)
            Assert.Empty(IO.Directory.GetFiles(folder))
            form.CheckBoxDatenSpeichern.Checked = True
            Tick(form)
            Dim row As String = IO.File.ReadAllLines(IO.Directory.GetFiles(folder).Single())(1)
            ' Without Start no frame arrives, so each of the fourteen value columns after the date
            ' is 0, and the expected tail is ";0" fourteen times.
            Assert.Equal(String.Concat(Enumerable.Repeat(";0", 14)), row.Substring(row.IndexOf(";"c)))
            Assert.Equal("Keine Verbindung mit Raldavex!", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LogThatCannotBeCreatedTurnsSavingOff()
        ' Using disposes in reverse order, so the form closes before the timer that clicks away
        ' the error box stops.
        Using dismiss As Timer = DismissMessageBoxes(), form As NETSerialTerm = ShowForm()
            form.saveFolder = IO.Path.Combine(folder, "fehlt")
            Tick(form)
            ' The log cannot be created in the missing subfolder, so the tick clears the save box;
            ' the second tick checks that saving stays off and no folder gets created.
            Assert.False(form.CheckBoxDatenSpeichern.Checked)
            Tick(form)
            Assert.False(IO.Directory.Exists(form.saveFolder))
        End Using
    End Sub

    <Fact>
    Public Sub IntervalChoiceSetsTheTimerOnStart()
        Using form As NETSerialTerm = ShowForm()
            form.ComboBoxSaveInterval.SelectedItem = "0,5"
            ' The choice is in minutes: 0,5 gives writeInterval 30 seconds, and Start then sets
            ' the timer to 30000 ms.
            Assert.Equal(30, form.writeInterval)
            form.btnStart.PerformClick()
            Assert.Equal(30000, form.SaveTimer.Interval)
        End Using
    End Sub

    <Fact>
    Public Sub SavingToggleLocksFolderAndInterval()
        Using form As NETSerialTerm = ShowForm()
            form.CheckBoxDatenSpeichern.Checked = False
            Assert.False(form.btnSelectDir.Enabled Or form.Panel3.Enabled)
            form.CheckBoxDatenSpeichern.Checked = True
            Assert.True(form.btnSelectDir.Enabled And form.Panel3.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StopUnlocksTheFolderButton()
        Using form As NETSerialTerm = ShowForm()
            form.btnStart.PerformClick()
            form.btnStop.PerformClick()
            Assert.True(form.btnSelectDir.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExitSavesSettingsAndNextStartReadsThemAndAutostarts()
        ' A second device on COM4 gives the port list a second entry, so index 1 can be chosen and
        ' later found again as COM4.
        Using second As New Device("COM4")
            Using form As NETSerialTerm = ShowForm()
                form.saveFolder = folder
                form.ComboBoxSaveInterval.SelectedIndex = 5
                form.CheckBoxDatenSpeichern.Checked = False
                form.ComboBoxComPortListe.SelectedIndex = 1
                form.CheckBoxAutostart.Checked = True
                ' Exit writes the settings file in the program folder; the second form's Load
                ' reads it back.
                form.btnExit.PerformClick()
            End Using
            Assert.True(IO.File.Exists(config))
            Using form As NETSerialTerm = ShowForm()
                Assert.Equal(folder, form.saveFolder)
                Assert.Equal(5, form.ComboBoxSaveInterval.SelectedIndex)
                Assert.False(form.CheckBoxDatenSpeichern.Checked)
                Assert.True(form.CheckBoxAutostart.Checked)
                Assert.Equal("COM4", form.ComboBoxComPortListe.SelectedItem)
                ' Autostart from the saved settings opens the port during Load, and interval index
                ' 5 comes back as 240000 ms, four minutes.
                Assert.True(form.IsRunning And form.SerialPort1.IsOpen)
                Assert.Equal(240000, form.SaveTimer.Interval)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub StoredFolderThatIsGoneFallsBackToProgramFolder()
        Using form As NETSerialTerm = ShowForm()
            form.saveFolder = folder
            form.btnExit.PerformClick()
        End Using
        ' A non-recursive delete works because no tick ran, so the folder is still empty.
        IO.Directory.Delete(folder)
        Using dismiss As Timer = DismissMessageBoxes(), form As NETSerialTerm = ShowForm()
            ' Load finds the saved folder gone, shows a message that the timer closes, and falls
            ' back to the program folder.
            Assert.Equal(Application.StartupPath, form.saveFolder)
        End Using
    End Sub

    <Fact>
    Public Sub ExcelButtonCopiesTheLogBeforeOpeningIt()
        Using form As NETSerialTerm = ShowForm()
            form.saveFolder = folder
            Tick(form)
            Try
                form.btnOpenExcel.PerformClick()
            Catch
                ' Opening the copy fails under this Mono; the copy is made before.
            End Try
            ' The copy named AktDatensatz.xls in the log folder must hold the same text as the log
            ' the tick wrote.
            Assert.Equal(IO.File.ReadAllText(form.AktDatensatz), IO.File.ReadAllText(IO.Path.Combine(folder, "AktDatensatz.xls")))
        End Using
    End Sub

End Class
