Partial Public Class frmDeviceBCU460
    Inherits System.Windows.Forms.Form
    Implements PrideToInterfaces.iSetLanguage

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTA_Info)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTA_ON_OFF)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxNetz)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxFremdlicht)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt4)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt3)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt2)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxOpt1)
        Me.GrpBxInputs.Controls.Add(Me.chckbxRMKlappe)
        Me.GrpBxInputs.Controls.Add(Me.chckBxOpt5)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxPurge)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDI_HT)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWPurge)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxDWLuft)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxSK)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxTC_POC)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxReset)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxVentilation)
        Me.GrpBxInputs.Controls.Add(Me.ChckBxStart)
        Me.GrpBxInputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpBxInputs.Location = New System.Drawing.Point(3, 16)
        Me.GrpBxInputs.Name = "GrpBxInputs"
        Me.GrpBxInputs.Size = New System.Drawing.Size(225, 137)
        Me.GrpBxInputs.TabIndex = 24
        Me.GrpBxInputs.TabStop = False
        Me.GrpBxInputs.Text = "Eingänge"
        Me.GrpBxInputs.Visible = False
        '
        'ChckBxPurgeHB
        '
        Me.ChckBxPurgeHB.AutoSize = True
        Me.ChckBxPurgeHB.Location = New System.Drawing.Point(226, 40)
        Me.ChckBxPurgeHB.Name = "ChckBxPurgeHB"
        Me.ChckBxPurgeHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxPurgeHB.TabIndex = 59
        Me.ChckBxPurgeHB.Text = "_"
        Me.ChckBxPurgeHB.UseVisualStyleBackColor = True
        Me.ChckBxPurgeHB.Visible = False
        '
        'ChckBxMenoxHB
        '
        Me.ChckBxMenoxHB.AutoSize = True
        Me.ChckBxMenoxHB.Location = New System.Drawing.Point(93, 70)
        Me.ChckBxMenoxHB.Name = "ChckBxMenoxHB"
        Me.ChckBxMenoxHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxMenoxHB.TabIndex = 58
        Me.ChckBxMenoxHB.Text = "_"
        Me.ChckBxMenoxHB.UseVisualStyleBackColor = True
        Me.ChckBxMenoxHB.Visible = False
        '
        'ChckBxStart2HB
        '
        Me.ChckBxStart2HB.AutoSize = True
        Me.ChckBxStart2HB.Location = New System.Drawing.Point(93, 56)
        Me.ChckBxStart2HB.Name = "ChckBxStart2HB"
        Me.ChckBxStart2HB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxStart2HB.TabIndex = 57
        Me.ChckBxStart2HB.Text = "_"
        Me.ChckBxStart2HB.UseVisualStyleBackColor = True
        Me.ChckBxStart2HB.Visible = False
        '
        'ChkBxMenox
        '
        Me.ChkBxMenox.AutoCheck = False
        Me.ChkBxMenox.AutoSize = True
        Me.ChkBxMenox.Location = New System.Drawing.Point(6, 73)
        Me.ChkBxMenox.Name = "ChkBxMenox"
        Me.ChkBxMenox.Size = New System.Drawing.Size(58, 17)
        Me.ChkBxMenox.TabIndex = 56
        Me.ChkBxMenox.Text = "Menox"
        Me.ChkBxMenox.UseVisualStyleBackColor = True
        '
        'ChkBxStart2
        '
        Me.ChkBxStart2.AutoCheck = False
        Me.ChkBxStart2.AutoSize = True
        Me.ChkBxStart2.Location = New System.Drawing.Point(6, 59)
        Me.ChkBxStart2.Name = "ChkBxStart2"
        Me.ChkBxStart2.Size = New System.Drawing.Size(57, 17)
        Me.ChkBxStart2.TabIndex = 55
        Me.ChkBxStart2.Text = "Start 2"
        Me.ChkBxStart2.UseVisualStyleBackColor = True
        '
        'ChckBxFremdlicht2
        '
        Me.ChckBxFremdlicht2.AutoCheck = False
        Me.ChckBxFremdlicht2.AutoSize = True
        Me.ChckBxFremdlicht2.Location = New System.Drawing.Point(258, 40)
        Me.ChckBxFremdlicht2.Name = "ChckBxFremdlicht2"
        Me.ChckBxFremdlicht2.Size = New System.Drawing.Size(83, 17)
        Me.ChckBxFremdlicht2.TabIndex = 54
        Me.ChckBxFremdlicht2.Text = "Fremdlicht 2"
        Me.ChckBxFremdlicht2.UseVisualStyleBackColor = True
        '
        'ChckBxFlamme2
        '
        Me.ChckBxFlamme2.AutoCheck = False
        Me.ChckBxFlamme2.AutoSize = True
        Me.ChckBxFlamme2.Location = New System.Drawing.Point(361, 54)
        Me.ChckBxFlamme2.Name = "ChckBxFlamme2"
        Me.ChckBxFlamme2.Size = New System.Drawing.Size(71, 17)
        Me.ChckBxFlamme2.TabIndex = 53
        Me.ChckBxFlamme2.Text = "Flamme 2"
        Me.ChckBxFlamme2.UseVisualStyleBackColor = True
        '
        'ChckBxResetHB
        '
        Me.ChckBxResetHB.AutoSize = True
        Me.ChckBxResetHB.Location = New System.Drawing.Point(93, 42)
        Me.ChckBxResetHB.Name = "ChckBxResetHB"
        Me.ChckBxResetHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxResetHB.TabIndex = 50
        Me.ChckBxResetHB.Text = "_"
        Me.ChckBxResetHB.UseVisualStyleBackColor = True
        Me.ChckBxResetHB.Visible = False
        '
        'ChckBxVentilationHB
        '
        Me.ChckBxVentilationHB.AutoSize = True
        Me.ChckBxVentilationHB.Location = New System.Drawing.Point(93, 29)
        Me.ChckBxVentilationHB.Name = "ChckBxVentilationHB"
        Me.ChckBxVentilationHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxVentilationHB.TabIndex = 49
        Me.ChckBxVentilationHB.Text = "_"
        Me.ChckBxVentilationHB.UseVisualStyleBackColor = True
        Me.ChckBxVentilationHB.Visible = False
        '
        'ChckBxStartHB
        '
        Me.ChckBxStartHB.AutoSize = True
        Me.ChckBxStartHB.Location = New System.Drawing.Point(93, 14)
        Me.ChckBxStartHB.Name = "ChckBxStartHB"
        Me.ChckBxStartHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxStartHB.TabIndex = 48
        Me.ChckBxStartHB.Text = "_"
        Me.ChckBxStartHB.UseVisualStyleBackColor = True
        Me.ChckBxStartHB.Visible = False
        '
        'ChckBxFlamme
        '
        Me.ChckBxFlamme.AutoCheck = False
        Me.ChckBxFlamme.AutoSize = True
        Me.ChckBxFlamme.Location = New System.Drawing.Point(361, 40)
        Me.ChckBxFlamme.Name = "ChckBxFlamme"
        Me.ChckBxFlamme.Size = New System.Drawing.Size(62, 17)
        Me.ChckBxFlamme.TabIndex = 47
        Me.ChckBxFlamme.Text = "Flamme"
        Me.ChckBxFlamme.UseVisualStyleBackColor = True
        '
        'ChckBxFS_R_V4
        '
        Me.ChckBxFS_R_V4.AutoCheck = False
        Me.ChckBxFS_R_V4.AutoSize = True
        Me.ChckBxFS_R_V4.Location = New System.Drawing.Point(361, 26)
        Me.ChckBxFS_R_V4.Name = "ChckBxFS_R_V4"
        Me.ChckBxFS_R_V4.Size = New System.Drawing.Size(72, 17)
        Me.ChckBxFS_R_V4.TabIndex = 46
        Me.ChckBxFS_R_V4.Text = "FS_R_V4"
        Me.ChckBxFS_R_V4.UseVisualStyleBackColor = True
        '
        'ChckBxFS_R_V3
        '
        Me.ChckBxFS_R_V3.AutoCheck = False
        Me.ChckBxFS_R_V3.AutoSize = True
        Me.ChckBxFS_R_V3.Location = New System.Drawing.Point(361, 11)
        Me.ChckBxFS_R_V3.Name = "ChckBxFS_R_V3"
        Me.ChckBxFS_R_V3.Size = New System.Drawing.Size(72, 17)
        Me.ChckBxFS_R_V3.TabIndex = 45
        Me.ChckBxFS_R_V3.Text = "FS_R_V3"
        Me.ChckBxFS_R_V3.UseVisualStyleBackColor = True
        '
        'ChckBxNFS_R_Regfrei
        '
        Me.ChckBxNFS_R_Regfrei.AutoCheck = False
        Me.ChckBxNFS_R_Regfrei.AutoSize = True
        Me.ChckBxNFS_R_Regfrei.Location = New System.Drawing.Point(258, 114)
        Me.ChckBxNFS_R_Regfrei.Name = "ChckBxNFS_R_Regfrei"
        Me.ChckBxNFS_R_Regfrei.Size = New System.Drawing.Size(101, 17)
        Me.ChckBxNFS_R_Regfrei.TabIndex = 44
        Me.ChckBxNFS_R_Regfrei.Text = "NFS_R_Regfrei"
        Me.ChckBxNFS_R_Regfrei.UseVisualStyleBackColor = True
        '
        'ChckBxNFS_R_UA
        '
        Me.ChckBxNFS_R_UA.AutoCheck = False
        Me.ChckBxNFS_R_UA.AutoSize = True
        Me.ChckBxNFS_R_UA.Location = New System.Drawing.Point(258, 98)
        Me.ChckBxNFS_R_UA.Name = "ChckBxNFS_R_UA"
        Me.ChckBxNFS_R_UA.Size = New System.Drawing.Size(82, 17)
        Me.ChckBxNFS_R_UA.TabIndex = 43
        Me.ChckBxNFS_R_UA.Text = "NFS_R_UA"
        Me.ChckBxNFS_R_UA.UseVisualStyleBackColor = True
        '
        'ChckBxTA_Info
        '
        Me.ChckBxTA_Info.AutoCheck = False
        Me.ChckBxTA_Info.AutoSize = True
        Me.ChckBxTA_Info.Location = New System.Drawing.Point(258, 85)
        Me.ChckBxTA_Info.Name = "ChckBxTA_Info"
        Me.ChckBxTA_Info.Size = New System.Drawing.Size(61, 17)
        Me.ChckBxTA_Info.TabIndex = 42
        Me.ChckBxTA_Info.Text = "TA Info"
        Me.ChckBxTA_Info.UseVisualStyleBackColor = True
        '
        'ChckBxTA_ON_OFF
        '
        Me.ChckBxTA_ON_OFF.AutoCheck = False
        Me.ChckBxTA_ON_OFF.AutoSize = True
        Me.ChckBxTA_ON_OFF.Location = New System.Drawing.Point(258, 70)
        Me.ChckBxTA_ON_OFF.Name = "ChckBxTA_ON_OFF"
        Me.ChckBxTA_ON_OFF.Size = New System.Drawing.Size(84, 17)
        Me.ChckBxTA_ON_OFF.TabIndex = 41
        Me.ChckBxTA_ON_OFF.Text = "TA ON/OFF"
        Me.ChckBxTA_ON_OFF.UseVisualStyleBackColor = True
        '
        'ChckBxNetz
        '
        Me.ChckBxNetz.AutoCheck = False
        Me.ChckBxNetz.AutoSize = True
        Me.ChckBxNetz.Location = New System.Drawing.Point(258, 56)
        Me.ChckBxNetz.Name = "ChckBxNetz"
        Me.ChckBxNetz.Size = New System.Drawing.Size(65, 17)
        Me.ChckBxNetz.TabIndex = 40
        Me.ChckBxNetz.Text = "Netz-AC"
        Me.ChckBxNetz.UseVisualStyleBackColor = True
        '
        'ChckBxFremdlicht
        '
        Me.ChckBxFremdlicht.AutoCheck = False
        Me.ChckBxFremdlicht.AutoSize = True
        Me.ChckBxFremdlicht.Location = New System.Drawing.Point(258, 26)
        Me.ChckBxFremdlicht.Name = "ChckBxFremdlicht"
        Me.ChckBxFremdlicht.Size = New System.Drawing.Size(74, 17)
        Me.ChckBxFremdlicht.TabIndex = 39
        Me.ChckBxFremdlicht.Text = "Fremdlicht"
        Me.ChckBxFremdlicht.UseVisualStyleBackColor = True
        '
        'ChckBxOpt4
        '
        Me.ChckBxOpt4.AutoCheck = False
        Me.ChckBxOpt4.AutoSize = True
        Me.ChckBxOpt4.Location = New System.Drawing.Point(258, 11)
        Me.ChckBxOpt4.Name = "ChckBxOpt4"
        Me.ChckBxOpt4.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt4.TabIndex = 38
        Me.ChckBxOpt4.Text = "Opt4"
        Me.ChckBxOpt4.UseVisualStyleBackColor = True
        '
        'ChckBxOpt3
        '
        Me.ChckBxOpt3.AutoCheck = False
        Me.ChckBxOpt3.AutoSize = True
        Me.ChckBxOpt3.Location = New System.Drawing.Point(167, 110)
        Me.ChckBxOpt3.Name = "ChckBxOpt3"
        Me.ChckBxOpt3.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt3.TabIndex = 37
        Me.ChckBxOpt3.Text = "Opt3"
        Me.ChckBxOpt3.UseVisualStyleBackColor = True
        '
        'ChckBxOpt2
        '
        Me.ChckBxOpt2.AutoCheck = False
        Me.ChckBxOpt2.AutoSize = True
        Me.ChckBxOpt2.Location = New System.Drawing.Point(167, 97)
        Me.ChckBxOpt2.Name = "ChckBxOpt2"
        Me.ChckBxOpt2.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt2.TabIndex = 36
        Me.ChckBxOpt2.Text = "Opt2"
        Me.ChckBxOpt2.UseVisualStyleBackColor = True
        '
        'ChckBxOpt1
        '
        Me.ChckBxOpt1.AutoCheck = False
        Me.ChckBxOpt1.AutoSize = True
        Me.ChckBxOpt1.Location = New System.Drawing.Point(167, 82)
        Me.ChckBxOpt1.Name = "ChckBxOpt1"
        Me.ChckBxOpt1.Size = New System.Drawing.Size(49, 17)
        Me.ChckBxOpt1.TabIndex = 35
        Me.ChckBxOpt1.Text = "Opt1"
        Me.ChckBxOpt1.UseVisualStyleBackColor = True
        '
        'chckbxRMKlappe
        '
        Me.chckbxRMKlappe.AutoCheck = False
        Me.chckbxRMKlappe.AutoSize = True
        Me.chckbxRMKlappe.Location = New System.Drawing.Point(167, 69)
        Me.chckbxRMKlappe.Name = "chckbxRMKlappe"
        Me.chckbxRMKlappe.Size = New System.Drawing.Size(79, 17)
        Me.chckbxRMKlappe.TabIndex = 34
        Me.chckbxRMKlappe.Text = "RM Klappe"
        Me.chckbxRMKlappe.UseVisualStyleBackColor = True
        '
        'chckBxOpt5
        '
        Me.chckBxOpt5.AutoCheck = False
        Me.chckBxOpt5.AutoSize = True
        Me.chckBxOpt5.Location = New System.Drawing.Point(167, 55)
        Me.chckBxOpt5.Name = "chckBxOpt5"
        Me.chckBxOpt5.Size = New System.Drawing.Size(49, 17)
        Me.chckBxOpt5.TabIndex = 33
        Me.chckBxOpt5.Text = "Opt5"
        Me.chckBxOpt5.UseVisualStyleBackColor = True
        '
        'ChckBxPurge
        '
        Me.ChckBxPurge.AutoCheck = False
        Me.ChckBxPurge.AutoSize = True
        Me.ChckBxPurge.Location = New System.Drawing.Point(167, 40)
        Me.ChckBxPurge.Name = "ChckBxPurge"
        Me.ChckBxPurge.Size = New System.Drawing.Size(54, 17)
        Me.ChckBxPurge.TabIndex = 32
        Me.ChckBxPurge.Text = "Purge"
        Me.ChckBxPurge.UseVisualStyleBackColor = True
        '
        'ChckBxDI_HT
        '
        Me.ChckBxDI_HT.AutoCheck = False
        Me.ChckBxDI_HT.AutoSize = True
        Me.ChckBxDI_HT.Location = New System.Drawing.Point(167, 26)
        Me.ChckBxDI_HT.Name = "ChckBxDI_HT"
        Me.ChckBxDI_HT.Size = New System.Drawing.Size(57, 17)
        Me.ChckBxDI_HT.TabIndex = 31
        Me.ChckBxDI_HT.Text = "DI/HT"
        Me.ChckBxDI_HT.UseVisualStyleBackColor = True
        '
        'ChckBxDWPurge
        '
        Me.ChckBxDWPurge.AutoCheck = False
        Me.ChckBxDWPurge.AutoSize = True
        Me.ChckBxDWPurge.Location = New System.Drawing.Point(167, 13)
        Me.ChckBxDWPurge.Name = "ChckBxDWPurge"
        Me.ChckBxDWPurge.Size = New System.Drawing.Size(76, 17)
        Me.ChckBxDWPurge.TabIndex = 30
        Me.ChckBxDWPurge.Text = "DW Purge"
        Me.ChckBxDWPurge.UseVisualStyleBackColor = True
        '
        'ChckBxDWLuft
        '
        Me.ChckBxDWLuft.AutoCheck = False
        Me.ChckBxDWLuft.AutoSize = True
        Me.ChckBxDWLuft.Location = New System.Drawing.Point(6, 116)
        Me.ChckBxDWLuft.Name = "ChckBxDWLuft"
        Me.ChckBxDWLuft.Size = New System.Drawing.Size(66, 17)
        Me.ChckBxDWLuft.TabIndex = 29
        Me.ChckBxDWLuft.Text = "DW Luft"
        Me.ChckBxDWLuft.UseVisualStyleBackColor = True
        '
        'ChckBxSK
        '
        Me.ChckBxSK.AutoCheck = False
        Me.ChckBxSK.AutoSize = True
        Me.ChckBxSK.Location = New System.Drawing.Point(6, 102)
        Me.ChckBxSK.Name = "ChckBxSK"
        Me.ChckBxSK.Size = New System.Drawing.Size(40, 17)
        Me.ChckBxSK.TabIndex = 28
        Me.ChckBxSK.Text = "SK"
        Me.ChckBxSK.UseVisualStyleBackColor = True
        '
        'ChckBxTC_POC
        '
        Me.ChckBxTC_POC.AutoCheck = False
        Me.ChckBxTC_POC.AutoSize = True
        Me.ChckBxTC_POC.Location = New System.Drawing.Point(6, 89)
        Me.ChckBxTC_POC.Name = "ChckBxTC_POC"
        Me.ChckBxTC_POC.Size = New System.Drawing.Size(83, 17)
        Me.ChckBxTC_POC.TabIndex = 27
        Me.ChckBxTC_POC.Text = "TC Pe/POC"
        Me.ChckBxTC_POC.UseVisualStyleBackColor = True
        '
        'ChckBxReset
        '
        Me.ChckBxReset.AutoCheck = False
        Me.ChckBxReset.AutoSize = True
        Me.ChckBxReset.Location = New System.Drawing.Point(6, 44)
        Me.ChckBxReset.Name = "ChckBxReset"
        Me.ChckBxReset.Size = New System.Drawing.Size(54, 17)
        Me.ChckBxReset.TabIndex = 26
        Me.ChckBxReset.Text = "Reset"
        Me.ChckBxReset.UseVisualStyleBackColor = True
        '
        'ChckBxVentilation
        '
        Me.ChckBxVentilation.AutoCheck = False
        Me.ChckBxVentilation.AutoSize = True
        Me.ChckBxVentilation.Location = New System.Drawing.Point(6, 30)
        Me.ChckBxVentilation.Name = "ChckBxVentilation"
        Me.ChckBxVentilation.Size = New System.Drawing.Size(75, 17)
        Me.ChckBxVentilation.TabIndex = 25
        Me.ChckBxVentilation.Text = "Ventilation"
        Me.ChckBxVentilation.UseVisualStyleBackColor = True
        '
        'ChckBxStart
        '
        Me.ChckBxStart.AutoCheck = False
        Me.ChckBxStart.AutoSize = True
        Me.ChckBxStart.Location = New System.Drawing.Point(6, 16)
        Me.ChckBxStart.Name = "ChckBxStart"
        Me.ChckBxStart.Size = New System.Drawing.Size(48, 17)
        Me.ChckBxStart.TabIndex = 24
        Me.ChckBxStart.Text = "Start"
        Me.ChckBxStart.UseVisualStyleBackColor = True
        '
        'GrpBxOutputs
        '
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxBetr_Stoer)
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxLuftHL)
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxBetrieb2)
        Me.GrpBxOutputs.Controls.Add(Me.ChkBxBetrieb1)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxBusCloseHB)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxNFS_Check)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxBusOpenHB)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxFS_ZuendRelais)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxFS_UA_Relais)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV4)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxReglerfreigabe)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeZUEND)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeZU)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxKlappeAUF)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxStoermeldung)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxBetriebsmeldung)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV3)
        Me.GrpBxOutputs.Controls.Add(Me.chckbxv2)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxV1)
        Me.GrpBxOutputs.Controls.Add(Me.ChckBxZuendung)
        Me.GrpBxOutputs.Location = New System.Drawing.Point(479, 18)
        Me.GrpBxOutputs.Name = "GrpBxOutputs"
        Me.GrpBxOutputs.Size = New System.Drawing.Size(396, 167)
        Me.GrpBxOutputs.TabIndex = 25
        Me.GrpBxOutputs.TabStop = False
        Me.GrpBxOutputs.Text = "Ausgänge"
        '
        'ChkBxBetr_Stoer
        '
        Me.ChkBxBetr_Stoer.AutoCheck = False
        Me.ChkBxBetr_Stoer.AutoSize = True
        Me.ChkBxBetr_Stoer.Location = New System.Drawing.Point(6, 108)
        Me.ChkBxBetr_Stoer.Name = "ChkBxBetr_Stoer"
        Me.ChkBxBetr_Stoer.Size = New System.Drawing.Size(101, 17)
        Me.ChkBxBetr_Stoer.TabIndex = 66
        Me.ChkBxBetr_Stoer.Text = "Betrieb/Störung"
        Me.ChkBxBetr_Stoer.UseVisualStyleBackColor = True
        '
        'ChkBxLuftHL
        '
        Me.ChkBxLuftHL.AutoCheck = False
        Me.ChkBxLuftHL.AutoSize = True
        Me.ChkBxLuftHL.Location = New System.Drawing.Point(6, 35)
        Me.ChkBxLuftHL.Name = "ChkBxLuftHL"
        Me.ChkBxLuftHL.Size = New System.Drawing.Size(71, 17)
        Me.ChkBxLuftHL.TabIndex = 65
        Me.ChkBxLuftHL.Text = "Luft Kl.10"
        Me.ChkBxLuftHL.UseVisualStyleBackColor = True
        '
        'ChkBxBetrieb2
        '
        Me.ChkBxBetrieb2.AutoCheck = False
        Me.ChkBxBetrieb2.AutoSize = True
        Me.ChkBxBetrieb2.Location = New System.Drawing.Point(143, 34)
        Me.ChkBxBetrieb2.Name = "ChkBxBetrieb2"
        Me.ChkBxBetrieb2.Size = New System.Drawing.Size(68, 17)
        Me.ChkBxBetrieb2.TabIndex = 64
        Me.ChkBxBetrieb2.Text = "Betrieb 2"
        Me.ChkBxBetrieb2.UseVisualStyleBackColor = True
        '
        'ChkBxBetrieb1
        '
        Me.ChkBxBetrieb1.AutoCheck = False
        Me.ChkBxBetrieb1.AutoSize = True
        Me.ChkBxBetrieb1.Location = New System.Drawing.Point(143, 18)
        Me.ChkBxBetrieb1.Name = "ChkBxBetrieb1"
        Me.ChkBxBetrieb1.Size = New System.Drawing.Size(65, 17)
        Me.ChkBxBetrieb1.TabIndex = 63
        Me.ChkBxBetrieb1.Text = "Betrieb1"
        Me.ChkBxBetrieb1.UseVisualStyleBackColor = True
        '
        'ChckBxBusCloseHB
        '
        Me.ChckBxBusCloseHB.AutoSize = True
        Me.ChckBxBusCloseHB.Location = New System.Drawing.Point(244, 64)
        Me.ChckBxBusCloseHB.Name = "ChckBxBusCloseHB"
        Me.ChckBxBusCloseHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxBusCloseHB.TabIndex = 52
        Me.ChckBxBusCloseHB.Text = "_"
        Me.ChckBxBusCloseHB.UseVisualStyleBackColor = True
        Me.ChckBxBusCloseHB.Visible = False
        '
        'ChckBxNFS_Check
        '
        Me.ChckBxNFS_Check.AutoCheck = False
        Me.ChckBxNFS_Check.AutoSize = True
        Me.ChckBxNFS_Check.Location = New System.Drawing.Point(275, 29)
        Me.ChckBxNFS_Check.Name = "ChckBxNFS_Check"
        Me.ChckBxNFS_Check.Size = New System.Drawing.Size(84, 17)
        Me.ChckBxNFS_Check.TabIndex = 62
        Me.ChckBxNFS_Check.Text = "NFS_Check"
        Me.ChckBxNFS_Check.UseVisualStyleBackColor = True
        '
        'ChckBxBusOpenHB
        '
        Me.ChckBxBusOpenHB.AutoSize = True
        Me.ChckBxBusOpenHB.Location = New System.Drawing.Point(244, 50)
        Me.ChckBxBusOpenHB.Name = "ChckBxBusOpenHB"
        Me.ChckBxBusOpenHB.Size = New System.Drawing.Size(32, 17)
        Me.ChckBxBusOpenHB.TabIndex = 51
        Me.ChckBxBusOpenHB.Text = "_"
        Me.ChckBxBusOpenHB.UseVisualStyleBackColor = True
        Me.ChckBxBusOpenHB.Visible = False
        '
        'ChckBxFS_ZuendRelais
        '
        Me.ChckBxFS_ZuendRelais.AutoCheck = False
        Me.ChckBxFS_ZuendRelais.AutoSize = True
        Me.ChckBxFS_ZuendRelais.Location = New System.Drawing.Point(275, 14)
        Me.ChckBxFS_ZuendRelais.Name = "ChckBxFS_ZuendRelais"
        Me.ChckBxFS_ZuendRelais.Size = New System.Drawing.Size(94, 17)
        Me.ChckBxFS_ZuendRelais.TabIndex = 61
        Me.ChckBxFS_ZuendRelais.Text = "FS_Zündrelais"
        Me.ChckBxFS_ZuendRelais.UseVisualStyleBackColor = True
        '
        'ChckBxFS_UA_Relais
        '
        Me.ChckBxFS_UA_Relais.AutoCheck = False
        Me.ChckBxFS_UA_Relais.AutoSize = True
        Me.ChckBxFS_UA_Relais.Location = New System.Drawing.Point(143, 118)
        Me.ChckBxFS_UA_Relais.Name = "ChckBxFS_UA_Relais"
        Me.ChckBxFS_UA_Relais.Size = New System.Drawing.Size(95, 17)
        Me.ChckBxFS_UA_Relais.TabIndex = 60
        Me.ChckBxFS_UA_Relais.Text = "FS_UA_Relais"
        Me.ChckBxFS_UA_Relais.UseVisualStyleBackColor = True
        '
        'ChckBxV4
        '
        Me.ChckBxV4.AutoCheck = False
        Me.ChckBxV4.AutoSize = True
        Me.ChckBxV4.Location = New System.Drawing.Point(143, 104)
        Me.ChckBxV4.Name = "ChckBxV4"
        Me.ChckBxV4.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV4.TabIndex = 58
        Me.ChckBxV4.Text = "V4"
        Me.ChckBxV4.UseVisualStyleBackColor = True
        '
        'ChckBxReglerfreigabe
        '
        Me.ChckBxReglerfreigabe.AutoCheck = False
        Me.ChckBxReglerfreigabe.AutoSize = True
        Me.ChckBxReglerfreigabe.Location = New System.Drawing.Point(143, 90)
        Me.ChckBxReglerfreigabe.Name = "ChckBxReglerfreigabe"
        Me.ChckBxReglerfreigabe.Size = New System.Drawing.Size(95, 17)
        Me.ChckBxReglerfreigabe.TabIndex = 57
        Me.ChckBxReglerfreigabe.Text = "Reglerfreigabe"
        Me.ChckBxReglerfreigabe.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeZUEND
        '
        Me.ChckBxKlappeZUEND.AutoCheck = False
        Me.ChckBxKlappeZUEND.AutoSize = True
        Me.ChckBxKlappeZUEND.Location = New System.Drawing.Point(143, 77)
        Me.ChckBxKlappeZUEND.Name = "ChckBxKlappeZUEND"
        Me.ChckBxKlappeZUEND.Size = New System.Drawing.Size(105, 17)
        Me.ChckBxKlappeZUEND.TabIndex = 56
        Me.ChckBxKlappeZUEND.Text = "Klappe Zündung"
        Me.ChckBxKlappeZUEND.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeZU
        '
        Me.ChckBxKlappeZU.AutoCheck = False
        Me.ChckBxKlappeZU.AutoSize = True
        Me.ChckBxKlappeZU.Location = New System.Drawing.Point(143, 64)
        Me.ChckBxKlappeZU.Name = "ChckBxKlappeZU"
        Me.ChckBxKlappeZU.Size = New System.Drawing.Size(77, 17)
        Me.ChckBxKlappeZU.TabIndex = 55
        Me.ChckBxKlappeZU.Text = "Klappe ZU"
        Me.ChckBxKlappeZU.UseVisualStyleBackColor = True
        '
        'ChckBxKlappeAUF
        '
        Me.ChckBxKlappeAUF.AutoCheck = False
        Me.ChckBxKlappeAUF.AutoSize = True
        Me.ChckBxKlappeAUF.Location = New System.Drawing.Point(143, 50)
        Me.ChckBxKlappeAUF.Name = "ChckBxKlappeAUF"
        Me.ChckBxKlappeAUF.Size = New System.Drawing.Size(89, 17)
        Me.ChckBxKlappeAUF.TabIndex = 54
        Me.ChckBxKlappeAUF.Text = "Klapppe AUF"
        Me.ChckBxKlappeAUF.UseVisualStyleBackColor = True
        '
        'ChckBxStoermeldung
        '
        Me.ChckBxStoermeldung.AutoCheck = False
        Me.ChckBxStoermeldung.AutoSize = True
        Me.ChckBxStoermeldung.Location = New System.Drawing.Point(6, 125)
        Me.ChckBxStoermeldung.Name = "ChckBxStoermeldung"
        Me.ChckBxStoermeldung.Size = New System.Drawing.Size(85, 17)
        Me.ChckBxStoermeldung.TabIndex = 53
        Me.ChckBxStoermeldung.Text = "Störmeldung"
        Me.ChckBxStoermeldung.UseVisualStyleBackColor = True
        '
        'ChckBxBetriebsmeldung
        '
        Me.ChckBxBetriebsmeldung.AutoCheck = False
        Me.ChckBxBetriebsmeldung.AutoSize = True
        Me.ChckBxBetriebsmeldung.Location = New System.Drawing.Point(6, 94)
        Me.ChckBxBetriebsmeldung.Name = "ChckBxBetriebsmeldung"
        Me.ChckBxBetriebsmeldung.Size = New System.Drawing.Size(104, 17)
        Me.ChckBxBetriebsmeldung.TabIndex = 52
        Me.ChckBxBetriebsmeldung.Text = "Betriebsmeldung"
        Me.ChckBxBetriebsmeldung.UseVisualStyleBackColor = True
        '
        'ChckBxV3
        '
        Me.ChckBxV3.AutoCheck = False
        Me.ChckBxV3.AutoSize = True
        Me.ChckBxV3.Location = New System.Drawing.Point(6, 80)
        Me.ChckBxV3.Name = "ChckBxV3"
        Me.ChckBxV3.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV3.TabIndex = 51
        Me.ChckBxV3.Text = "V3"
        Me.ChckBxV3.UseVisualStyleBackColor = True
        '
        'chckbxv2
        '
        Me.chckbxv2.AutoCheck = False
        Me.chckbxv2.AutoSize = True
        Me.chckbxv2.Location = New System.Drawing.Point(6, 66)
        Me.chckbxv2.Name = "chckbxv2"
        Me.chckbxv2.Size = New System.Drawing.Size(39, 17)
        Me.chckbxv2.TabIndex = 50
        Me.chckbxv2.Text = "V2"
        Me.chckbxv2.UseVisualStyleBackColor = True
        '
        'ChckBxV1
        '
        Me.ChckBxV1.AutoCheck = False
        Me.ChckBxV1.AutoSize = True
        Me.ChckBxV1.Location = New System.Drawing.Point(6, 51)
        Me.ChckBxV1.Name = "ChckBxV1"
        Me.ChckBxV1.Size = New System.Drawing.Size(39, 17)
        Me.ChckBxV1.TabIndex = 49
        Me.ChckBxV1.Text = "V1"
        Me.ChckBxV1.UseVisualStyleBackColor = True
        '
        'ChckBxZuendung
        '
        Me.ChckBxZuendung.AutoCheck = False
        Me.ChckBxZuendung.AutoSize = True
        Me.ChckBxZuendung.Location = New System.Drawing.Point(6, 18)
        Me.ChckBxZuendung.Name = "ChckBxZuendung"
        Me.ChckBxZuendung.Size = New System.Drawing.Size(69, 17)
        Me.ChckBxZuendung.TabIndex = 48
        Me.ChckBxZuendung.Text = "Zündung"
        Me.ChckBxZuendung.UseVisualStyleBackColor = True
        '
        'CbBxHBModus
        '
        Me.CbBxHBModus.FormattingEnabled = True
        Me.CbBxHBModus.Items.AddRange(New Object() {"Aus", "Handbetrieb via Steuerung", "Fernsteuerung via Opto", "Fernsteuerung via LAN"})
        Me.CbBxHBModus.Location = New System.Drawing.Point(134, 485)
        Me.CbBxHBModus.Name = "CbBxHBModus"
        Me.CbBxHBModus.Size = New System.Drawing.Size(123, HMIProcAirR2in)
        Me.CbBxHBModus.TabIndex = 32
        Me.CbBxHBModus.Visible = False
        '
        'grpBxPrHT
        '
        Me.grpBxPrHT.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrHT.Name = "grpBxPrHT"
        Me.grpBxPrHT.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrHT.TabIndex = 0
        Me.grpBxPrHT.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox27.TabIndex = 0
        Me.PictureBox27.TabStop = False
        '
        'pctBxPrHTin
        '
        Me.pctBxPrHTin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrHTin.Name = "pctBxPrHTin"
        Me.pctBxPrHTin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrHTin.TabIndex = 0
        Me.pctBxPrHTin.TabStop = False
        '
        'grpBxPrError
        '
        Me.grpBxPrError.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrError.Name = "grpBxPrError"
        Me.grpBxPrError.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrError.TabIndex = 0
        Me.grpBxPrError.TabStop = False
        '
        'pctBxPrResetout
        '
        Me.pctBxPrResetout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrResetout.Name = "pctBxPrResetout"
        Me.pctBxPrResetout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrResetout.TabIndex = 0
        Me.pctBxPrResetout.TabStop = False
        '
        'PictureBox49
        '
        Me.PictureBox49.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox49.Name = "PictureBox49"
        Me.PictureBox49.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox49.TabIndex = 0
        Me.PictureBox49.TabStop = False
        '
        'pctBxPrFaultin
        '
        Me.pctBxPrFaultin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrFaultin.Name = "pctBxPrFaultin"
        Me.pctBxPrFaultin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrFaultin.TabIndex = 0
        Me.pctBxPrFaultin.TabStop = False
        '
        'grpBxPrAirR2
        '
        Me.grpBxPrAirR2.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrAirR2.Name = "grpBxPrAirR2"
        Me.grpBxPrAirR2.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrAirR2.TabIndex = 0
        Me.grpBxPrAirR2.TabStop = False
        '
        'pctBxPrAirR2out
        '
        Me.pctBxPrAirR2out.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrAirR2out.Name = "pctBxPrAirR2out"
        Me.pctBxPrAirR2out.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrAirR2out.TabIndex = 0
        Me.pctBxPrAirR2out.TabStop = False
        '
        'PictureBox46
        '
        Me.PictureBox46.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox46.Name = "PictureBox46"
        Me.PictureBox46.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox46.TabIndex = 0
        Me.PictureBox46.TabStop = False
        '
        'pctBxPrAirR2in
        '
        Me.pctBxPrAirR2in.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrAirR2in.Name = "pctBxPrAirR2in"
        Me.pctBxPrAirR2in.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrAirR2in.TabIndex = 0
        Me.pctBxPrAirR2in.TabStop = False
        '
        'grpBxPrAirR1
        '
        Me.grpBxPrAirR1.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrAirR1.Name = "grpBxPrAirR1"
        Me.grpBxPrAirR1.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrAirR1.TabIndex = 0
        Me.grpBxPrAirR1.TabStop = False
        '
        'pctBxPrAirR1out
        '
        Me.pctBxPrAirR1out.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrAirR1out.Name = "pctBxPrAirR1out"
        Me.pctBxPrAirR1out.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrAirR1out.TabIndex = 0
        Me.pctBxPrAirR1out.TabStop = False
        '
        'PictureBox40
        '
        Me.PictureBox40.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox40.TabIndex = 0
        Me.PictureBox40.TabStop = False
        '
        'pctBxPrAirR1in
        '
        Me.pctBxPrAirR1in.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrAirR1in.Name = "pctBxPrAirR1in"
        Me.pctBxPrAirR1in.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrAirR1in.TabIndex = 0
        Me.pctBxPrAirR1in.TabStop = False
        '
        'grpBxPrStart2
        '
        Me.grpBxPrStart2.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrStart2.Name = "grpBxPrStart2"
        Me.grpBxPrStart2.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrStart2.TabIndex = 0
        Me.grpBxPrStart2.TabStop = False
        '
        'pctBxPrStart2out
        '
        Me.pctBxPrStart2out.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrStart2out.Name = "pctBxPrStart2out"
        Me.pctBxPrStart2out.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrStart2out.TabIndex = 0
        Me.pctBxPrStart2out.TabStop = False
        '
        'PictureBox34
        '
        Me.PictureBox34.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox34.TabIndex = 0
        Me.PictureBox34.TabStop = False
        '
        'pctBxPrStart2in
        '
        Me.pctBxPrStart2in.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrStart2in.Name = "pctBxPrStart2in"
        Me.pctBxPrStart2in.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrStart2in.TabIndex = 0
        Me.pctBxPrStart2in.TabStop = False
        '
        'grpBxPrCoolAir
        '
        Me.grpBxPrCoolAir.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrCoolAir.Name = "grpBxPrCoolAir"
        Me.grpBxPrCoolAir.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrCoolAir.TabIndex = 0
        Me.grpBxPrCoolAir.TabStop = False
        '
        'pctBxPrCoolAirout
        '
        Me.pctBxPrCoolAirout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrCoolAirout.Name = "pctBxPrCoolAirout"
        Me.pctBxPrCoolAirout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrCoolAirout.TabIndex = 0
        Me.pctBxPrCoolAirout.TabStop = False
        '
        'PictureBox43
        '
        Me.PictureBox43.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox43.TabIndex = 0
        Me.PictureBox43.TabStop = False
        '
        'pctBxPrCoolAirin
        '
        Me.pctBxPrCoolAirin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrCoolAirin.Name = "pctBxPrCoolAirin"
        Me.pctBxPrCoolAirin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrCoolAirin.TabIndex = 0
        Me.pctBxPrCoolAirin.TabStop = False
        '
        'grpBxPrStart1
        '
        Me.grpBxPrStart1.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrStart1.Name = "grpBxPrStart1"
        Me.grpBxPrStart1.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrStart1.TabIndex = 0
        Me.grpBxPrStart1.TabStop = False
        '
        'pctBxPrStart1out
        '
        Me.pctBxPrStart1out.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrStart1out.Name = "pctBxPrStart1out"
        Me.pctBxPrStart1out.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrStart1out.TabIndex = 0
        Me.pctBxPrStart1out.TabStop = False
        '
        'PictureBox37
        '
        Me.PictureBox37.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox37.TabIndex = 0
        Me.PictureBox37.TabStop = False
        '
        'pctBxPrStart1in
        '
        Me.pctBxPrStart1in.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrStart1in.Name = "pctBxPrStart1in"
        Me.pctBxPrStart1in.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrStart1in.TabIndex = 0
        Me.pctBxPrStart1in.TabStop = False
        '
        'grpBxPrXGas
        '
        Me.grpBxPrXGas.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrXGas.Name = "grpBxPrXGas"
        Me.grpBxPrXGas.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrXGas.TabIndex = 0
        Me.grpBxPrXGas.TabStop = False
        '
        'pctBxPrXGasout
        '
        Me.pctBxPrXGasout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrXGasout.Name = "pctBxPrXGasout"
        Me.pctBxPrXGasout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrXGasout.TabIndex = 0
        Me.pctBxPrXGasout.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox16.TabIndex = 0
        Me.PictureBox16.TabStop = False
        '
        'pctBxPrXGasin
        '
        Me.pctBxPrXGasin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrXGasin.Name = "pctBxPrXGasin"
        Me.pctBxPrXGasin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrXGasin.TabIndex = 0
        Me.pctBxPrXGasin.TabStop = False
        '
        'grpBxPrVent
        '
        Me.grpBxPrVent.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrVent.Name = "grpBxPrVent"
        Me.grpBxPrVent.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrVent.TabIndex = 0
        Me.grpBxPrVent.TabStop = False
        '
        'pctBxPrAirout
        '
        Me.pctBxPrAirout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrAirout.Name = "pctBxPrAirout"
        Me.pctBxPrAirout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrAirout.TabIndex = 0
        Me.pctBxPrAirout.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox13.TabIndex = 0
        Me.PictureBox13.TabStop = False
        '
        'pctBxPrAirin
        '
        Me.pctBxPrAirin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrAirin.Name = "pctBxPrAirin"
        Me.pctBxPrAirin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrAirin.TabIndex = 0
        Me.pctBxPrAirin.TabStop = False
        '
        'grpBxPrMenox
        '
        Me.grpBxPrMenox.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrMenox.Name = "grpBxPrMenox"
        Me.grpBxPrMenox.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrMenox.TabIndex = 0
        Me.grpBxPrMenox.TabStop = False
        '
        'pctBxPrMenoxout
        '
        Me.pctBxPrMenoxout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrMenoxout.Name = "pctBxPrMenoxout"
        Me.pctBxPrMenoxout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrMenoxout.TabIndex = 0
        Me.pctBxPrMenoxout.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox19.TabIndex = 0
        Me.PictureBox19.TabStop = False
        '
        'pctBxPrMenoxin
        '
        Me.pctBxPrMenoxin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrMenoxin.Name = "pctBxPrMenoxin"
        Me.pctBxPrMenoxin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrMenoxin.TabIndex = 0
        Me.pctBxPrMenoxin.TabStop = False
        '
        'grpBxPrPurge
        '
        Me.grpBxPrPurge.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrPurge.Name = "grpBxPrPurge"
        Me.grpBxPrPurge.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrPurge.TabIndex = 0
        Me.grpBxPrPurge.TabStop = False
        '
        'pctBxPrPurgeout
        '
        Me.pctBxPrPurgeout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrPurgeout.Name = "pctBxPrPurgeout"
        Me.pctBxPrPurgeout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrPurgeout.TabIndex = 0
        Me.pctBxPrPurgeout.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox10.TabIndex = 0
        Me.PictureBox10.TabStop = False
        '
        'pctBxPrPurgein
        '
        Me.pctBxPrPurgein.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrPurgein.Name = "pctBxPrPurgein"
        Me.pctBxPrPurgein.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrPurgein.TabIndex = 0
        Me.pctBxPrPurgein.TabStop = False
        '
        'grpBxPrLDS
        '
        Me.grpBxPrLDS.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrLDS.Name = "grpBxPrLDS"
        Me.grpBxPrLDS.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrLDS.TabIndex = 0
        Me.grpBxPrLDS.TabStop = False
        '
        'pctBxPrLDSout
        '
        Me.pctBxPrLDSout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrLDSout.Name = "pctBxPrLDSout"
        Me.pctBxPrLDSout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrLDSout.TabIndex = 0
        Me.pctBxPrLDSout.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox7.TabIndex = 0
        Me.PictureBox7.TabStop = False
        '
        'pctBxPrLDSin
        '
        Me.pctBxPrLDSin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrLDSin.Name = "pctBxPrLDSin"
        Me.pctBxPrLDSin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrLDSin.TabIndex = 0
        Me.pctBxPrLDSin.TabStop = False
        '
        'grpBxPrTC
        '
        Me.grpBxPrTC.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrTC.Name = "grpBxPrTC"
        Me.grpBxPrTC.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrTC.TabIndex = 0
        Me.grpBxPrTC.TabStop = False
        '
        'pctBxPrTCout
        '
        Me.pctBxPrTCout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrTCout.Name = "pctBxPrTCout"
        Me.pctBxPrTCout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrTCout.TabIndex = 0
        Me.pctBxPrTCout.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox25.TabIndex = 0
        Me.PictureBox25.TabStop = False
        '
        'pctBxPrTCin
        '
        Me.pctBxPrTCin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrTCin.Name = "pctBxPrTCin"
        Me.pctBxPrTCin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrTCin.TabIndex = 0
        Me.pctBxPrTCin.TabStop = False
        '
        'grpBxPrSK
        '
        Me.grpBxPrSK.Location = New System.Drawing.Point(0, 0)
        Me.grpBxPrSK.Name = "grpBxPrSK"
        Me.grpBxPrSK.Size = New System.Drawing.Size(200, 100)
        Me.grpBxPrSK.TabIndex = 0
        Me.grpBxPrSK.TabStop = False
        '
        'pctBxPrSKout
        '
        Me.pctBxPrSKout.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrSKout.Name = "pctBxPrSKout"
        Me.pctBxPrSKout.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrSKout.TabIndex = 0
        Me.pctBxPrSKout.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        '
        'pctBxPrSKin
        '
        Me.pctBxPrSKin.Location = New System.Drawing.Point(0, 0)
        Me.pctBxPrSKin.Name = "pctBxPrSKin"
        Me.pctBxPrSKin.Size = New System.Drawing.Size(100, 50)
        Me.pctBxPrSKin.TabIndex = 0
        Me.pctBxPrSKin.TabStop = False
        '
        'TimerK5
        '
        Me.TimerK5.Interval = 200
        '
        'TimerServices
        '
        Me.TimerServices.Interval = 2000
        '
        'PanelOnline
        '
        Me.PanelOnline.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelOnline.Location = New System.Drawing.Point(0, 598)
        Me.PanelOnline.Name = "PanelOnline"
        Me.PanelOnline.Size = New System.Drawing.Size(908, 10)
        Me.PanelOnline.TabIndex = 6
        '
        'lblUserStatRes
        '
        Me.lblUserStatRes.AutoSize = True
        Me.lblUserStatRes.Location = New System.Drawing.Point(621, 450)
        Me.lblUserStatRes.Name = "lblUserStatRes"
        Me.lblUserStatRes.Size = New System.Drawing.Size(174, 13)
        Me.lblUserStatRes.TabIndex = 8
        Me.lblUserStatRes.Text = "Rücksetzdatum der Kundenstatistik"
        '
        'txtBxWarn23Cnt
        '
        Me.txtBxWarn23Cnt.Enabled = False
        Me.txtBxWarn23Cnt.Location = New System.Drawing.Point(69, 88)
        Me.txtBxWarn23Cnt.Name = "txtBxWarn23Cnt"
        Me.txtBxWarn23Cnt.Size = New System.Drawing.Size(63, HMIProcAirR1in)
        Me.txtBxWarn23Cnt.TabIndex = 11
        '
        'txtBxWarn22Cnt
        '
        Me.txtBxWarn22Cnt.Enabled = False
        Me.txtBxWarn22Cnt.Location = New System.Drawing.Point(69, 62)
        Me.txtBxWarn22Cnt.Name = "txtBxWarn22Cnt"
        Me.txtBxWarn22Cnt.Size = New System.Drawing.Size(63, HMIProcAirR1in)
        Me.txtBxWarn22Cnt.TabIndex = 10
        '
        'txtBxWarn21Cnt
        '
        Me.txtBxWarn21Cnt.Enabled = False
        Me.txtBxWarn21Cnt.Location = New System.Drawing.Point(69, 36)
        Me.txtBxWarn21Cnt.Name = "txtBxWarn21Cnt"
        Me.txtBxWarn21Cnt.Size = New System.Drawing.Size(63, HMIProcAirR1in)
        Me.txtBxWarn21Cnt.TabIndex = 9
        '
        'btnMaintReset
        '
        Me.btnMaintReset.Location = New System.Drawing.Point(10, 115)
        Me.btnMaintReset.Name = "btnMaintReset"
        Me.btnMaintReset.Size = New System.Drawing.Size(149, 23)
        Me.btnMaintReset.TabIndex = 8
        Me.btnMaintReset.Text = "Wartung zurücksetzen"
        Me.btnMaintReset.UseVisualStyleBackColor = True
        '
        'lblWarn23
        '
        Me.lblWarn23.AutoSize = True
        Me.lblWarn23.Location = New System.Drawing.Point(138, 91)
        Me.lblWarn23.Name = "lblWarn23"
        Me.lblWarn23.Size = New System.Drawing.Size(163, 13)
        Me.lblWarn23.TabIndex = 7
        Me.lblWarn23.Text = "23: Anzahl Relaisschalthäufigkeit"
        '
        'lblWarn22
        '
        Me.lblWarn22.AutoSize = True
        Me.lblWarn22.Location = New System.Drawing.Point(138, 65)
        Me.lblWarn22.Name = "lblWarn22"
        Me.lblWarn22.Size = New System.Drawing.Size(147, 13)
        Me.lblWarn22.TabIndex = 6
        Me.lblWarn22.Text = "22: Anzahl Richtungswechsel"
        '
        'lblWarn21
        '
        Me.lblWarn21.AutoSize = True
        Me.lblWarn21.Location = New System.Drawing.Point(138, 39)
        Me.lblWarn21.Name = "lblWarn21"
        Me.lblWarn21.Size = New System.Drawing.Size(127, 13)
        Me.lblWarn21.TabIndex = 5
        Me.lblWarn21.Text = "21: Anzahl Auf-Zu-Zyklen"
        '
        'lblResetWarn
        '
        Me.lblResetWarn.AutoSize = True
        Me.lblResetWarn.Location = New System.Drawing.Point(7, HMIProcAirR1in)
        Me.lblResetWarn.Name = "lblResetWarn"
        Me.lblResetWarn.Size = New System.Drawing.Size(189, 13)
        Me.lblResetWarn.TabIndex = 4
        Me.lblResetWarn.Text = "Rücksetzdatum der Wartungshinweise"
        '
        'txtBxWarn23
        '
        Me.txtBxWarn23.Enabled = False
        Me.txtBxWarn23.Location = New System.Drawing.Point(10, 88)
        Me.txtBxWarn23.Name = "txtBxWarn23"
        Me.txtBxWarn23.Size = New System.Drawing.Size(53, HMIProcAirR1in)
        Me.txtBxWarn23.TabIndex = 2
        '
        'txtBxWarn22
        '
        Me.txtBxWarn22.Enabled = False
        Me.txtBxWarn22.Location = New System.Drawing.Point(10, 62)
        Me.txtBxWarn22.Name = "txtBxWarn22"
        Me.txtBxWarn22.Size = New System.Drawing.Size(53, HMIProcAirR1in)
        Me.txtBxWarn22.TabIndex = 1
        '
        'txtBxWarn21
        '
        Me.txtBxWarn21.Enabled = False
        Me.txtBxWarn21.Location = New System.Drawing.Point(10, 36)
        Me.txtBxWarn21.Name = "txtBxWarn21"
        Me.txtBxWarn21.Size = New System.Drawing.Size(53, HMIProcAirR1in)
        Me.txtBxWarn21.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(301, 419)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(546, 22)
        Me.ProgressBar1.TabIndex = 12
        Me.ProgressBar1.Visible = False
        '
        'txtBxResUserStat
        '
        Me.txtBxResUserStat.Enabled = False
        Me.txtBxResUserStat.Location = New System.Drawing.Point(508, 447)
        Me.txtBxResUserStat.Name = "txtBxResUserStat"
        Me.txtBxResUserStat.Size = New System.Drawing.Size(100, HMIProcAirR1in)
        Me.txtBxResUserStat.TabIndex = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel1)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 276)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(337, 137)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Fehler/Warnungen"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(331, 118)
        Me.Panel1.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1;01;Fremdlicht", "2;02;Keine Flamme Sicherheitszeit 1", "3;03;Flammenausfall Flammenstabilisierungszeit 1", "4;04;Keine Flamme Sicherheitszeit 1", "5;05;Flammenausfall Flammenstabilisierungszeit 1", "6;06;Flammenausfall Sicherheitszeit 2", "7;07;Flammenausfall Flammenstabilisierungszeit 2", "8;08;Flammenausfall im Betrieb", "10;10;Zu häufig fernentriegelt", "11;11;Zu viele Wiederanläufe", "12;12;Zu viele Wiederanläufe Brenner 2", "20;20;Ausgang Reglerfreigabe (Kl. 56)", "21;21;Gleichzeitige Ansteuerung (Kl. 51, 52)", "22;22;Verdrahtung Stellantrieb (Kl. 52-55)", "23;23;Rückmeldung Stellantrieb (Kl. 52)", "24;24;Busregelung Max/Min gleichzeitig", "30;30;NFS-Parameter inkonsistent", "31;31;FS-Parameter inkonsistent", "32;32;Netzspannung", "33;33;Fehlerhafte Parametrierung", "34;34;Ansteuerung Luftventil defekt", "35;35;Busmodul inkompatibel", "36;36;Leistungsmodul defekt", "37;37;Funktionskontrolle Schütze (Kl. 68)", "38;38;Gebläse nicht betriebsbereit ", "39;39;Sicherung defekt", "40;40;Leckage Eingangsventil(e)", "41;41;Leckage Ausgangsventil(e)", "42;42;Leckage Brennerventil(e)", "44;44;Verdrahtung Druckwächter/Gasventile", "45;45;Verdrahtung Gasventile", "50;50;Freigabe/Not-Halt", "51;51;Sicherung defekt", "52;52;Permanente Fernentriegelung", "53;53;Taktzyklus zu kurz", "54;54;Wartet auf Zündstellung (LDS)", "56;56;Verdrahtung Mehrflammenüberwachung", "57;57;Menox ohne HT-Signal", "60;60;Übertemperatur STB", "62;62;Leitungsbruch Thermoelement 1", "63;63;Leitungsbruch Thermoelement 2", "64;64;Kurzschluss Thermoelement 1", "65;65;Kurzschluss Thermoelement 2", "66;66;Grenzwert Temperaturdifferenz", "67;67;Ofentemp. außerhalb Messbereich", "70;70;Betriebsmeldung Brennersteuerungen ", "72;72;Brennersteuerungen nicht bereit", "80;80;Interner Fehler", "81;81;Interner Fehler", "82;82;Interner Fehler", "83;83;Interner Fehler", "84;84;Interner Fehler", "85;85;Interner Fehler", "86;86;Interner Fehler", "87;87;Interner Fehler", "88;88;Interner Fehler", "89;89;Interner Fehler", "90;90;Interner Fehler", "91;91;Interner Fehler", "92;92;Interner Fehler", "93;93;Interner Fehler", "94;94;Interner Fehler", "95;95;Interner Fehler", "96;96;Interner Fehler", "97;97;Interner Fehler", "98;98;Interner Fehler", "99;99;Interner Fehler", "100;100;Interner Fehler", "101;101;Interner Fehler", "102;Ac;Min. Leistung wird nicht erreicht", "103;Ao;Max. Leistung wird nicht erreicht", "104;Ai;Zündleistung wird nicht erreicht", "105;Ao;Mittlere Leistung wird nicht erreicht", "106;04;Flammenausfall im Betrieb Brenner 1", "107;01;Fremdlicht Brenner 1", "110;08;Flammenausfall im Betrieb Brenner 2", "111;05;Fremdlicht Brenner 2", "113;c1;POC-Ventil offen", "118;c8;POC-Ventil geschlossen", "120;d0;Ruhestellung Luftüberwachung", "121;d1;Luftmangel", "122;d2;Luftmangel", "123;d3;Luftmangel", "124;d4;Luftmangel", "125;d5;Luftmangel", "126;d6;Luftmangel", "127;d7;Luftmangel", "128;d8;Luftmangel", "129;d9;Luftmangel", "130;o0;Gasüberdruck", "131;o1;Gasüberdruck", "132;o2;Gasüberdruck", "133;o3;Gasüberdruck", "134;o4;Gasüberdruck", "135;o5;Gasüberdruck", "136;o6;Gasüberdruck", "137;o7;Gasüberdruck", "138;o8;Gasüberdruck", "139;o9;Gasüberdruck", "140;u0;Gasmangel", "141;u1;Gasmangel", "142;u2;Gasmangel", "143;u3;Gasmangel", "144;u4;Gasmangel", "145;u5;Gasmangel", "146;u6;Gasmangel", "147;u7;Gasmangel", "148;u8;Gasmangel", "149;u9;Gasmangel", "150;n0;Wartet auf Verbindung", "151;n1;Ungültige Adresse", "152;n2;Ungültige Konfiguration", "153;n3;Ungültiger Netzwerkname", "154;n4;Controller in STOP", "155;n5;Neustart Busmodul", "171;F1;Fremdlicht Brenner 1 (MFC)", "172;F2;Keine Flamme Sicherheitszeit 1 (MFC)", "173;F3;Flammenausfall Flammenstabilisierungszeit 1 (MFC)", "174;F4;Flammenausfall Betrieb Brenner 1 (MFC)", "181;A1;Fremdlicht Brenner 1", "182;A2;Keine Flamme Sicherheitszeit 1", "183;A3;Flammenausfall Flammenstabilisierungszeit 1", "184;A4;Flammenausfall im Betrieb Brenner 1", "185;A5;Fremdlicht Brenner 2", "186;A6;Flammenausfall Sicherheitszeit 2", "187;A7;Flammenausfall Flammenstabilisierungszeit 2", "188;A8;Flammenausfall Betrieb Brenner 2", "200;H0;Fehler Kontaktrücklesen UA SK", "201;H1;Fehler Kontaktrücklesen UA Ventile", "202;H2;Fehler Kontaktrücklesen Ausgang SK", "210;51;Sicherheitskette unterbrochen", "211;11;Zu viele Wiederanläufe Brenner 1", "212;__;Zu häufige Startanforderung", "214;__;Fehler bei AMR Auswertung", "215;__;Fehler Verstärkertest ", "216;OT;Übertemperatur", "217;UV;UV-Sensor defekt", "218;1;Innentemperatur größer 90°C", "219;4;Drift größer 5°" & Global.Microsoft.VisualBasic.ChrW(160), "220;5;Interne Störung", "221;7;Drift größer 10°", "222;8;Referenzschalter öffnet nicht", "223;9;Referenzschalter schließt nicht", "224;10;Analogeingang IN < 4 mA", "225;11;Nullabgleich: Referenzschalter schließt nicht", "226;12;Nullabgleich: Referenzschalter öffnet nicht", "227;13;Nullabgleich: Referenzschalter öffnet zu früh (BVHS)", "228;14;Nullabgleich: Referenzschalter Schalter öffnet zu spät (BVHS)", "229;15;Fehler interne Spannung", "230;bc;Parameter-Chip-Card (PCC)", "231;bE;Kommunikation mit Busmodul ", "232;dP;Luftströmung Vorspülung", "233;FF;Flamme-FLOX", "234;PB;Busfehler", "235;tc;Dichtheitskontrolle", "236;__;Kontakttest fehlerhaft", "237;21;Anzahl Zyklen AUF/ZU größer Limit", "238;22;Anzahl Richtungsänderung größer Limit", "239;23;Anzahl Schaltungen Relaisausgang RO1 oder RO2 größer Limit", "240;__;Leckage Ventil V1, V2 ungeprueft", "241;__;Leckage Ventil V2, V1 ungeprueft", "242;__;Leckage Ventil V1, V2 dicht", "243;__;Leckage Ventil V2, V1 dicht", "244;32;Speicherfehler: Benutzer-Kalibration", "245;31;Speicherfehler: Werksparameter", "246;30;Speicherfehler bei einstellbaren Parametern"})
        Me.ComboBox1.Location = New System.Drawing.Point(93, 28)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(216, HMIProcAirR2in)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(151, 419)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Rücksetzen"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(10, 419)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Auslesen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Klemmen
        '
        Me.Klemmen.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Klemmen.HeaderText = "Klemmen"
        Me.Klemmen.MinimumWidth = 6
        Me.Klemmen.Name = "Klemmen"
        Me.Klemmen.ReadOnly = True
        '
        'SafetyLink
        '
        Me.SafetyLink.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SafetyLink.HeaderText = "SafetyLink"
        Me.SafetyLink.MinimumWidth = 6
        Me.SafetyLink.Name = "SafetyLink"
        Me.SafetyLink.ReadOnly = True
        '
        'NFSBus
        '
        Me.NFSBus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NFSBus.HeaderText = "NFS-Bus"
        Me.NFSBus.MinimumWidth = 6
        Me.NFSBus.Name = "NFSBus"
        Me.NFSBus.ReadOnly = True
        '
        'Funktion
        '
        Me.Funktion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Funktion.HeaderText = "Funktion"
        Me.Funktion.MinimumWidth = 6
        Me.Funktion.Name = "Funktion"
        Me.Funktion.ReadOnly = True
        '
        'NFSBusOut
        '
        Me.NFSBusOut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NFSBusOut.HeaderText = "NFS-Bus"
        Me.NFSBusOut.MinimumWidth = 6
        Me.NFSBusOut.Name = "NFSBusOut"
        Me.NFSBusOut.ReadOnly = True
        '
        'SafetyLinkOut
        '
        Me.SafetyLinkOut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SafetyLinkOut.HeaderText = "SafetyLink"
        Me.SafetyLinkOut.MinimumWidth = 6
        Me.SafetyLinkOut.Name = "SafetyLinkOut"
        Me.SafetyLinkOut.ReadOnly = True
        '
        'KlemmenOut
        '
        Me.KlemmenOut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.KlemmenOut.HeaderText = "Klemmen"
        Me.KlemmenOut.MinimumWidth = 6
        Me.KlemmenOut.Name = "KlemmenOut"
        Me.KlemmenOut.ReadOnly = True
        '
        'TimerWSAccess
        '
        Me.TimerWSAccess.Interval = 5000
        '
        'grpBxPrStatus2
        '
        Me.grpBxPrStatus2.BackColor = System.Drawing.Color.White
        Me.grpBxPrStatus2.BorderColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus2.Controls.Add(Me.pctBxMain)
        Me.grpBxPrStatus2.Controls.Add(Me.lblPrFlame2)
        Me.grpBxPrStatus2.Controls.Add(Me.lblPrFlame1)
        Me.grpBxPrStatus2.Controls.Add(Me.txtBxPrTemp)
        Me.grpBxPrStatus2.Controls.Add(Me.lblPrTemp)
        Me.grpBxPrStatus2.Controls.Add(Me.txtBxPrMainVoltage)
        Me.grpBxPrStatus2.Controls.Add(Me.lblPrMainVoltage)
        Me.grpBxPrStatus2.Controls.Add(Me.TxtBxRestlaufzeit)
        Me.grpBxPrStatus2.Controls.Add(Me.LblRestlaufzeit)
        Me.grpBxPrStatus2.Controls.Add(Me.TxtBxFlammenstrom2)
        Me.grpBxPrStatus2.Controls.Add(Me.TxtBxFlammenstrom)
        Me.grpBxPrStatus2.ForeColor = System.Drawing.SystemColors.Control
        Me.grpBxPrStatus2.Location = New System.Drawing.Point(6, 127)
        Me.grpBxPrStatus2.Name = "grpBxPrStatus2"
        Me.grpBxPrStatus2.Size = New System.Drawing.Size(318, 169)
        Me.grpBxPrStatus2.TabIndex = 76
        Me.grpBxPrStatus2.TabStop = False
        Me.grpBxPrStatus2.Text = "Status"
        '
        'pctBxMain
        '
        Me.pctBxMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctBxMain.Location = New System.Drawing.Point(149, 14)
        Me.pctBxMain.Name = "pctBxMain"
        Me.pctBxMain.Size = New System.Drawing.Size(353, 109)
        Me.pctBxMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctBxMain.TabIndex = 0
        Me.pctBxMain.TabStop = False
        Me.pctBxMain.Visible = False
        '
        'lblPrFlame2
        '
        Me.lblPrFlame2.AutoSize = True
        Me.lblPrFlame2.ForeColor = System.Drawing.Color.Black
        Me.lblPrFlame2.Location = New System.Drawing.Point(101, 126)
        Me.lblPrFlame2.Name = "lblPrFlame2"
        Me.lblPrFlame2.Size = New System.Drawing.Size(142, 13)
        Me.lblPrFlame2.TabIndex = 75
        Me.lblPrFlame2.Text = "[µA] Flammenstrom Brenner2"
        '
        'lblPrFlame1
        '
        Me.lblPrFlame1.AutoSize = True
        Me.lblPrFlame1.ForeColor = System.Drawing.Color.Black
        Me.lblPrFlame1.Location = New System.Drawing.Point(101, 100)
        Me.lblPrFlame1.Name = "lblPrFlame1"
        Me.lblPrFlame1.Size = New System.Drawing.Size(142, 13)
        Me.lblPrFlame1.TabIndex = 74
        Me.lblPrFlame1.Text = "[µA] Flammenstrom Brenner1"
        '
        'txtBxPrTemp
        '
        Me.txtBxPrTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtBxPrTemp.Location = New System.Drawing.Point(6, 44)
        Me.txtBxPrTemp.Name = "txtBxPrTemp"
        Me.txtBxPrTemp.ReadOnly = True
        Me.txtBxPrTemp.Size = New System.Drawing.Size(86, HMIProcAirR1in)
        Me.txtBxPrTemp.TabIndex = 72
        Me.txtBxPrTemp.TabStop = False
        '
        'lblPrTemp
        '
        Me.lblPrTemp.AutoSize = True
        Me.lblPrTemp.ForeColor = System.Drawing.Color.Black
        Me.lblPrTemp.Location = New System.Drawing.Point(101, 47)
        Me.lblPrTemp.Name = "lblPrTemp"
        Me.lblPrTemp.Size = New System.Drawing.Size(67, 13)
        Me.lblPrTemp.TabIndex = 73
        Me.lblPrTemp.Text = "] Temperatur"
    End Sub
End Class
