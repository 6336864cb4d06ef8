' Loads and saves a one-line JLog configuration file and shows German or English context help for
' the JLCII form's controls. ReadFile_Click and Generate_Click drive the file work. saveconfig and
' readconfig each look for a ready removable drive, make its root the current directory and let
' the user pick a file; they then either write confline or read the first line into conflineRead,
' and didread tells the caller whether a read happened. The alarm-limit handlers copy control
' values into form fields and then call Handle_ClearAlarms and showline, and selb4 can veto each
' change first. Most of the other handlers write help text into helpbox according to language, and
' the picture boxes enlarge the form to show an embedded browser.
Imports System.Math
Imports System.IO
Imports System.IO.Ports

Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets mpxOK to False when mpxvalue already occurs among the first s entries of mpxsensors2,
    ''' ignoring entries equal to &amp;H10; otherwise mpxOK stays True. Example: with s = 3 and
    ''' entries {&amp;H10, 5, 7}, mpxvalue 5 gives False and mpxvalue 9 gives True. With s = 0 the
    ''' loop never runs and the result is True. Because &amp;H10 entries are skipped, mpxvalue
    ''' &amp;H10 can never give False. The result is left in the shared field mpxOK instead of being
    ''' returned, so callers read mpxOK after the call.
    ''' </summary>
    Private Sub checkMPX(ByVal mpxvalue As Integer, ByVal s As Integer)
        mpxOK = True

        ' Only indices 0 to s-1 are scanned; an s larger than the array length would raise an
        ' IndexOutOfRangeException.
        For zaeler1 As Integer = 0 To s - 1
            If mpxsensors2(zaeler1) <> &H10 Then
                If mpxsensors2(zaeler1) = mpxvalue Then
                    mpxOK = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the log-type selection and hides the baud-rate correction controls, then calls
    ''' readline and branches on didread. After a read it calls showline. Otherwise it puts Tselect,
    ''' V2select and JLog2select back to default texts, leaves only JLog2select visible and calls
    ''' JLTS.
    ''' </summary>
    Private Sub ReadFile_Click(sender As System.Object, e As System.EventArgs) Handles ReadFile.Click
        ' These resets happen before the read is attempted, so a cancelled or failed load still
        ' drops the previous selection.
        jlogselector.Text = "-none selected-"
        jlogtypeselected = True
        jbcena = False
        BaudrateCorr.Visible = False
        Label96.Visible = False
        ' didread decides which branch runs below. In readconfig it becomes True only when the
        ' file dialog is not cancelled and the file is read.
        readline()
        If didread = True Then
            showline()
        Else
            ' Tselect and V2select get their default values here but stay hidden.
            Tselect.Text = "JLog2"
            Tselect.Visible = False
            V2select.Text = "3.2.2"
            V2select.Visible = False
            JLog2select.Text = "      ----"
            JLog2select.Visible = True
            JLTS()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when selb4 returns True. showline runs before saveconfig, so saveconfig writes
    ''' confline as it stands after that call.
    ''' </summary>
    Private Sub Generate_Click(sender As System.Object, e As System.EventArgs) Handles Generate.Click
        If selb4() Then Exit Sub
        showline()
        saveconfig()
    End Sub
    ''' <summary>
    ''' Writes confline as the only line of a file the user picks. It shows the connect-card prompt
    ''' once and may remind the user to choose a telemetry system. It then points the current
    ''' directory at a removable drive and asks for the file name. A cancelled dialog writes
    ''' nothing, and an IO or access error ends in a message box.
    ''' </summary>
    Private Sub saveconfig()

        Dim filename, rootdir As String
        Dim SaveData As StreamWriter
        Dim OutputFile As FileStream
        Dim di As System.IO.DriveInfo
        Dim drives() As DriveInfo

        ' popup is shared with readconfig, so the connect-card prompt appears only for whichever
        ' of the two runs first and not again while popup stays 1.
        If popup = 0 Then
            MsgBox("Verbinden Sie die SD-Karte mit dem PC  |  Connect the SD card to the PC")
            popup = 1
        End If

        ' The reminder needs all three conditions: COMuse is "-", HSS is 0 and Telemetry_reduced2
        ' does not show SPEKTRUM. It is also skipped when CT is one of the eight listed values.
        ' Example: CT = 45 shows nothing, while CT = 46 shows the message.
        If COMuse = "-" And HSS = 0 And Telemetry_reduced2.Text <> "SPEKTRUM" Then
            If Not (CT = 115 Or CT = 125 Or CT = 45 Or CT = 55 Or CT = 114 Or CT = 124 Or CT = 44 Or CT = 54) Then
                MsgBox("Falls Sie ein Telemetriesystem verwenden, vergessen Sie nicht, es in ""Telemetry/LiveStream"" auszuwählen!" + vbLf + "-----------------------------------------------------------------------" + vbLf + "If you are using a telemetry system, do not forget to select it in ""Telemetry/LiveStream""!")
            End If
        End If

        '-------------------------------------------
        rootdir = ""

        ' rootdir is overwritten for each ready removable drive, so with several cards the last
        ' one in GetDrives order wins. Drives that are not ready are never chosen.
        drives = System.IO.DriveInfo.GetDrives()
        For Each di In drives
            If di.DriveType = DriveType.Removable Then
                If (di.IsReady) Then
                    rootdir = di.Name
                End If
            End If
        Next
        ' With no ready removable drive, rootdir stays empty and the current directory is left as
        ' it was. Otherwise both the current drive and the current directory move to that root,
        ' for example "E:\".
        If (rootdir <> "") Then
            ChDrive(rootdir)
            IO.Directory.SetCurrentDirectory(rootdir)
        End If

        ' The first filter entry matches only a file named CONFIG.txt; the second allows any .txt
        ' file.
        SaveCFG.Filter = "JLog [<SD>:\]CONFIG.txt|CONFIG.txt|Textdateien (text files)|*.txt"
        ' Cancel returns before any file is created or touched.
        If SaveCFG.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        filename = SaveCFG.FileName

        Try
            ' FileMode.Create truncates an existing file, so its old content is gone as soon as
            ' the stream opens, even if the write then fails.
            OutputFile = New FileStream(filename, FileMode.Create, FileAccess.Write)
            Try
                SaveData = New StreamWriter(OutputFile)
                ' WriteLine stores confline followed by a newline, giving a one-line file;
                ' readconfig reads back only that first line.
                SaveData.WriteLine(confline)
                SaveData.Close()
                OutputFile.Close()
            Finally
                If OutputFile IsNot Nothing Then
                    OutputFile.Dispose()
                End If
            End Try
        Catch ex1 As Exception When TypeOf ex1 Is IOException Or TypeOf ex1 Is UnauthorizedAccessException
            MsgBox("Cannot write to " + filename)
        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of saveconfig. It uses the same one-time prompt and removable-drive lookup, then
    ''' reads the first line of the chosen file into conflineRead and reports success through
    ''' didread.
    ''' </summary>
    Private Sub readconfig()

        Dim filename, rootdir As String
        Dim InputFile As FileStream
        Dim ReadData As StreamReader
        Dim di As System.IO.DriveInfo
        Dim drives() As DriveInfo

        If popup = 0 Then
            MsgBox("Verbinden Sie die SD-Karte mit dem PC  |  Connect the SD card to the PC")
            popup = 1
        End If

        ' Cleared at entry so that a True left over from an earlier call cannot survive this one.
        didread = False

        rootdir = ""

        drives = System.IO.DriveInfo.GetDrives()
        For Each di In drives
            If di.DriveType = DriveType.Removable Then
                If (di.IsReady) Then
                    rootdir = di.Name
                End If
            End If
        Next
        If (rootdir <> "") Then
            ChDrive(rootdir)
            IO.Directory.SetCurrentDirectory(rootdir)
        End If

        ReadCFG.Filter = "JLog [<SD>:\]CONFIG.txt|CONFIG.txt|Textdateien (text files)|*.txt"
        ' The whole read, including the didread assignment, sits inside this test, so Cancel falls
        ' straight through to the end.
        If Not ReadCFG.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            filename = ReadCFG.FileName

            Try
                ' FileMode.Open needs an existing file. A missing one raises
                ' FileNotFoundException, an IOException, which the Catch below reports.
                InputFile = New FileStream(filename, FileMode.Open, FileAccess.Read)
                Try
                    ReadData = New StreamReader(InputFile)
                    ' Only the first line is read and the rest of the file is ignored. On an empty
                    ' file ReadLine returns Nothing, and didread still becomes True.
                    conflineRead = ReadData.ReadLine()
                    ReadData.Close()
                    InputFile.Close()
                Finally
                    If InputFile IsNot Nothing Then
                        InputFile.Dispose()
                    End If
                End Try
            Catch ex1 As Exception When TypeOf ex1 Is IOException Or TypeOf ex1 Is UnauthorizedAccessException
                MsgBox("Cannot read from " + filename)
                ' Leaving here skips the didread assignment, so the caller sees no read.
                Exit Sub
            End Try

            ' didread becomes True when a file was picked and read. A cancelled dialog or a failed
            ' read leaves it False.
            didread = True
        End If
    End Sub

    ''' <summary>
    ''' The DE/EN menu items and radio buttons only set language and check the matching button. The
    ''' new language takes effect at the next hover or click, not on help text already in helpbox.
    ''' </summary>
    Private Sub DE_Click(sender As System.Object, e As System.EventArgs) Handles DE.Click
        language = "DE"
        DEbutton.Checked = True
    End Sub
    Private Sub DEbutton_Click(sender As System.Object, e As System.EventArgs) Handles DEbutton.Click
        language = "DE"
        DEbutton.Checked = True
    End Sub
    Private Sub EN_Click(sender As System.Object, e As System.EventArgs) Handles EN.Click
        language = "EN"
        ENbutton.Checked = True
    End Sub
    Private Sub ENbutton_Click(sender As System.Object, e As System.EventArgs) Handles ENbutton.Click
        language = "EN"
        ENbutton.Checked = True
    End Sub

    ' Help show order:
    Private Sub Baudrate_MouseHover(sender As System.Object, e As System.EventArgs) Handles Baudrate.MouseHover
        Baudrate_Help()
    End Sub
    Private Sub Baudrate_MouseUp(sender As System.Object, e As System.EventArgs) Handles Baudrate.MouseUp
        Baudrate_Help()
    End Sub
    ''' <summary>
    ''' Help is wired to both MouseHover and MouseUp, so a click shows it at once without waiting
    ''' for the hover delay. If language is neither "DE" nor "EN", neither branch runs and helpbox
    ''' keeps its previous text.
    ''' </summary>
    Private Sub Baudrate_Help()
        If language = "DE" Then
            helpbox.Text = "Asynchron-serielle Bitrate." + vbCr + vbLf + vbLf + "JIVE-Steller: ""JIVE"" oder 9600."
        End If
        If language = "EN" Then
            helpbox.Text = "Asynchronous serial bit rate." + vbCr + vbLf + vbLf + "JIVE ESC: ""JIVE"" or 9600."
        End If
    End Sub

    Private Sub SYSmode_MouseHover(sender As System.Object, e As System.EventArgs) Handles SYSmode.MouseHover
        SYSmode_Help()
    End Sub
    Private Sub SYSmode_MouseUp(sender As System.Object, e As System.EventArgs) Handles SYSmode.MouseUp
        SYSmode_Help()
    End Sub
    Private Sub SYSmode_Help()
        If language = "DE" Then
            ' vbCr + vbLf ends a line in helpbox, and the extra vbLf adds a blank line between
            ' paragraphs.
            helpbox.Text = "System-Mode." + vbCr + vbLf + vbLf + "NEWLOG: Neue Logdatei mit neuer Nummer je Log-Sitzung in einem Log-Unterverzeichnis." + vbCr + vbLf + vbLf + "SEQLOG:  Hängt jeweils an bestehende Logdatei gleichen Logmodes (Endung) in der Dateisystem-Wurzel ""\"" an."
        End If
        If language = "EN" Then
            helpbox.Text = "System Mode." + vbCr + vbLf + vbLf + "NEWLOG: Each log session creates a new log file with a new number in a log-subdirectory." + vbCr + vbLf + vbLf + "SEQLOG:  Appends to existing log file of same log mode (extension) in the root ""\"" of the file system."
        End If
    End Sub

    Private Sub LOGmode_MouseHover(sender As System.Object, e As System.EventArgs) Handles LOGmode.MouseHover
        LOGmode_Help()
    End Sub
    Private Sub LOGmode_MouseUp(sender As System.Object, e As System.EventArgs) Handles LOGmode.MouseUp
        LOGmode_Help()
    End Sub
    Private Sub LOGmode_Help()
        If language = "DE" Then
            helpbox.Text = "Log-Mode." + vbCr + vbLf + "OF/LV *): OpenFormat/LogView  -  Endung "".txt""." + vbCr + vbLf + "SER:          Offene serielle Daten. Zum Loggen beliebiger serieller Daten, z.B. von einem GPS-Empfänger - Endung "".slg""." + vbCr + vbLf + "JLV *):      Binäre JIVE-Logs mit Livestream/Telemetrie  -  Endung "".jlg""." + vbCr + vbLf + "  *) 'LOGSTOP' (wenn aktiviert) zum Schutz des Dateisystems: Schreiben der Logdatei stoppt 5s" + vbCr + vbLf + "                               nachdem Imot==0/Ibec<=2,9A, Restart, wenn Imot>0/Ibec>2,9A."
        End If
        If language = "EN" Then
            helpbox.Text = "Log Mode." + vbCr + vbLf + "OF/LV *): OpenFormat/LogView  -  extension "".txt""." + vbCr + vbLf + "SER:          Open serial data e.g. to log the serial output of a GPS receiver  -  extension "".slg""." + vbCr + vbLf + "JLV *):      Binary JIVE logs with live stream/telemetry  -  extension "".jlg""." + vbCr + vbLf + vbLf + "  *) 'LOGSTOP' (if enabled) protecting file system's consistency: Writing of log file stops 5 seconds" + vbCr + vbLf + "                               after Imot==0/Ibec<=2.9A  - restarts if Imot>0/Ibec>2.9A."
        End If
    End Sub

    Private Sub Poles_MouseHover(sender As System.Object, e As System.EventArgs) Handles Poles.MouseHover
        Poles_Help()
    End Sub
    Private Sub Poles_MouseUp(sender As System.Object, e As System.EventArgs) Handles Poles.MouseUp
        Poles_Help()
    End Sub
    Private Sub Poles_Help()
        If language = "DE" Then
            helpbox.Text = "Anzahl der Pole des bürstenlosen Motors. Bestimmt den Logwert ""RPM-Motor""."
        End If
        If language = "EN" Then
            helpbox.Text = "Number of poles of the brushless motor. Affects the log value ""RPM-Motor""."
        End If
    End Sub

    Private Sub Pinion_MouseHover(sender As System.Object, e As System.EventArgs) Handles Pinion.MouseHover
        Pinion_Help()
    End Sub
    Private Sub Pinion_MouseUp(sender As System.Object, e As System.EventArgs) Handles Pinion.MouseUp
        Pinion_Help()
    End Sub
    ''' <summary>
    ''' Pinion_Help and Maingear_Help describe the same RPM-UNI relation from each side, so a
    ''' wording change to one usually belongs in the other too.
    ''' </summary>
    Private Sub Pinion_Help()
        If language = "DE" Then
            helpbox.Text = "Anzahl der Zähne des Ritzels." + vbCr + vbLf + vbLf + "Bestimmt zusammen mit ""Motor Poles"" (RPM-Motor) und ""Maingear/T"" den Logwert ""RPM-UNI"" (--> Untersetzung)." + vbCr + vbLf + vbLf + """RPM-UNI"" dient der Drehzahlanzeige von Helikopter-Rotoren oder von Propellern mit Getriebemotor."
        End If
        If language = "EN" Then
            helpbox.Text = "Number of teeth of the pinion." + vbCr + vbLf + vbLf + "Affects together with ""Motor Poles"" (RPM-Motor) and ""Maingear/T"" the log value ""RPM-UNI"" (--> reduction)." + vbCr + vbLf + vbLf + """RPM-UNI"" displays the rpm of helicopter rotors or of propellers with geared motors."
        End If
    End Sub
    Private Sub Maingear_MouseHover(sender As System.Object, e As System.EventArgs) Handles Maingear.MouseHover
        Maingear_Help()
    End Sub
    Private Sub Maingear_MouseUp(sender As System.Object, e As System.EventArgs) Handles Maingear.MouseUp
        Maingear_Help()
    End Sub
    Private Sub Maingear_Help()
        If language = "DE" Then
            helpbox.Text = "Anzahl der Zähne des Hauptzahnrades." + vbCr + vbLf + vbLf + "Bestimmt zusammen mit ""Motor Poles"" (RPM-Motor) und ""Pinion/T"" den Logwert ""RPM-UNI"" (--> Untersetzung)." + vbCr + vbLf + vbLf + """RPM-UNI"" dient der Drehzahlanzeige von Helikopter-Rotoren oder von Propellern mit Getriebemotor."
        End If
        If language = "EN" Then
            helpbox.Text = "Number of teeth of the main gear." + vbCr + vbLf + vbLf + "Affects together with ""Motor Poles"" (RPM-Motor) and ""Pinion/T"" the log value ""RPM-UNI"" (--> reduction)." + vbCr + vbLf + vbLf + """RPM-UNI"" displays the rpm of helicopter rotors or of propellers with geared motors."
        End If
    End Sub

    Private Sub HZR01_MouseHover(sender As System.Object, e As System.EventArgs) Handles HZR01.MouseHover
        HZR01_Help()
    End Sub
    Private Sub HZR01_MouseUp(sender As System.Object, e As System.EventArgs) Handles HZR01.MouseUp
        HZR01_Help()
    End Sub
    ''' <summary>
    ''' Help for the tenth digit of the main-gear tooth count; HZR001 covers the hundredth digit.
    ''' </summary>
    Private Sub HZR01_Help()
        If language = "DE" Then
            helpbox.Text = "Zehntel-Zahn des Hauptzahnrades." + vbCr + vbLf + vbLf + "Für virtuelles HZR im Falle von Helis mit mehrstufigem Getriebe."
        End If
        If language = "EN" Then
            helpbox.Text = "Tenth part of a tooth of the main gear." + vbCr + vbLf + vbLf + "For a virtual main gear in case of helicopters with a multistage gear."
        End If
    End Sub

    Private Sub HZR001_MouseHover(sender As System.Object, e As System.EventArgs) Handles HZR001.MouseHover
        HZR001_Help()
    End Sub
    Private Sub HZR001_MouseUp(sender As System.Object, e As System.EventArgs) Handles HZR001.MouseUp
        HZR001_Help()
    End Sub
    Private Sub HZR001_Help()
        If language = "DE" Then
            helpbox.Text = "Hundertstel-Zahn des Hauptzahnrades." + vbCr + vbLf + vbLf + "Für virtuelles HZR im Falle von Helis mit mehrstufigem Getriebe."
        End If
        If language = "EN" Then
            helpbox.Text = "Hundredth part of a tooth of the main gear." + vbCr + vbLf + vbLf + "For a virtual main gear in case of helicopters with a multistage gear."
        End If
    End Sub

    Private Sub R01_MouseHover(sender As System.Object, e As System.EventArgs) Handles R01.MouseHover
        R01_Help()
    End Sub
    Private Sub R01_MouseUp(sender As System.Object, e As System.EventArgs) Handles R01.MouseUp
        R01_Help()
    End Sub
    ''' <summary>
    ''' R1, R01 and R001 hold the whole, tenth and hundredth parts of a directly entered reduction
    ''' ratio, according to their help texts.
    ''' </summary>
    Private Sub R01_Help()
        If language = "DE" Then
            helpbox.Text = "Untersetzungsverhältnis: Zehntel"
        End If
        If language = "EN" Then
            helpbox.Text = "Reduction ratio: Tenth part"
        End If
    End Sub

    Private Sub R001_MouseHover(sender As System.Object, e As System.EventArgs) Handles R001.MouseHover
        R001_Help()
    End Sub
    Private Sub R001_MouseUp(sender As System.Object, e As System.EventArgs) Handles R001.MouseUp
        R001_Help()
    End Sub
    Private Sub R001_Help()
        If language = "DE" Then
            helpbox.Text = "Untersetzungsverhältnis: Hundertstel"
        End If
        If language = "EN" Then
            helpbox.Text = "Reduction ratio: Hundredth part"
        End If
    End Sub

    ''' <summary>
    ''' gearbutton and ratiobutton show help on hover only; they have no MouseUp handler.
    ''' </summary>
    Private Sub gearbutton_MouseHover(sender As System.Object, e As System.EventArgs) Handles gearbutton.MouseHover
        gearbutton_Help()
    End Sub
    Private Sub gearbutton_Help()
        If language = "DE" Then
            helpbox.Text = "Untersetzung mittels Verhältnis der Anzahl der Zähne (einstufig, virtuell einstufig)"
        End If
        If language = "EN" Then
            helpbox.Text = "Reduction by tooth number ratio (single-stage, virtual single-stage)"
        End If
    End Sub

    Private Sub ratiobutton_MouseHover(sender As System.Object, e As System.EventArgs) Handles ratiobutton.MouseHover
        ratiobutton_Help()
    End Sub
    Private Sub ratiobutton_Help()
        If language = "DE" Then
            helpbox.Text = "Untersetzungsverhältnis: Direkte Eingabe"
        End If
        If language = "EN" Then
            helpbox.Text = "Reduction ratio: Direct input"
        End If
    End Sub


    Private Sub R1_MouseHover(sender As System.Object, e As System.EventArgs) Handles R1.MouseHover
        R1_Help()
    End Sub
    Private Sub R1_MouseUp(sender As System.Object, e As System.EventArgs) Handles R1.MouseUp
        R1_Help()
    End Sub
    Private Sub R1_Help()
        If language = "DE" Then
            helpbox.Text = "Untersetzungsverhältnis: Ganzzahliger Teil"
        End If
        If language = "EN" Then
            helpbox.Text = "Reduction ratio: Whole-number part"
        End If
    End Sub

    ' FW-Config
    Private Sub LogStop_MouseHover(sender As System.Object, e As System.EventArgs) Handles LogStop.MouseHover
        ' LogStop, HPW and Reset set helpbox directly in their hover handlers instead of through a
        ' separate help sub, and they have no MouseUp handler.
        If language = "DE" Then
            helpbox.Text = "LogStop dient dem Schutz der Integrität des Dateisystems, indem abhängig von Imot und Ibec" + vbLf + "das Log Recording gestoppt wird, damit zum Zeitpunkt des Abschaltens möglichst nicht in das Dateisystem geschrieben wird." + vbCr + vbLf + "Schalte LogStop ein/aus. Nicht wirksam in Verbindung mit einigen konfigurierten JLog-eigenen Sensoren."
        End If
        If language = "EN" Then
            helpbox.Text = "LogStop serves to protect the integrity of the file system by stopping the log recording" + vbLf + "depending on Imot and Ibec to provide that it is not written into the file system at the time of shutdown if possible." + vbCr + vbLf + "Switch LogStop on/off. Not effective in conjunction with some configured JLog-own sensors."
        End If
    End Sub

    Private Sub HPW_MouseHover(sender As System.Object, e As System.EventArgs) Handles HPW.MouseHover
        If language = "DE" Then
            helpbox.Text = "=== High PWM Warning ===             (--> Reduziere Gas in einem Governor-Mode)" + vbCr + vbLf + vbLf + "Wenn >=50% der Messungen bei Gas >15% PWM >95% zeigen, und dieser Zustand hielt mindestens 2:50 Min an," + vbCr + vbLf + "geht der Logger beim nächsten Start in eine 30-Sekunden-LED-Blinkschleife." + vbCr + vbLf + "JLog dann rücksetzen (löscht HPW-Flag), z.B. durch SD-Karte ent-/verriegeln," + vbCr + vbLf + "oder warten Sie die 30 Sekunden, bevor der Logger fortfährt und bereit zur Aufzeichnung ist."
        End If
        If language = "EN" Then
            helpbox.Text = "=== High PWM Warning ===             (--> Lower throttle in a governor mode)" + vbCr + vbLf + vbLf + "If >=95% of measured values w/ throttle >15% showing up w/ PWM >95% for 2:50 minutes at minimum " + vbCr + vbLf + "the logger will enter a 30-seconds-LED-flashing loop w/ the next start." + vbCr + vbLf + "Reset JLog then by unlocking/locking the SD card for example (clears HPW flag)" + vbCr + vbLf + "or wait the 30 seconds before the logger proceeds and recording is ready to start."
        End If
    End Sub

    Private Sub Reset_MouseHover(sender As System.Object, e As System.EventArgs) Handles Reset.MouseHover
        If language = "DE" Then
            helpbox.Text = "Rücksetzen der Dateinummer auf Null für den Logmode NEWLOG." + vbCr + vbLf + vbLf + "Löscht alle Log-Unterzeichnisse ""\d*"" (NEWLOG) sowie Logdateien ""\log*"" (SEQLOG)."
        End If
        If language = "EN" Then
            helpbox.Text = "Resets the running file number to zero (NEWLOG log mode)." + vbCr + vbLf + vbLf + "Deletes all log-subdirectories ""\d*"" (NEWLOG) as well as log files ""\log*"" (SEQLOG)."
        End If
    End Sub

    ''' <summary>
    ''' Enlarges the form to the full primary-screen width and the screen height less 30 pixels,
    ''' moves it to the top-left corner and fills it with WebBrowser5. Label102, Label97 and
    ''' Label105 are brought to the front after the browser, so they sit above it, and the last one
    ''' brought forward ends on top.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        WebBrowser5.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label102.Visible = True
        ' The old size is saved before the resize; saved afterwards it would hold the full-screen
        ' size and the previous size could not be recovered.
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        ' Example: on a 1920 x 1080 screen the form becomes 1920 x 1050 and the browser gets the
        ' same size.
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser5.Size = New System.Drawing.Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser5.BringToFront()
        Label102.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub
    ''' <summary>
    ''' Same steps as PictureBox1_Click, with WebBrowser2 and Label103. A click while the form is
    ''' already enlarged stores the enlarged size in MeW and MeH.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click
        WebBrowser2.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label103.Visible = True
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser2.Size = New System.Drawing.Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser2.BringToFront()
        Label103.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub
    ''' <summary>
    ''' Same steps as PictureBox3_Click but with WebBrowser22; it also uses Label103.
    ''' </summary>
    Private Sub PictureBox10_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox10.Click
        WebBrowser22.Visible = True
        Label97.Visible = True
        Label105.Visible = True
        Label103.Visible = True
        MeW = Me.Width
        MeH = Me.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser22.Size = New System.Drawing.Size(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height - 30)
        WebBrowser22.BringToFront()
        Label103.BringToFront()
        Label97.BringToFront()
        Label105.BringToFront()
    End Sub

    ''' <summary>
    ''' selb4 can veto the change before capalim is touched. Convert.ToInt32 rounds the Decimal
    ''' Value to the nearest integer, with halves going to the even number. Example: 25 gives
    ''' capalim 25, which the help text reads as 2500 mAh. Handle_ClearAlarms runs before showline,
    ''' so showline runs after the alarm handling.
    ''' </summary>
    Private Sub CapaLimit_ValueChanged(sender As System.Object, e As System.EventArgs) Handles CapaLimit.ValueChanged
        If selb4() Then Exit Sub
        capalim = Convert.ToInt32(CapaLimit.Value)
        Handle_ClearAlarms()
        showline()
    End Sub
    ''' <summary>
    ''' The CapaLimit MouseUp and MouseHover handlers repeat the same text inline instead of sharing
    ''' a help sub, so both must be edited together.
    ''' </summary>
    Private Sub CapaLimit_Mouseup(sender As System.Object, e As System.EventArgs) Handles CapaLimit.MouseUp
        If language = "DE" Then
            helpbox.Text = "Verbrauchte Kapazität in Wert * 100mAh" + vbLf + vbCr + "Alarm löst aus, wenn der Wert erreicht ist."
        End If
        If language = "EN" Then
            helpbox.Text = "Consumed capacity supplied as value * 100mAh" + vbLf + vbCr + "Alarm triggered if value reached."
        End If
    End Sub
    Private Sub CapaLimit_Mousehover(sender As System.Object, e As System.EventArgs) Handles CapaLimit.MouseHover
        If language = "DE" Then
            helpbox.Text = "Verbrauchte Kapazität in Wert * 100mAh" + vbLf + vbCr + "Alarm löst aus, wenn der Wert erreicht ist."
        End If
        If language = "EN" Then
            helpbox.Text = "Consumed capacity supplied as value * 100mAh" + vbLf + vbCr + "Alarm triggered if value reached."
        End If
    End Sub

    ''' <summary>
    ''' A whole part of 0 forces the tenth part to 0 as well. Setting VolLimit1.Value raises
    ''' VolLimit1_ValueChanged when the value actually changes, and that handler applies the same
    ''' rule and calls showline unless selb4 stops it there. This handler then continues with
    ''' Handle_ClearAlarms and its own showline.
    ''' </summary>
    Private Sub VolLimit0_ValueChanged(sender As System.Object, e As System.EventArgs) Handles VolLimit0.ValueChanged
        If selb4() Then Exit Sub
        voltagelimit0 = Convert.ToInt32(VolLimit0.Value)
        If voltagelimit0 = 0 Then
            VolLimit1.Value = 0
        End If
        Handle_ClearAlarms()
        showline()
    End Sub
    Private Sub VolLimit0_Mouseup(sender As System.Object, e As System.EventArgs) Handles VolLimit0.MouseUp
        If language = "DE" Then
            helpbox.Text = "Akku-Minimalspannung, ganzzahliger Teil." + vbLf + vbCr + "Alarm löst aus, wenn der Wert unterschritten wird."
        End If
        If language = "EN" Then
            helpbox.Text = "Minimum battery voltage, whole-part." + vbLf + vbCr + "Alarm triggered if voltage drops below."
        End If
    End Sub
    Private Sub VolLimit0_Mousehover(sender As System.Object, e As System.EventArgs) Handles VolLimit0.MouseHover
        If language = "DE" Then
            helpbox.Text = "Akku-Minimalspannung, ganzzahliger Teil." + vbLf + vbCr + "Alarm löst aus, wenn der Wert unterschritten wird."
        End If
        If language = "EN" Then
            helpbox.Text = "Minimum battery voltage, whole-part." + vbLf + vbCr + "Alarm triggered if voltage drops below."
        End If
    End Sub

    ''' <summary>
    ''' Example: a whole part of 3 with a tenth of 7 stands for 3.7 V according to the help text.
    ''' While voltagelimit0 is 0, any tenth is reset to 0, so 0.5 V cannot be entered. Resetting
    ''' Value to 0 raises this handler once more; that nested call finds 0 and ends the same way.
    ''' Unlike the other limit handlers, it does not call Handle_ClearAlarms.
    ''' </summary>
    Private Sub VolLimit1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles VolLimit1.ValueChanged
        If selb4() Then Exit Sub
        voltagelimit1 = Convert.ToInt32(VolLimit1.Value)
        If voltagelimit0 = 0 Then
            voltagelimit1 = 0
            VolLimit1.Value = 0
        End If
        showline()
    End Sub
    Private Sub VolLimit1_Mouseup(sender As System.Object, e As System.EventArgs) Handles VolLimit1.MouseUp
        If language = "DE" Then
            helpbox.Text = "Akku-Minimalspannung, Zehntel." + vbLf + vbCr + "Alarm löst aus, wenn der Wert unterschritten wird."
        End If
        If language = "EN" Then
            helpbox.Text = "Minimum battery voltage, 10th part." + vbLf + vbCr + "Alarm triggered if voltage drops below."
        End If
    End Sub
    Private Sub VolLimit1_Mousehover(sender As System.Object, e As System.EventArgs) Handles VolLimit1.MouseHover
        If language = "DE" Then
            helpbox.Text = "Akku-Minimalspannung, Zehntel." + vbLf + vbCr + "Alarm löst aus, wenn der Wert unterschritten wird."
        End If
        If language = "EN" Then
            helpbox.Text = "Minimum battery voltage, 10th part." + vbLf + vbCr + "Alarm triggered if voltage drops below."
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as CapaLimit. TPAlimit is the power-stage temperature limit in °C according to
    ''' the help text, so 80 means the alarm fires above 80 °C.
    ''' </summary>
    Private Sub tempPAlimit_ValueChanged(sender As System.Object, e As System.EventArgs) Handles tempPAlimit.ValueChanged
        If selb4() Then Exit Sub
        TPAlimit = Convert.ToInt32(tempPAlimit.Value)
        Handle_ClearAlarms()
        showline()
    End Sub
    Private Sub tempPAlimit_Mouseup(sender As System.Object, e As System.EventArgs) Handles tempPAlimit.MouseUp
        If language = "DE" Then
            helpbox.Text = "Temperatur (°C) der Endstufen." + vbLf + vbCr + "Alarm löst aus, wenn der Wert überschritten wird."
        End If
        If language = "EN" Then
            helpbox.Text = "Temperature (°C) of the PA." + vbLf + vbCr + "Alarm triggered if temperature exceeds the value."
        End If
    End Sub
    Private Sub tempPAlimit_Mousehover(sender As System.Object, e As System.EventArgs) Handles tempPAlimit.MouseHover
        If language = "DE" Then
            helpbox.Text = "Temperatur (°C) der Endstufen." + vbLf + vbCr + "Alarm löst aus, wenn der Wert überschritten wird."
        End If
        If language = "EN" Then
            helpbox.Text = "Temperature (°C) of the PA." + vbLf + vbCr + "Alarm triggered if temperature exceeds the value."
        End If
    End Sub


    ''' <summary>
    ''' CheckState is Unchecked (0), Checked (1) or Indeterminate (2). As a Boolean test only
    ''' Unchecked is False, so both Checked and Indeterminate set ubecdipflag to 1.
    ''' </summary>
    Private Sub UbecDip_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles UbecDip.CheckedChanged
        If selb4() Then Exit Sub
        If UbecDip.CheckState Then
            ubecdipflag = 1
        Else
            ubecdipflag = 0
        End If
        Handle_ClearAlarms()
        showline()
    End Sub
    Private Sub UbecDip_Mousehover(sender As System.Object, e As System.EventArgs) Handles UbecDip.MouseHover
        If language = "DE" Then
            helpbox.Text = "U-BEC Spannungsdip." + vbLf + vbCr + "Alarm löst aus, wenn der negative Dip > 0,5V ist."
        End If
        If language = "EN" Then
            helpbox.Text = "U-BEC voltage dip." + vbLf + vbCr + "Alarm triggered if a negative dip exceeds 0.5 volts."
        End If
    End Sub

End Class
