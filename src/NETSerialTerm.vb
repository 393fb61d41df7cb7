''' <summary>
''' Windows Forms logger that reads fixed-length frames from a serial device, shows the decoded
''' values and appends them to a daily semicolon-separated log file. CommIn runs on the form's
''' thread and looks for a three-byte header in the byte stream. It then collects the next 22 bytes
''' as comma-separated hex pairs in buffer and calls ReadData, which decodes them into the shared
''' fields and logRow and then calls ShowData. Separately, SaveTimer_Tick writes the latest logRow
''' at the chosen interval, starts a new file when the date changes, and logs zeros after five
''' seconds without a frame. Settings are read from config.resources at load and written back on
''' exit.
''' </summary>
Public Class NETSerialTerm

    ''' <summary>
    ''' anfang is True while payload bytes are being collected after a header; named is False
    ''' whenever the next save tick must create a new log file.
    ''' </summary>
    Public anfang As Boolean = False : Public named As Boolean = False
    ''' <summary>
    ''' headerIndex counts the header bytes matched so far (0 to 2); payloadIndex counts the payload
    ''' bytes collected, from 0 to 22.
    ''' </summary>
    Public headerIndex As Integer : Public payloadIndex As Integer
    Public hexByte As String
    ''' <summary>
    ''' buffer holds the payload as ",XX" per byte, so byte k sits at characters 3k+1 and 3k+2 and a
    ''' full frame is 66 characters long. logRow is the latest decoded row and begins with ";".
    ''' AktDatensatz is the full path of the current log file.
    ''' </summary>
    Public buffer As String : Public logRow As String : Public AktDatensatz As String : Public AktivPort As String
    ''' <summary>
    ''' The two time fields hold seconds since local midnight; writeInterval is the save interval in
    ''' seconds.
    ''' </summary>
    Public lastWrite As Double : Public lastDataReceive As Double : Public writeInterval As Double
    Public anzDatensaetze As Double : Public DoSpeichern As Boolean : Public IsRunning As Boolean
    Public saveFolder As String : Public filename As String : Public AktDatum As Date
    ''' <summary>
    ''' Decoded values are kept as text for the labels and logRow. A field that a frame's type does
    ''' not set keeps the value of an earlier frame, or stays empty if no frame has set it.
    ''' </summary>
    Public temp2Name As String, temp1Name As String, vorlauf As String, ruecklauf As String, drehzahl As String, typ As String, progDiffTemp As String, progOffsetTemp As String, pumpStatus As String
    ''' <summary>
    ''' The three minute counters are kept as numbers because ShowData turns them into shares of
    ''' their total.
    ''' </summary>
    Public betriebsStatus As String, anlaufZeit As String, betriebsZeit As String, minutenKlasse1 As Integer, minutenKlasse2 As Integer, minutenKlasse3 As Integer, progMinDrehzahl As String
    '###########################################################################################################################################################################################################################
    Private Sub NETSerialTerm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, False)  'Doublebuffer ausschalten.
        ' Log files go to the program folder unless the settings file names another existing
        ' folder.
        saveFolder = Application.StartupPath
        Panel4.Visible = False 'panel4 unsichtbar für WT-D
        ' Ports must be listed before InitResFile, because the saved port is restored as an index
        ' into this list.
        CheckPorts() 'Prüfen welche COM-Ports vorhanden sind
        ' Restores folder, interval, saving, port and autostart from config.resources, or selects
        ' a default interval.
        InitResFile()


        ' CommIn hands the DataReceived work to the form's thread, so the controls are written there.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False   'Threading Fehler ausschalten
        ' The selected item is taken as minutes; for example, an item of 5 gives 300 seconds,
        ' which Start turns into a 300000 ms timer interval. This must run after InitResFile,
        ' which selects the saved or default entry.
        writeInterval = 60 * ComboBoxSaveInterval.SelectedItem 'Hier den Abstand in Sekunden angeben in dem die Datensätze aktualisiert werden
        ' Autostart uses the port that was just restored from the settings.
        If (CheckBoxAutostart.Checked = True) Then
            Start()
        End If
        startspeicher = My.Application.Info.WorkingSet 'Startspeicherverbrauch feststellen

    End Sub
    '###########################################################################################################################################################################################################
    Private Sub WriteToFile(ByVal writestring As String)
        ' Appends one line to the current log file, creating the file if it does not exist.
        My.Computer.FileSystem.WriteAllText(AktDatensatz, writestring & vbNewLine, True)      ' 1. schreiben & Datensatz erstellen
        ' The count includes the header line that NameAktDatensatz writes through this method.
        anzDatensaetze += 1
        btnOpenNotepad.Enabled = True : btnOpenExcel.Enabled = True                 ' Button öffnen akt. freigeben
        lastWrite = My.Computer.Clock.LocalTime.TimeOfDay.TotalSeconds      ' 2. sekunde schreiben
    End Sub
    '###########################################################################################################################################################################################################
    Dim startspeicher As Long
    Private Sub SaveTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveTimer.Tick 'Writing to file every x Seconds/minutes
        ' A date change since the file was named, or an AktDatum reset to Nothing after a failed
        ' create, forces a new file on this tick, which gives one file per day.
        If AktDatum < My.Computer.Clock.LocalTime.Date Then named = False
        ' Naming happens here rather than in Start, so a file is created on the first tick and
        ' again after each date change or folder change.
        If named = False And CheckBoxDatenSpeichern.Checked = True Then
            NameAktDatensatz()
            named = True
        End If
        ' More than five seconds since the last full frame counts as lost contact. Before any
        ' frame has arrived, lastDataReceive is 0, so the first ticks report lost contact.
        If My.Computer.Clock.LocalTime.TimeOfDay.TotalSeconds - lastDataReceive > 5 Then
            Panel1.Enabled = False : Panel2.Enabled = False : Panel5.Enabled = False
            ToolStripStatusLabel1.Text = "Keine Verbindung mit Raldavex!"
            ToolStripStatusLabel2.Text = "" 'Verbindungsstatus sternchen loeschen
            ' The row is replaced by 14 zero fields, matching the 14 value columns of the header,
            ' so the file keeps one line per tick while the device is silent. The next full frame
            ' overwrites logRow again.
            logRow = "" : For tick As Integer = 0 To 13 Step 1 : logRow &= ";0" : Next
        End If

        If CheckBoxDatenSpeichern.Checked = True Then
            ' Now() is turned into text in the current culture's date format to fill the Datum
            ' column.
            WriteToFile(Now() & logRow)

        End If
    End Sub
    '###########################################################################################################################################################################################################

    Private Sub NameAktDatensatz()
        'Namen des aktuellen Datensatz festlegen
        Dim tag As String : Dim monat As String : Dim jahr As String : Dim stunde As String : Dim minute As String : Dim sekunde As String
        jahr = My.Computer.Clock.LocalTime.Year.ToString      'akutelle Uhrzeit abrufen
        monat = My.Computer.Clock.LocalTime.Month.ToString
        tag = My.Computer.Clock.LocalTime.Day.ToString
        stunde = My.Computer.Clock.LocalTime.Hour.ToString
        minute = My.Computer.Clock.LocalTime.Minute.ToString
        sekunde = My.Computer.Clock.LocalTime.Second.ToString
        ' The parts are not zero-padded, so a time of 9:05:07 ends the name with _9H5_7.txt. The
        ' leading backslash joins the name to saveFolder.
        filename = "\Log_" & jahr & "_" & monat & "_" & tag & "_" & stunde & "H" & minute & "_" & sekunde & ".txt" : AktDatensatz = saveFolder + filename ' Abspeicherungsname festlegen.
        ' AktDatum lets SaveTimer_Tick detect the next date change.
        AktDatum = My.Computer.Clock.LocalTime.Date                    'Aktuelles Datum speichern
        Try
            ' An empty append creates the file, so a folder without write access fails here,
            ' before any data line is written.
            My.Computer.FileSystem.WriteAllText(AktDatensatz, "", True)  'Datei erstellen
        Catch ex As Exception
            ' Saving is switched off, and AktDatum is reset so that saving switched on again names
            ' a new file.
            MsgBox(AktDatensatz & " Konnte nicht erstellt werden !", MsgBoxStyle.Exclamation) : CheckBoxDatenSpeichern.Checked = False : AktDatum = Nothing : Exit Sub
        End Try
        Label4.Text = filename : Label4.Enabled = True 'Akt. Dateiname anzeigen.
        ' temp1Name and temp2Name are set only in ShowData, so a file named before the first frame
        ' gets empty names for the two temperature columns.
        Dim kopf As String = "Datum;" & temp1Name & ";" & temp2Name & ";PWM;Typ;Prog. Diff-Temp.;Prog. min-Drehz.;Anlaufzeit;Betriebsminuten;Niedrig;Mittel;Hoch;Betriebsstatus;Pumpenstatus;Prog. Offset-Temp."
        ' The header has 14 columns after Datum, in the same order in which ReadData builds
        ' logRow.
        WriteToFile(kopf)
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub CheckPorts()
        ' Only COM1 to COM9 are probed. A port counts as present only if it can be opened, so a
        ' port held by another program is not listed.
        For i As Integer = 1 To 9 Step 1        ' com1 bis com9 prüfen
            ' PortName cannot be changed while the port is open, so an open port is closed first.
            If SerialPort1.IsOpen Then
                Try
                    SerialPort1.Close()
                Catch ex As Exception
                    MessageBox.Show("Fehler beim Zugriff auf COM-Port")
                End Try
            End If
            SerialPort1.PortName = "COM" & i       ' SerialPort1.PortName wird von 1 bis 9 hochgezählt,und als einstelliger COM-Port nach verfügbaren Geräten überprüft
            Try
                SerialPort1.Open()
                ComboBoxComPortListe.Items.Add(SerialPort1.PortName)     ' wenn offen, portname einfügen
                SerialPort1.Close()
            Catch
            End Try
        Next
        ' With an empty list, selecting index 0 throws; that exception is how the no-port case is
        ' detected and Start is disabled.
        Try : ComboBoxComPortListe.SelectedIndex = 0
        Catch
            MessageBox.Show("Es wurde kein COM-Port gefunden") : btnStart.Enabled = False
        End Try
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub OpenPort()
        Try
            ' AktivPort is the list selection that Start read.
            SerialPort1.PortName = AktivPort
            SerialPort1.Open()
            ToolStripStatusLabel1.Text = "Raldavex aktiv an Port: " & AktivPort
        Catch
            ' A failed open only shows a message; Start still enables the timer, whose ticks then
            ' report lost contact and log rows of zeros.
            MessageBox.Show("Fehler beim öffnen des Ports")
        End Try
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub CommIn(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' DataReceived runs on a worker thread, so the work is handed to the form's thread, where
        ' the save timer also writes to the controls.
        If Me.InvokeRequired Then Me.Invoke(New System.IO.Ports.SerialDataReceivedEventHandler(AddressOf CommIn), sender, e) : Exit Sub
        ' One event can stand for several bytes that came together, so all waiting bytes are read.
        ' A call handed over just before Stop closed the port reads nothing.
        Do While SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0
            ' Hex gives no leading zero, so 5 becomes "5" and payload bytes are padded below. The
            ' header values compared further down are all two digits, so they match without
            ' padding.
            hexByte = Hex(SerialPort1.ReadByte())
            ' This check comes before the header checks, so the byte that completes a header is
            ' not taken into the payload.
            If anfang = True Then
                If (payloadIndex < 22) Then
                    ' For example, bytes 0A and 05 give ",0A,05".
                    buffer = buffer + "," + hexByte.PadLeft(2, "0"c)
                    payloadIndex = payloadIndex + 1
                End If
                ' After the 22nd byte the frame is decoded at once, within the same loop pass.
                If (payloadIndex = 22) Then
                    ' Records the time of the last full frame for the timeout check in
                    ' SaveTimer_Tick.
                    lastDataReceive = My.Computer.Clock.LocalTime.TimeOfDay.TotalSeconds
                    ReadData()
                    ToolStripStatusLabel2.Text = "*" 'Verbindungsstatus sternchen setzten
                    ' Toggling the visibility on each frame makes the star blink while frames keep
                    ' arriving.
                    If ToolStripStatusLabel2.Visible = False Then 'Status Blink
                        ToolStripStatusLabel2.Visible = True
                    Else : ToolStripStatusLabel2.Visible = False
                    End If
                    ' Discarding the driver's input buffer drops any bytes after the frame, so the
                    ' loop ends and the next frame is found from a fresh header. Header matching
                    ' also runs on payload bytes, so headerIndex may already be 1 or 2 here.
                    buffer = "" : anfang = False : payloadIndex = 0 : SerialPort1.DiscardInBuffer()
                End If
            End If
            ' The header checks run from the last step back to the first, so one byte advances the
            ' match by at most one step. In forward order a single 54 would set headerIndex to 1 and
            ' then be tested against 48 for the same byte.
            If headerIndex = 2 Then
                ' The full header sets anfang. headerIndex returns to 0 either way, and on a
                ' mismatch the first-step check below still tests the same byte.
                If hexByte = "50" Then : headerIndex = 0 : anfang = True
                Else : headerIndex = 0
                End If
            End If
            If headerIndex = 1 Then
                ' A mismatch drops to 0, and the check below then tests the same byte as a first
                ' header byte, so the sequence 54 54 48 50 is still found.
                If hexByte = "48" Then : headerIndex = headerIndex + 1 : Else : headerIndex = 0
                End If
            End If
            If headerIndex = 0 Then
                If hexByte = "54" Then : headerIndex = headerIndex + 1
                End If
            End If
        Loop
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub ReadData()
        ' Two-byte values are little-endian, with the second byte's hex placed first. For example,
        ' byte 3 = 2C and byte 4 = 01 give &H012C = 300, which is shown as 30.0.
        vorlauf = (CInt("&H" & buffer.Substring(13, 2) + buffer.Substring(10, 2)) / 10).ToString("##0.0")
        ruecklauf = (CInt("&H" & buffer.Substring(19, 2) + buffer.Substring(16, 2)) / 10).ToString("##0.0")
        ' Byte 7 as a whole number with at least two digits; for example, 5 gives "05".
        drehzahl = CInt("&H" & buffer.Substring(22, 2)).ToString("00")
        ' Byte 0 selects the device type. It is kept as text such as "10", and the comparisons
        ' below convert it back to a number.
        typ = CInt("&H" & buffer.Substring(1, 2)).ToString("##0")
        progMinDrehzahl = CInt("&H" & buffer.Substring(7, 2)).ToString("##0")
        ' Bytes 8 and 9, little-endian.
        anlaufZeit = CInt("&H" & buffer.Substring(28, 2) + buffer.Substring(25, 2)).ToString("##0")
        ' A four-byte little-endian count from bytes 10 to 13; for example, 3C 00 00 00 gives
        ' &H0000003C = 60.
        betriebsZeit = CInt("&H" & buffer.Substring(40, 2) + buffer.Substring(37, 2) + buffer.Substring(34, 2) + buffer.Substring(31, 2)).ToString("##0")

        ' The three minute counters are little-endian pairs at bytes 14-15, 16-17 and 18-19.
        minutenKlasse1 = CInt("&H" & buffer.Substring(46, 2) + buffer.Substring(43, 2))
        minutenKlasse2 = CInt("&H" & buffer.Substring(52, 2) + buffer.Substring(49, 2))
        minutenKlasse3 = CInt("&H" & buffer.Substring(58, 2) + buffer.Substring(55, 2))

        ' Only types 10, 12, 14 and 18 set the type-specific fields. Any other type leaves
        ' progDiffTemp, betriebsStatus, pumpStatus and progOffsetTemp as an earlier frame left
        ' them.
        If typ = 10 Then : progDiffTemp = CInt("&H" & buffer.Substring(4, 2)).ToString("##0")
            betriebsStatus = CInt("&H" & buffer.Substring(61, 2))
        ElseIf typ = 12 Then : progOffsetTemp = CInt("&H" & buffer.Substring(4, 1)).ToString("##0") : progDiffTemp = CInt("&H" & buffer.Substring(5, 1)).ToString("0")
            pumpStatus = CInt("&H" & buffer.Substring(61, 1)) : betriebsStatus = CInt("&H" & buffer.Substring(62, 1))
        ElseIf typ = 14 Then : progDiffTemp = CInt("&H" & buffer.Substring(4, 2)).ToString("##0")
            betriebsStatus = CInt("&H" & buffer.Substring(61, 2))
        ElseIf typ = 18 Then : progDiffTemp = CInt("&H" & buffer.Substring(4, 2)).ToString("##0")
            betriebsStatus = CInt("&H" & buffer.Substring(61, 2))
        End If

        ' The fields follow the order of the header columns. pumpStatus and progOffsetTemp stay
        ' empty until a type-12 frame has set them.
        logRow = ";" & vorlauf & ";" & ruecklauf & ";" & drehzahl & ";" & typ & ";" & progDiffTemp & ";" & progMinDrehzahl & ";" & anlaufZeit & ";" & betriebsZeit & ";" & minutenKlasse1 & ";" & minutenKlasse2 & ";" & minutenKlasse3 & ";" & betriebsStatus & ";" & pumpStatus & ";" & progOffsetTemp
        ' ShowData also sets the temperature column names that NameAktDatensatz uses in the next
        ' file header.
        ShowData()
    End Sub


    '###########################################################################################################################################################################################################
    Private Sub ShowData()
        Panel1.Enabled = True : Panel2.Enabled = True : Panel5.Enabled = True
        ToolStripStatusLabel1.Text = "Raldavex aktiv an Port: " & AktivPort
        '-----------------------------------------------------------------------
        ' Labels einfügen
        '-----------------------------------------------------------------------
        Dim prozentMinRotation As Double, prozentMidRotation As Double, prozentMaxRotation As Double : Dim pumpenstatus As String
        ' typ is text here and is converted for the numeric cases. An unknown type keeps the
        ' column names set by an earlier frame.
        Select Case typ
            Case 10
                Label10.Text = "1V30" : temp1Name = "Vorlauftemp." : temp2Name = "Rücklauftemp."
            Case 12
                ' Panel4 is only ever made visible here, so it stays shown once a type-12 frame
                ' has arrived.
                Panel4.Visible = True : Label10.Text = "WT-D" : temp1Name = "Primärtemp." : temp2Name = "Sekundärtemp."
            Case 14
                Label10.Text = "KP" : temp1Name = "Sollwert" : temp2Name = "Istwert"
            Case 18
                Label10.Text = "WT" : temp1Name = "Sollwert" : temp2Name = "Istwert"
            Case Else
                Label10.Text = "unbekannt"
        End Select

        Label11.Text = temp1Name : Label13.Text = temp2Name

        Label32.Text = progDiffTemp : Label1.Text = "Bei Diff.-Temp. > " & progDiffTemp & ":" 'Diff. TEmp Nachricht
        Label34.Text = progMinDrehzahl
        ' A reading of exactly 3333.0 or 5555.0 (raw 33330 or 55550) shows a text instead of a
        ' temperature; the log row still holds the number.
        Select Case CDbl(vorlauf)
            Case 3333
                Label12.Text = "Kurzschluss"
            Case 5555
                Label12.Text = "Kein Sensor"
            Case Else
                Label12.Text = vorlauf & " °C"
        End Select

        Select Case CDbl(ruecklauf)
            Case 3333
                Label14.Text = "Kurzschluss"
            Case 5555
                Label14.Text = "Kein Sensor"
            Case Else
                Label14.Text = ruecklauf & " °C"
        End Select
        ' betriebsZeit is divided by 60 and rounded to one decimal; for example, 150 gives 2.5.
        Label16.Text = drehzahl & " %" : Label18.Text = anlaufZeit : Label20.Text = Math.Round((betriebsZeit / 60), 1)
        ' Only status values 1, 8 and 10 have texts; any other value leaves the label as it was.
        Select Case betriebsStatus
            Case 1
                Label28.Text = "Normal"
            Case 8
                Label28.Text = "Hand"
            Case 10
                Label28.Text = "Anlauf"
        End Select
        Dim alleMinuten As Long = minutenKlasse1 + minutenKlasse2 + minutenKlasse3
        ' Each class's share of the total minutes is rounded to one decimal. If all three counters
        ' are 0, the division is 0/0, which gives NaN, and neither correction below applies.
        prozentMinRotation = Math.Round((minutenKlasse1 * 100) / (alleMinuten), 1)
        prozentMidRotation = Math.Round((minutenKlasse2 * 100) / (alleMinuten), 1)
        prozentMaxRotation = Math.Round((minutenKlasse3 * 100) / (alleMinuten), 1)
        ' The rounding error is put on the third class so that the shares add up to 100. For
        ' example, 1, 1 and 1 minutes give 33.3 each, which sums to 99.9, so the third becomes
        ' 33.4.
        If (prozentMinRotation + prozentMidRotation + prozentMaxRotation) > 100 Then : prozentMaxRotation -= prozentMinRotation + prozentMidRotation + prozentMaxRotation - 100
        ElseIf (prozentMinRotation + prozentMidRotation + prozentMaxRotation) < 100 Then : prozentMaxRotation += 100 - (prozentMinRotation + prozentMidRotation + prozentMaxRotation)
        End If
        ' Rounding again hides the tiny floating-point remainder that the correction can leave.
        Label41.Text = Math.Round(prozentMinRotation, 1) & " %"
        Label42.Text = Math.Round(prozentMidRotation, 1) & " %"
        Label43.Text = Math.Round(prozentMaxRotation, 1) & " %"
        Label24.Text = progOffsetTemp 'WT D
        ' pumpStatus is text compared with numbers; 1 and 0 get texts, and any other value shows
        ' "--".
        If pumpStatus = 1 Then : pumpenstatus = ("Pumpe aus")
        ElseIf pumpStatus = 0 Then : pumpenstatus = ("Minimale Drehzahl")
        Else : pumpenstatus = ("--")
        End If
        Label26.Text = pumpenstatus

    End Sub
    '###########################################################################################################################################################################################################

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Start()
    End Sub
    Private Sub Start()
        'Datensammeln starten
        IsRunning = True : anzDatensaetze = 0
        ' The port is read from the list at start. The list, interval and folder controls are
        ' locked so they cannot change while logging runs.
        AktivPort = ComboBoxComPortListe.SelectedItem : ComboBoxComPortListe.Enabled = False : ComboBoxSaveInterval.Enabled = False : btnSelectDir.Enabled = False
        btnStop.Enabled = True : btnStart.Enabled = False : OpenPort()
        If CheckBoxDatenSpeichern.Checked = True Then : DoSpeichern = True
        End If
        CheckBoxDatenSpeichern.Enabled = False
        ' The interval is fixed here; for example, 300 s gives 300000 ms. The timer raises its
        ' first tick one interval after start, so the first file and row appear then, not at once.
        SaveTimer.Interval = (writeInterval * 1000)
        SaveTimer.Enabled = True
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        'Datensammeln beenden
        IsRunning = False : DoSpeichern = False : SerialPort1.Close() : btnStop.Enabled = False : btnStart.Enabled = True : ComboBoxComPortListe.Enabled = True : ComboBoxSaveInterval.Enabled = True : CheckBoxDatenSpeichern.Enabled = True : btnSelectDir.Enabled = True : Panel3.Enabled = True : SaveTimer.Enabled = False
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub ComboBoxSaveInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSaveInterval.SelectedIndexChanged
        'Speicherintervall
        writeInterval = 60 * ComboBoxSaveInterval.SelectedItem
    End Sub
    '###########################################################################################################################################################################################################
    Private Const RES_FILENAME As String = "config.resources"
    ''' <summary>
    ''' Without a settings file, the fourth interval entry is the default. Selecting it also updates
    ''' writeInterval through the change handler.
    ''' </summary>
    Private Sub InitResFile()
        If System.IO.File.Exists(Application.StartupPath + "\" & RES_FILENAME) Then
            ReadRessource()
        Else : ComboBoxSaveInterval.SelectedIndex = 3 ' Default Wert wenn Config fehlt
        End If
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub ReadRessource()
        Dim entries As System.Collections.IDictionaryEnumerator : Dim resourceReader As System.Resources.ResourceReader = New System.Resources.ResourceReader(Application.StartupPath + "\" & RES_FILENAME) ' Erzeugen ein Resourcen-Reader

        ' The reader enumerates every stored name/value pair. Each known key is applied on its
        ' own, and any other key is ignored.
        entries = resourceReader.GetEnumerator()
        ' Only an out-of-range port index is caught below. Any other bad value leaves through
        ' Finally, which still closes the reader.
        Try
            While entries.MoveNext()
                Dim res As String = entries.Key.ToString() ' Werte auslesen
                Select Case res
                    Case "DataFolder"
                        saveFolder = entries.Value.ToString() 'Path der Ressource wird in saveFolder übergeben
                        If System.IO.Directory.Exists(saveFolder) = False Then 'Wenn der Ordner nicht mehr existiert kommt ein fehlermeldung und der datenfolder wird auf programpfad zurückgesetzt.
                            saveFolder = Application.StartupPath
                            MessageBox.Show("Fehler in der Resourcen Datei. Der Pfad des Datenverzeichnisses wird zurückgesetzt", "Fehlermeldung")
                        End If
                    Case "Interval"
                        ' Setting the index raises the change handler, which updates
                        ' writeInterval.
                        ComboBoxSaveInterval.SelectedIndex = CInt(entries.Value.ToString())
                    Case "Save"
                        ' Checking the box also enables the folder controls through its
                        ' CheckedChanged handler.
                        CheckBoxDatenSpeichern.Checked = CBool(entries.Value.ToString())
                    Case "Port"
                        ' An index beyond the ports found now falls back to the first port, if one was found.
                        Try : ComboBoxComPortListe.SelectedIndex = CInt(entries.Value.ToString())
                        Catch e As ArgumentOutOfRangeException 'Bei einem fehler in der Ressource werden die Default Werte verwendet.
                            MessageBox.Show("Fehler in der Resourcen Datei. Die Einstellungen werden zurückgesetzt", "Fehlermeldung") : If ComboBoxComPortListe.Items.Count > 0 Then ComboBoxComPortListe.SelectedIndex = 0
                        End Try
                    Case "Autostart"
                        CheckBoxAutostart.Checked = CBool(entries.Value.ToString())
                End Select

            End While
        Finally : resourceReader.Close()
        End Try
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub WriteRessource()
        ' The writer replaces the whole file. Values are stored with their own types and read back
        ' as text converted by CInt or CBool.
        Dim myResWriter As System.Resources.ResourceWriter = New System.Resources.ResourceWriter(Application.StartupPath + "\" & RES_FILENAME)  ' Neue Ressource erstellen und überschreiben
        myResWriter.AddResource("DataFolder", saveFolder)
        myResWriter.AddResource("Interval", ComboBoxSaveInterval.SelectedIndex)
        myResWriter.AddResource("Save", CheckBoxDatenSpeichern.Checked)
        myResWriter.AddResource("Port", ComboBoxComPortListe.SelectedIndex)
        myResWriter.AddResource("Autostart", CheckBoxAutostart.Checked)
        ' Close writes the collected resources to the file.
        myResWriter.Close()
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub SetSaveFolder()
        ' Ordner wählen
        FolderBrowserDialog1.SelectedPath = saveFolder
        FolderBrowserDialog1.Description = "In welchem Ordner sollen die Meßdaten gespeichert werden?"
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            saveFolder = FolderBrowserDialog1.SelectedPath : named = False ' Neue Datei im neuen Ordner
        End If
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'Webseite aufrufen
        System.Diagnostics.Process.Start("http://www.hersteller.example")
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub btnSelectDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDir.Click
        SetSaveFolder()
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub CheckBoxDatenSpeichern_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDatenSpeichern.CheckedChanged 'Speicher Checkbox
        ' The folder controls can be used only while saving is selected.
        If CheckBoxDatenSpeichern.Checked = True Then
            btnSelectDir.Enabled = True : Panel3.Enabled = True
        Else : btnSelectDir.Enabled = False : Panel3.Enabled = False
        End If
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub btnOpenDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDir.Click
        'Verzeichnis öffnen im Explorer
        System.Diagnostics.Process.Start(saveFolder)
    End Sub
    '###########################################################################################################################################################################################################
    Private Sub btnOpenNotepad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenNotepad.Click
        'Datensatz im Texteditor oeffnen
        Process.Start(AktDatensatz)

    End Sub
    '###########################################################################################################################################################################################################
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Datensammeln beenden, ressourcendatei anlegen/überschreiben und Programm beenden
        SerialPort1.Close() : WriteRessource() : Me.Close()
    End Sub

    '###########################################################################################################################################################################################################
    Private Sub btnOpenExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenExcel.Click
        'Datensatz in EXCEL öffnen
        Try
            ' The log is copied under a fixed .xls name in the save folder, overwriting an earlier
            ' copy. While that copy is open the copy fails, and the earlier copy is opened
            ' instead.
            My.Computer.FileSystem.CopyFile(AktDatensatz, saveFolder & "\AktDatensatz.xls", True)
        Catch ex As Exception
            MsgBox("Die Datei AktDatensatz.xls ist bereits geöffnet! " & vbNewLine & "Zum Aktualisieren Datei schließen und Button erneut drücken.", MsgBoxStyle.Exclamation)
        End Try
        ' Process.Start opens the file with the program associated with its extension.
        Process.Start(saveFolder & "\AktDatensatz.xls")
    End Sub

End Class
