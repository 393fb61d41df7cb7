''' <summary>
''' Checks the program's start path: the main form as My.Forms builds it, and Load with a settings
''' file but no device running.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartPathBuildsMainFormWithItsResources()
        ' The My.Forms default instance is built as at program start; Finally disposes it, so a
        ' later access builds a new one.
        Dim form As Raldavex.NETSerialTerm = Raldavex.My.Forms.NETSerialTerm
        Try
            Assert.StartsWith("Raldavex Datenerfassung ", form.Text)
            Assert.NotNull(form.PictureBox1.Image)
            Assert.NotNull(form.Icon)
        Finally
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SavedPortAndAutostartLoadWhenNoPortIsFound()
        Dim config As String = IO.Path.Combine(Application.StartupPath, "config.resources")
        Using writer As New Resources.ResourceWriter(config)
            writer.AddResource("DataFolder", Application.StartupPath)
            writer.AddResource("Interval", 3)
            writer.AddResource("Save", True)
            ' Port 0 and Autostart are stored while no device runs, so the probe finds no port at
            ' all.
            writer.AddResource("Port", 0)
            writer.AddResource("Autostart", True)
        End Using
        Try
            Using dismiss As Timer = DismissMessageBoxes(), form As NETSerialTerm = ShowForm()
                Assert.Empty(form.ComboBoxComPortListe.Items)
                ' With no port to open, Autostart still enables the save timer while the port
                ' stays closed.
                Assert.True(form.SaveTimer.Enabled)
                Assert.False(form.SerialPort1.IsOpen)
            End Using
        Finally
            IO.File.Delete(config)
        End Try
    End Sub

End Class
