Partial Public Class JLCII
    Inherits System.Windows.Forms.Form

#Region "JLCinitialization"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JLCII))
        '
        'Label105
        '
        Me.Label105.Size = New System.Drawing.Size(331, 12)
        Me.Label105.TabIndex = 307
        Me.Label105.Text = "rechte Maustaste für Browsersteuerung / right mouse button for browser control"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Purple
        Me.Label98.Location = New System.Drawing.Point(17, 57)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(75, 12)
        Me.Label98.TabIndex = 309
        Me.Label98.Text = "http://logger-home.example"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Purple
        Me.Label106.Location = New System.Drawing.Point(90, 71)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(37, 12)
        Me.Label106.TabIndex = 310
        Me.Label106.Text = "Forum"
        '
        'WebBrowser4
        '
        Me.WebBrowser4.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser4.Name = "WebBrowser4"
        Me.WebBrowser4.Size = New System.Drawing.Size(1139, 421)
        Me.WebBrowser4.TabIndex = 311
        Me.WebBrowser4.Url = New System.Uri("http://logger-home.example/forum", System.UriKind.Absolute)
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Purple
        Me.Label107.Location = New System.Drawing.Point(-1, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(103, 12)
        Me.Label107.TabIndex = 312
        Me.Label107.Text = "http://logger-home.example/download"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Purple
        Me.Label108.Location = New System.Drawing.Point(-1, 1)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(87, 12)
        Me.Label108.TabIndex = 313
        Me.Label108.Text = "http://logger-home.example/forum"
        '
        'WebBrowser5
        '
        Me.WebBrowser5.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser5.Name = "WebBrowser5"
        Me.WebBrowser5.Size = New System.Drawing.Size(1138, 421)
        Me.WebBrowser5.TabIndex = 314
        Me.WebBrowser5.Url = New System.Uri("http://logger-home.example", System.UriKind.Absolute)
        '
        'WebBrowser6
        '
        Me.WebBrowser6.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser6.Name = "WebBrowser6"
        Me.WebBrowser6.Size = New System.Drawing.Size(1138, 421)
        Me.WebBrowser6.TabIndex = 315
        Me.WebBrowser6.Url = New System.Uri("http://logger-home.example", System.UriKind.Absolute)
        '
        'WebBrowser7
        '
        Me.WebBrowser7.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser7.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser7.Name = "WebBrowser7"
        Me.WebBrowser7.Size = New System.Drawing.Size(1138, 421)
        Me.WebBrowser7.TabIndex = 316
        Me.WebBrowser7.Url = New System.Uri("http://logger-home.example/jlog2-en/faq", System.UriKind.Absolute)
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Purple
        Me.Label109.Location = New System.Drawing.Point(-1, 1)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(98, 12)
        Me.Label109.TabIndex = 317
        Me.Label109.Text = "http://logger-home.example/jlog2/faq"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Purple
        Me.Label110.Location = New System.Drawing.Point(-1, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(111, 12)
        Me.Label110.TabIndex = 318
        Me.Label110.Text = "http://logger-home.example/jlog2-en/faq"
        '
        'WebBrowser8
        '
        Me.WebBrowser8.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser8.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser8.Name = "WebBrowser8"
        Me.WebBrowser8.Size = New System.Drawing.Size(1137, 421)
        Me.WebBrowser8.TabIndex = 320
        Me.WebBrowser8.Url = New System.Uri("http://logger-home.example/past", System.UriKind.Absolute)
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(30, 82)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(0, 12)
        Me.Label112.TabIndex = 321
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Purple
        Me.Label111.Location = New System.Drawing.Point(0, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(81, 12)
        Me.Label111.TabIndex = 322
        Me.Label111.Text = "http://logger-home.example/past"
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(188, 249)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(567, 174)
        Me.PictureBox20.TabIndex = 323
        Me.PictureBox20.TabStop = False
        '
        'PitotBridge
        '
        Me.PitotBridge.AutoSize = True
        Me.PitotBridge.BackColor = System.Drawing.SystemColors.Control
        Me.PitotBridge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PitotBridge.ForeColor = System.Drawing.Color.Red
        Me.PitotBridge.Location = New System.Drawing.Point(1022, 83)
        Me.PitotBridge.Name = "PitotBridge"
        Me.PitotBridge.Size = New System.Drawing.Size(15, 14)
        Me.PitotBridge.TabIndex = 324
        Me.PitotBridge.UseVisualStyleBackColor = True
        '
        'Pitotlabel1
        '
        Me.Pitotlabel1.AutoSize = True
        Me.Pitotlabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pitotlabel1.Location = New System.Drawing.Point(1036, 83)
        Me.Pitotlabel1.Name = "Pitotlabel1"
        Me.Pitotlabel1.Size = New System.Drawing.Size(59, 12)
        Me.Pitotlabel1.TabIndex = 325
        Me.Pitotlabel1.Text = "Solder Bridge"
        '
        'Pitotlabel2
        '
        Me.Pitotlabel2.AutoSize = True
        Me.Pitotlabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pitotlabel2.Location = New System.Drawing.Point(1036, 98)
        Me.Pitotlabel2.Name = "Pitotlabel2"
        Me.Pitotlabel2.Size = New System.Drawing.Size(32, 12)
        Me.Pitotlabel2.TabIndex = 327
        Me.Pitotlabel2.Text = "Range"
        '
        'PitotRange
        '
        Me.PitotRange.AutoSize = True
        Me.PitotRange.BackColor = System.Drawing.SystemColors.Control
        Me.PitotRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PitotRange.ForeColor = System.Drawing.Color.Red
        Me.PitotRange.Location = New System.Drawing.Point(1022, 98)
        Me.PitotRange.Name = "PitotRange"
        Me.PitotRange.Size = New System.Drawing.Size(15, 14)
        Me.PitotRange.TabIndex = 326
        Me.PitotRange.UseVisualStyleBackColor = True
        '
        'PitotlabelRb
        '
        Me.PitotlabelRb.AutoSize = True
        Me.PitotlabelRb.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PitotlabelRb.ForeColor = System.Drawing.Color.Red
        Me.PitotlabelRb.Location = New System.Drawing.Point(1067, 98)
        Me.PitotlabelRb.Name = "PitotlabelRb"
        Me.PitotlabelRb.Size = New System.Drawing.Size(12, 12)
        Me.PitotlabelRb.TabIndex = 328
        Me.PitotlabelRb.Text = "B"
        '
        'PitotlabelRa
        '
        Me.PitotlabelRa.AutoSize = True
        Me.PitotlabelRa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PitotlabelRa.ForeColor = System.Drawing.Color.Green
        Me.PitotlabelRa.Location = New System.Drawing.Point(1067, 98)
        Me.PitotlabelRa.Name = "PitotlabelRa"
        Me.PitotlabelRa.Size = New System.Drawing.Size(13, 12)
        Me.PitotlabelRa.TabIndex = 329
        Me.PitotlabelRa.Text = "A"
        '
        'Pitotlabel3
        '
        Me.Pitotlabel3.AutoSize = True
        Me.Pitotlabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pitotlabel3.ForeColor = System.Drawing.Color.Olive
        Me.Pitotlabel3.Location = New System.Drawing.Point(1019, 70)
        Me.Pitotlabel3.Name = "Pitotlabel3"
        Me.Pitotlabel3.Size = New System.Drawing.Size(90, 12)
        Me.Pitotlabel3.TabIndex = 330
        Me.Pitotlabel3.Text = "Pitot Head SM#2560"
        '
        'PitotSpeed
        '
        Me.PitotSpeed.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PitotSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PitotSpeed.Location = New System.Drawing.Point(1038, 110)
        Me.PitotSpeed.Multiline = True
        Me.PitotSpeed.Name = "PitotSpeed"
        Me.PitotSpeed.ReadOnly = True
        Me.PitotSpeed.Size = New System.Drawing.Size(56, 13)
        Me.PitotSpeed.TabIndex = 331
        Me.PitotSpeed.TabStop = False
        '
        'telemetry_JTX
        '
        Me.telemetry_JTX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.telemetry_JTX.FormattingEnabled = True
        Me.telemetry_JTX.Items.AddRange(New Object() {"-", "S.BUS2"})
        Me.telemetry_JTX.Location = New System.Drawing.Point(871, 162)
        Me.telemetry_JTX.MaxDropDownItems = 23
        Me.telemetry_JTX.Name = "telemetry_JTX"
        Me.telemetry_JTX.Size = New System.Drawing.Size(88, 21)
        Me.telemetry_JTX.TabIndex = 333
        '
        'telemetry_JTX_CC
        '
        Me.telemetry_JTX_CC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.telemetry_JTX_CC.FormattingEnabled = True
        Me.telemetry_JTX_CC.Items.AddRange(New Object() {"-", "S.BUS2"})
        Me.telemetry_JTX_CC.Location = New System.Drawing.Point(871, 162)
        Me.telemetry_JTX_CC.MaxDropDownItems = 23
        Me.telemetry_JTX_CC.Name = "telemetry_JTX_CC"
        Me.telemetry_JTX_CC.Size = New System.Drawing.Size(88, 21)
        Me.telemetry_JTX_CC.TabIndex = 333
        '
        'telemetry_JR
        '
        Me.telemetry_JR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.telemetry_JR.FormattingEnabled = True
        Me.telemetry_JR.Items.AddRange(New Object() {"-", "OF livestream", "Unidisplay", "MPX", "JR"})
        Me.telemetry_JR.Location = New System.Drawing.Point(871, 162)
        Me.telemetry_JR.MaxDropDownItems = 23
        Me.telemetry_JR.Name = "telemetry_JR"
        Me.telemetry_JR.Size = New System.Drawing.Size(88, 21)
        Me.telemetry_JR.TabIndex = 333
        '
        'telemetry_FR
        '
        Me.telemetry_FR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.telemetry_FR.FormattingEnabled = True
        Me.telemetry_FR.Items.AddRange(New Object() {" - ", "FrSky S.Port"})
        Me.telemetry_FR.Location = New System.Drawing.Point(871, 162)
        Me.telemetry_FR.MaxDropDownItems = 23
        Me.telemetry_FR.Name = "telemetry_FR"
        Me.telemetry_FR.Size = New System.Drawing.Size(88, 21)
        Me.telemetry_FR.TabIndex = 333
        '
        'telemetry_JR_CC
        '
        Me.telemetry_JR_CC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.telemetry_JR_CC.FormattingEnabled = True
        Me.telemetry_JR_CC.Items.AddRange(New Object() {"-", "OF livestream", "Unidisplay", "MPX", "JR"})
        Me.telemetry_JR_CC.Location = New System.Drawing.Point(871, 162)
        Me.telemetry_JR_CC.MaxDropDownItems = 23
        Me.telemetry_JR_CC.Name = "telemetry_JR_CC"
        Me.telemetry_JR_CC.Size = New System.Drawing.Size(88, 21)
        Me.telemetry_JR_CC.TabIndex = 333
        '
        'telemetry_FR_CC
        '
        Me.telemetry_FR_CC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.telemetry_FR_CC.FormattingEnabled = True
        Me.telemetry_FR_CC.Items.AddRange(New Object() {" - ", "FrSky S.Port"})
        Me.telemetry_FR_CC.Location = New System.Drawing.Point(871, 162)
        Me.telemetry_FR_CC.MaxDropDownItems = 23
        Me.telemetry_FR_CC.Name = "telemetry_FR_CC"
        Me.telemetry_FR_CC.Size = New System.Drawing.Size(88, 21)
        Me.telemetry_FR_CC.TabIndex = 333
        '
        'BaudrateShow
        '
        Me.BaudrateShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BaudrateShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BaudrateShow.FormattingEnabled = True
        Me.BaudrateShow.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "100000", "250000"})
        Me.BaudrateShow.Location = New System.Drawing.Point(1022, 142)
        Me.BaudrateShow.Name = "BaudrateShow"
        Me.BaudrateShow.Size = New System.Drawing.Size(55, 20)
        Me.BaudrateShow.TabIndex = 334
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(1059, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 12)
        Me.Label10.TabIndex = 335
        Me.Label10.Text = "1-Wire"
        '
        'HoTTbutton
        '
        Me.HoTTbutton.BackColor = System.Drawing.Color.LightGray
        Me.HoTTbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HoTTbutton.ForeColor = System.Drawing.Color.White
        Me.HoTTbutton.Location = New System.Drawing.Point(439, 78)
        Me.HoTTbutton.Name = "HoTTbutton"
        Me.HoTTbutton.Size = New System.Drawing.Size(39, 23)
        Me.HoTTbutton.TabIndex = 336
        Me.HoTTbutton.Text = "HoTT"
        Me.HoTTbutton.UseVisualStyleBackColor = False
        '
        'telemetryHoTT
        '
        Me.telemetryHoTT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.telemetryHoTT.FormattingEnabled = True
        Me.telemetryHoTT.Items.AddRange(New Object() {"-", "OF livestream", "Unidisplay", "JETI v1", "MPX"})
        Me.telemetryHoTT.Location = New System.Drawing.Point(871, 162)
        Me.telemetryHoTT.MaxDropDownItems = 23
        Me.telemetryHoTT.Name = "telemetryHoTT"
        Me.telemetryHoTT.Size = New System.Drawing.Size(88, 21)
        Me.telemetryHoTT.TabIndex = 338
        '
        'Telemetry_reduced2
        '
        Me.Telemetry_reduced2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Telemetry_reduced2.FormattingEnabled = True
        Me.Telemetry_reduced2.Items.AddRange(New Object() {"-", "OF livestream", "Unidisplay", "JETI v1", "MPX", "SPEKTRUM"})
        Me.Telemetry_reduced2.Location = New System.Drawing.Point(871, 162)
        Me.Telemetry_reduced2.MaxDropDownItems = 23
        Me.Telemetry_reduced2.Name = "Telemetry_reduced2"
        Me.Telemetry_reduced2.Size = New System.Drawing.Size(88, 21)
        Me.Telemetry_reduced2.TabIndex = 339
        '
        'Telemetry_reduced3
        '
        Me.Telemetry_reduced3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Telemetry_reduced3.FormattingEnabled = True
        Me.Telemetry_reduced3.Items.AddRange(New Object() {"-", "OF livestream", "Unidisplay", "JETI v1"})
        Me.Telemetry_reduced3.Location = New System.Drawing.Point(871, 162)
        Me.Telemetry_reduced3.MaxDropDownItems = 23
        Me.Telemetry_reduced3.Name = "Telemetry_reduced3"
        Me.Telemetry_reduced3.Size = New System.Drawing.Size(88, 21)
        Me.Telemetry_reduced3.TabIndex = 339
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(86, 254)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(669, 169)
        Me.PictureBox22.TabIndex = 340
        Me.PictureBox22.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(41, 280)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(715, 142)
        Me.PictureBox24.TabIndex = 342
        Me.PictureBox24.TabStop = False
        '
        'HVBEC
        '
        Me.HVBEC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HVBEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HVBEC.FormattingEnabled = True
        Me.HVBEC.Items.AddRange(New Object() {"Set Vout: 6.0V", "Set Vout: 6.5V", "Set Vout: 7.0V", "Set Vout: 7.5V", "Set Vout: 8.0V", "Set Vout: 8.4V"})
        Me.HVBEC.Location = New System.Drawing.Point(1022, 105)
        Me.HVBEC.MaxDropDownItems = 23
        Me.HVBEC.Name = "HVBEC"
        Me.HVBEC.Size = New System.Drawing.Size(88, 20)
        Me.HVBEC.TabIndex = 343
        '
        'HVBEClabel
        '
        Me.HVBEClabel.AutoSize = True
        Me.HVBEClabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HVBEClabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HVBEClabel.Location = New System.Drawing.Point(975, 109)
        Me.HVBEClabel.Name = "HVBEClabel"
        Me.HVBEClabel.Size = New System.Drawing.Size(47, 12)
        Me.HVBEClabel.TabIndex = 344
        Me.HVBEClabel.Text = "HV²BEC"
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = CType(resources.GetObject("PictureBox25.Image"), System.Drawing.Image)
        Me.PictureBox25.Location = New System.Drawing.Point(123, 298)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(632, 125)
        Me.PictureBox25.TabIndex = 345
        Me.PictureBox25.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(124, 298)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(632, 125)
        Me.PictureBox26.TabIndex = 346
        Me.PictureBox26.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Image = CType(resources.GetObject("PictureBox27.Image"), System.Drawing.Image)
        Me.PictureBox27.Location = New System.Drawing.Point(126, 209)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(632, 214)
        Me.PictureBox27.TabIndex = 347
        Me.PictureBox27.TabStop = False
        '
        'PictureBox28
        '
        Me.PictureBox28.Image = CType(resources.GetObject("PictureBox28.Image"), System.Drawing.Image)
        Me.PictureBox28.Location = New System.Drawing.Point(120, 228)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(632, 195)
        Me.PictureBox28.TabIndex = 348
        Me.PictureBox28.TabStop = False
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Label33)
        Me.Panel21.Location = New System.Drawing.Point(870, 149)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(92, 34)
        Me.Panel21.TabIndex = 349
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(6, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 24)
        Me.Label33.TabIndex = 350
        Me.Label33.Text = "digital temperature" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sensors DS18B20"
        '
        'MinSpeed
        '
        Me.MinSpeed.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MinSpeed.Location = New System.Drawing.Point(594, 228)
        Me.MinSpeed.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.MinSpeed.Name = "MinSpeed"
        Me.MinSpeed.ReadOnly = True
        Me.MinSpeed.Size = New System.Drawing.Size(44, 20)
        Me.MinSpeed.TabIndex = 350
        Me.MinSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaxSpeed
        '
        Me.MaxSpeed.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MaxSpeed.Location = New System.Drawing.Point(652, 228)
        Me.MaxSpeed.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.MaxSpeed.Name = "MaxSpeed"
        Me.MaxSpeed.ReadOnly = True
        Me.MaxSpeed.Size = New System.Drawing.Size(35, 20)
        Me.MaxSpeed.TabIndex = 351
        Me.MaxSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MaxSpeedLabel
        '
        Me.MaxSpeedLabel.AutoSize = True
        Me.MaxSpeedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxSpeedLabel.Location = New System.Drawing.Point(645, 247)
        Me.MaxSpeedLabel.Name = "MaxSpeedLabel"
        Me.MaxSpeedLabel.Size = New System.Drawing.Size(50, 12)
        Me.MaxSpeedLabel.TabIndex = 352
        Me.MaxSpeedLabel.Text = "MaxSpeed"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(649, 216)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(43, 12)
        Me.Label114.TabIndex = 353
        Me.Label114.Text = "x10 km/h"
        '
        'MinSpeedLabel
        '
        Me.MinSpeedLabel.AutoSize = True
        Me.MinSpeedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinSpeedLabel.Location = New System.Drawing.Point(593, 247)
        Me.MinSpeedLabel.Name = "MinSpeedLabel"
        Me.MinSpeedLabel.Size = New System.Drawing.Size(47, 12)
        Me.MinSpeedLabel.TabIndex = 354
        Me.MinSpeedLabel.Text = "MinSpeed"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(598, 216)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(38, 12)
        Me.Label116.TabIndex = 355
        Me.Label116.Text = "x1 km/h"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.Red
        Me.Label117.Location = New System.Drawing.Point(510, 222)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(80, 13)
        Me.Label117.TabIndex = 356
        Me.Label117.Text = "SpeedAlarms"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.Red
        Me.Label118.Location = New System.Drawing.Point(517, 233)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(54, 12)
        Me.Label118.TabIndex = 357
        Me.Label118.Text = "    Telemetry"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.Red
        Me.Label119.Location = New System.Drawing.Point(522, 241)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(52, 12)
        Me.Label119.TabIndex = 358
        Me.Label119.Text = "alarms only"
        '
        'SBUSbutton
        '
        Me.SBUSbutton.BackColor = System.Drawing.Color.LightGray
        Me.SBUSbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SBUSbutton.ForeColor = System.Drawing.Color.White
        Me.SBUSbutton.Location = New System.Drawing.Point(483, 78)
        Me.SBUSbutton.Name = "SBUSbutton"
        Me.SBUSbutton.Size = New System.Drawing.Size(39, 23)
        Me.SBUSbutton.TabIndex = 359
        Me.SBUSbutton.Text = "S.BUS II"
        Me.SBUSbutton.UseVisualStyleBackColor = False
        '
        'PictureBox29
        '
        Me.PictureBox29.Image = My.Resources.Resources.BHconn_popupRDY3
        Me.PictureBox29.Location = New System.Drawing.Point(125, 296)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(630, 127)
        Me.PictureBox29.TabIndex = 360
        Me.PictureBox29.TabStop = False
        '
        'Expert1
        '
        Me.Expert1.BackColor = System.Drawing.SystemColors.Control
        Me.Expert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Expert1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Expert1.Location = New System.Drawing.Point(20, 106)
        Me.Expert1.Name = "Expert1"
        Me.Expert1.Size = New System.Drawing.Size(128, 65)
        Me.Expert1.TabIndex = 361
        Me.Expert1.Text = "Expert"
        Me.Expert1.UseVisualStyleBackColor = False
        '
        'Standard1
        '
        Me.Standard1.BackColor = System.Drawing.SystemColors.Control
        Me.Standard1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Standard1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Standard1.Location = New System.Drawing.Point(94, 107)
        Me.Standard1.Name = "Standard1"
        Me.Standard1.Size = New System.Drawing.Size(53, 16)
        Me.Standard1.TabIndex = 364
        Me.Standard1.Text = "Standard"
        Me.Standard1.UseVisualStyleBackColor = False
        '
        'AdapterNeeded
        '
        Me.AdapterNeeded.BackColor = System.Drawing.Color.LightGray
        Me.AdapterNeeded.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdapterNeeded.ForeColor = System.Drawing.Color.White
        Me.AdapterNeeded.Location = New System.Drawing.Point(796, 279)
        Me.AdapterNeeded.Name = "AdapterNeeded"
        Me.AdapterNeeded.Size = New System.Drawing.Size(143, 23)
        Me.AdapterNeeded.TabIndex = 365
        Me.AdapterNeeded.Tag = "z"
        Me.AdapterNeeded.Text = "Needs Adaptor!"
        Me.AdapterNeeded.UseVisualStyleBackColor = False
        '
        'SBUSregister
        '
        Me.SBUSregister.BackColor = System.Drawing.Color.LightGray
        Me.SBUSregister.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SBUSregister.Location = New System.Drawing.Point(1022, 207)
        Me.SBUSregister.Name = "SBUSregister"
        Me.SBUSregister.Size = New System.Drawing.Size(32, 32)
        Me.SBUSregister.TabIndex = 366
        Me.SBUSregister.Text = "R"
        Me.SBUSregister.UseVisualStyleBackColor = False
        '
        'JETIEXconf
        '
        Me.JETIEXconf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.JETIEXconf.FormattingEnabled = True
        Me.JETIEXconf.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.JETIEXconf.Location = New System.Drawing.Point(1023, 198)
        Me.JETIEXconf.MaxDropDownItems = 23
        Me.JETIEXconf.Name = "JETIEXconf"
        Me.JETIEXconf.Size = New System.Drawing.Size(31, 21)
        Me.JETIEXconf.TabIndex = 367
        '
        'Labeljetiexconf
        '
        Me.Labeljetiexconf.AutoSize = True
        Me.Labeljetiexconf.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeljetiexconf.Location = New System.Drawing.Point(994, 220)
        Me.Labeljetiexconf.Name = "Labeljetiexconf"
        Me.Labeljetiexconf.Size = New System.Drawing.Size(91, 12)
        Me.Labeljetiexconf.TabIndex = 368
        Me.Labeljetiexconf.Text = "Sensor Configuration"
        '
        'LabelSBUSregister
        '
        Me.LabelSBUSregister.AutoSize = True
        Me.LabelSBUSregister.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSBUSregister.Location = New System.Drawing.Point(1004, 183)
        Me.LabelSBUSregister.Name = "LabelSBUSregister"
        Me.LabelSBUSregister.Size = New System.Drawing.Size(70, 24)
        Me.LabelSBUSregister.TabIndex = 369
        Me.LabelSBUSregister.Text = "Register JLog's" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Futaba Sensors"
        '
        'JETIexTextBox
        '
        Me.JETIexTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.JETIexTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JETIexTextBox.ForeColor = System.Drawing.Color.Navy
        Me.JETIexTextBox.Location = New System.Drawing.Point(959, 233)
        Me.JETIexTextBox.Name = "JETIexTextBox"
        Me.JETIexTextBox.ReadOnly = True
        Me.JETIexTextBox.Size = New System.Drawing.Size(154, 166)
        Me.JETIexTextBox.TabIndex = 370
        Me.JETIexTextBox.TabStop = False
        Me.JETIexTextBox.Text = ""
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Purple
        Me.Label71.Location = New System.Drawing.Point(590, 47)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(38, 12)
        Me.Label71.TabIndex = 371
        Me.Label71.Text = "JLog2.6"
        '
        'VoltageBox
        '
        Me.VoltageBox.Image = CType(resources.GetObject("VoltageBox.Image"), System.Drawing.Image)
        Me.VoltageBox.Location = New System.Drawing.Point(0, 0)
        Me.VoltageBox.Name = "VoltageBox"
        Me.VoltageBox.Size = New System.Drawing.Size(396, 162)
        Me.VoltageBox.TabIndex = 373
        Me.VoltageBox.TabStop = False
        '
        'Expert2
        '
        Me.Expert2.BackColor = System.Drawing.SystemColors.Control
        Me.Expert2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Expert2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Expert2.Location = New System.Drawing.Point(21, 109)
        Me.Expert2.Name = "Expert2"
        Me.Expert2.Size = New System.Drawing.Size(131, 41)
        Me.Expert2.TabIndex = 388
        Me.Expert2.Text = "JIVE Communication" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Emergency (click)"
        Me.Expert2.UseVisualStyleBackColor = False
        '
        'Standard2
        '
        Me.Standard2.BackColor = System.Drawing.SystemColors.Control
        Me.Standard2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Standard2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Standard2.Location = New System.Drawing.Point(21, 109)
        Me.Standard2.Name = "Standard2"
        Me.Standard2.Size = New System.Drawing.Size(56, 16)
        Me.Standard2.TabIndex = 389
        Me.Standard2.Text = "cover"
        Me.Standard2.UseVisualStyleBackColor = False
        '
        'mAhPreWarnButton
        '
        Me.mAhPreWarnButton.BackColor = System.Drawing.Color.Teal
        Me.mAhPreWarnButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAhPreWarnButton.ForeColor = System.Drawing.Color.White
        Me.mAhPreWarnButton.Location = New System.Drawing.Point(506, 99)
        Me.mAhPreWarnButton.Name = "mAhPreWarnButton"
        Me.mAhPreWarnButton.Size = New System.Drawing.Size(53, 17)
        Me.mAhPreWarnButton.TabIndex = 390
        Me.mAhPreWarnButton.Text = "PreWarn"
        Me.mAhPreWarnButton.UseVisualStyleBackColor = False
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label84.Location = New System.Drawing.Point(765, 167)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(86, 13)
        Me.Label84.TabIndex = 351
        Me.Label84.Text = "SPEKTRUM +"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(955, 20)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(159, 40)
        Me.PictureBox10.TabIndex = 391
        Me.PictureBox10.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(542, 326)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(154, 76)
        Me.PictureBox11.TabIndex = 392
        Me.PictureBox11.TabStop = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Red
        Me.Label85.Location = New System.Drawing.Point(751, 285)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(42, 12)
        Me.Label85.TabIndex = 393
        Me.Label85.Text = "click ->"
        '
        'UDwiring
        '
        Me.UDwiring.BackColor = System.Drawing.Color.Lime
        Me.UDwiring.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDwiring.ForeColor = System.Drawing.Color.Black
        Me.UDwiring.Location = New System.Drawing.Point(969, 155)
        Me.UDwiring.Name = "UDwiring"
        Me.UDwiring.Size = New System.Drawing.Size(57, 33)
        Me.UDwiring.TabIndex = 394
        Me.UDwiring.Tag = "z"
        Me.UDwiring.Text = "UD Wiring" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - click -"
        Me.UDwiring.UseVisualStyleBackColor = False
        '
        'RatioByGear
        '
        Me.RatioByGear.BackColor = System.Drawing.SystemColors.Control
        Me.RatioByGear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RatioByGear.ForeColor = System.Drawing.Color.Goldenrod
        Me.RatioByGear.Location = New System.Drawing.Point(283, 105)
        Me.RatioByGear.Name = "RatioByGear"
        Me.RatioByGear.Size = New System.Drawing.Size(170, 39)
        Me.RatioByGear.TabIndex = 395
        Me.RatioByGear.Text = "Ratio (1-, multi-stage gear)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click to change mode"
        Me.RatioByGear.UseVisualStyleBackColor = False
        '
        'RatioNumerical
        '
        Me.RatioNumerical.BackColor = System.Drawing.SystemColors.Control
        Me.RatioNumerical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RatioNumerical.ForeColor = System.Drawing.Color.Goldenrod
        Me.RatioNumerical.Location = New System.Drawing.Point(283, 144)
        Me.RatioNumerical.Name = "RatioNumerical"
        Me.RatioNumerical.Size = New System.Drawing.Size(170, 39)
        Me.RatioNumerical.TabIndex = 396
        Me.RatioNumerical.Text = "Ratio (numerically given)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " click to change mode"
        Me.RatioNumerical.UseVisualStyleBackColor = False
        '
        'DB2Button
        '
        Me.DB2Button.BackColor = System.Drawing.Color.LightGray
        Me.DB2Button.Location = New System.Drawing.Point(850, 126)
        Me.DB2Button.Name = "DB2Button"
        Me.DB2Button.Size = New System.Drawing.Size(20, 20)
        Me.DB2Button.TabIndex = 399
        Me.DB2Button.UseVisualStyleBackColor = False
        '
        'DB2
        '
        Me.DB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DB2.FormattingEnabled = True
        Me.DB2.Items.AddRange(New Object() {"-", "CVS16", "HV²BEC", "CVS+HV²BEC"})
        Me.DB2.Location = New System.Drawing.Point(871, 125)
        Me.DB2.MaxDropDownItems = 23
        Me.DB2.Name = "DB2"
        Me.DB2.Size = New System.Drawing.Size(88, 21)
        Me.DB2.TabIndex = 397
        '
        'DB2label
        '
        Me.DB2label.AutoSize = True
        Me.DB2label.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DB2label.Location = New System.Drawing.Point(870, 113)
        Me.DB2label.Name = "DB2label"
        Me.DB2label.Size = New System.Drawing.Size(41, 12)
        Me.DB2label.TabIndex = 398
        Me.DB2label.Text = "DataBus"
        '
        'Kport
        '
        Me.Kport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Kport.FormattingEnabled = True
        Me.Kport.Items.AddRange(New Object() {"-", "KOSMIK", "JIVE Pro", "BLC+T"})
        Me.Kport.Location = New System.Drawing.Point(871, 234)
        Me.Kport.MaxDropDownItems = 23
        Me.Kport.Name = "Kport"
        Me.Kport.Size = New System.Drawing.Size(64, 21)
        Me.Kport.TabIndex = 400
        '
        'Kbutton
        '
        Me.Kbutton.BackColor = System.Drawing.Color.LightGray
        Me.Kbutton.Location = New System.Drawing.Point(850, 235)
        Me.Kbutton.Name = "Kbutton"
        Me.Kbutton.Size = New System.Drawing.Size(20, 20)
        Me.Kbutton.TabIndex = 401
        Me.Kbutton.UseVisualStyleBackColor = False
        '
        'KportLabel
        '
        Me.KportLabel.AutoSize = True
        Me.KportLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KportLabel.Location = New System.Drawing.Point(871, 255)
        Me.KportLabel.Name = "KportLabel"
        Me.KportLabel.Size = New System.Drawing.Size(61, 12)
        Me.KportLabel.TabIndex = 402
        Me.KportLabel.Text = "KOSMIK Port"
        '
        'OptPortLabel
        '
        Me.OptPortLabel.AutoSize = True
        Me.OptPortLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptPortLabel.Location = New System.Drawing.Point(758, 329)
        Me.OptPortLabel.Name = "OptPortLabel"
        Me.OptPortLabel.Size = New System.Drawing.Size(28, 14)
        Me.OptPortLabel.TabIndex = 403
        Me.OptPortLabel.Text = "OPTion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   Port"
        '
        'GWbutton
        '
        Me.GWbutton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GWbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GWbutton.ForeColor = System.Drawing.Color.White
        Me.GWbutton.Location = New System.Drawing.Point(459, 50)
        Me.GWbutton.Name = "GWbutton"
        Me.GWbutton.Size = New System.Drawing.Size(39, 23)
        Me.GWbutton.TabIndex = 404
        Me.GWbutton.Text = "GW"
        Me.GWbutton.UseVisualStyleBackColor = False
        '
        'LObutton
        '
        Me.LObutton.BackColor = System.Drawing.Color.Green
        Me.LObutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LObutton.ForeColor = System.Drawing.Color.White
        Me.LObutton.Location = New System.Drawing.Point(459, 50)
        Me.LObutton.Name = "LObutton"
        Me.LObutton.Size = New System.Drawing.Size(39, 23)
        Me.LObutton.TabIndex = 405
        Me.LObutton.Text = "LO"
        Me.LObutton.UseVisualStyleBackColor = False
        '
        'FULLbutton
        '
        Me.FULLbutton.BackColor = System.Drawing.Color.Red
        Me.FULLbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FULLbutton.ForeColor = System.Drawing.Color.White
        Me.FULLbutton.Location = New System.Drawing.Point(459, 50)
        Me.FULLbutton.Name = "FULLbutton"
        Me.FULLbutton.Size = New System.Drawing.Size(39, 23)
        Me.FULLbutton.TabIndex = 406
        Me.FULLbutton.Text = "FULL"
        Me.FULLbutton.UseVisualStyleBackColor = False
        '
        'iFULLbutton
        '
        Me.iFULLbutton.BackColor = System.Drawing.Color.Silver
        Me.iFULLbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iFULLbutton.ForeColor = System.Drawing.Color.White
        Me.iFULLbutton.Location = New System.Drawing.Point(459, 50)
        Me.iFULLbutton.Name = "iFULLbutton"
        Me.iFULLbutton.Size = New System.Drawing.Size(39, 23)
        Me.iFULLbutton.TabIndex = 407
        Me.iFULLbutton.Text = "F"
        Me.iFULLbutton.UseVisualStyleBackColor = False
        '
        'CVSproperties
        '
        Me.CVSproperties.AutoSize = True
        Me.CVSproperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CVSproperties.ForeColor = System.Drawing.Color.Red
        Me.CVSproperties.Location = New System.Drawing.Point(847, 118)
        Me.CVSproperties.Name = "CVSproperties"
        Me.CVSproperties.Size = New System.Drawing.Size(26, 9)
        Me.CVSproperties.TabIndex = 408
        Me.CVSproperties.Text = "click"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.DisplayItems})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1137, 422)
        Me.ShapeContainer1.TabIndex = 409
        Me.ShapeContainer1.TabStop = False
        '
        'DisplayItems
        '
        Me.DisplayItems.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DisplayItems.Location = New System.Drawing.Point(732, 230)
        Me.DisplayItems.Name = "DisplayItems"
        Me.DisplayItems.Size = New System.Drawing.Size(210, 174)
        '
        'CCfilterComboBox
        '
        Me.CCfilterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CCfilterComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CCfilterComboBox.FormattingEnabled = True
        Me.CCfilterComboBox.Items.AddRange(New Object() {"CCLL Filter 2", "CCLL Filter 3"})
        Me.CCfilterComboBox.Location = New System.Drawing.Point(1022, 98)
        Me.CCfilterComboBox.Name = "CCfilterComboBox"
        Me.CCfilterComboBox.Size = New System.Drawing.Size(86, 20)
        Me.CCfilterComboBox.TabIndex = 410
        '
        'CCfilterLabel
        '
        Me.CCfilterLabel.AutoSize = True
        Me.CCfilterLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CCfilterLabel.Location = New System.Drawing.Point(1018, 85)
        Me.CCfilterLabel.Name = "CCfilterLabel"
        Me.CCfilterLabel.Size = New System.Drawing.Size(92, 12)
        Me.CCfilterLabel.TabIndex = 411
        Me.CCfilterLabel.Text = "LinkLive Anti-Hazard"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.Red
        Me.Label113.Location = New System.Drawing.Point(498, 58)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(26, 9)
        Me.Label113.TabIndex = 412
        Me.Label113.Text = "click"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 2000
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Olive
        Me.Label115.Location = New System.Drawing.Point(540, 311)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(23, 15)
        Me.Label115.TabIndex = 413
        Me.Label115.Text = "+1"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.Olive
        Me.Label120.Location = New System.Drawing.Point(569, 311)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(23, 15)
        Me.Label120.TabIndex = 414
        Me.Label120.Text = "+2"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Olive
        Me.Label121.Location = New System.Drawing.Point(599, 311)
        Me.Label121.Name = "Label121"
    End Sub
#End Region

End Class
