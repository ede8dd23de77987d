' Reads parameter values from the device and programs them back through the SerCom command layer,
' for two tab pages. The first page maps checkboxes to the eight UpDown controls, and the second
' maps "azm"-prefixed checkboxes to entries of sxDat. Each read or program click first polls
' command 106 until bit &H20 is set. It then walks the page's checkboxes in the order
' FindControlRecursive finds them, selects a parameter by sending the checkbox Tag with command 1
' and moves its value with command 2, while Verzoegerung pauses between steps. Programming writes
' every checked parameter and then reads each one back to verify it. RdWrtwork locks the command
' buttons during a transfer, and ErrDisplay hides the progress bar, which the handlers test
' afterwards so an error message stays in the status label.
Partial Public Class frmProgTools
    Inherits System.Windows.Forms.Form


    ' -----------------------------------------------------------------
    '  READ SNIFFER DATA for the current TabPage from sniffer
    ' -----------------------------------------------------------------

    Private Sub cmdRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRead.Click
        ' DatWert carries each byte over the bus: first the status from command 106, then each
        ' parameter number taken from a Tag, then the value read back for it.
        Dim DatWert As Byte
        Dim Flag0 As Boolean
        Dim List1 As New List(Of Control)
        ' wartmeld first records whether the status wait ever had to repeat; the AZM branch later
        ' reuses it as the parameter number that indexes sxDat.
        Dim wartmeld As Integer = 0

        ' Value 0 goes out with command 0 before the status is polled.
        SerCom.SXwriteCMD(sxBus, 0, 0, zC, Flag0)


        '#######################################################
        While (True)
            ' When SpgEin is True the handler leaves at once, without any transfer.
            If SpgEin = True Then Exit Sub
            Flag0 = True
            ' Flag0 is preset to True before the read, and a False afterwards is treated as
            ' failure; that same result is copied into IstVerbunden.
            SerCom.SXreadCMD(sxBus, 106, DatWert, zC, Flag0)
            IstVerbunden = Flag0
            ' Only bit 5 decides: a status of &H25 masks to &H20 and ends the wait, while &H1F
            ' masks to 0 and keeps polling every 300 ms with the status text refreshed and events
            ' pumped.
            If ((DatWert And &H20) = 0) Then
                ' Warteanzeige einschalten
                If wartmeld = 0 Then
                    ' The beep sounds once per click, on the first poll that finds the bit clear,
                    ' because wartmeld is then set to 1.
                    System.Media.SystemSounds.Beep.Play()
                    wartmeld = 1
                End If
                ToolStripStatusLabel2.Text = My.Resources.String7
                Application.DoEvents()
                Verzoegerung(300)
            Else
                Exit While
            End If
        End While
        ' If the bit was clear even once, the handler only shows String8 and returns without
        ' reading, so a new click is needed once the device is ready.
        If wartmeld = 1 Then
            ToolStripStatusLabel2.Text = My.Resources.String8
            Exit Sub
        End If
        '###########################################################
        ToolStripStatusLabel2.Width = 200 'Schmal wegen ProgressBar

        Select Case TabControl1.SelectedIndex

            Case 0      ' SD8

                ' periode counts every checkbox found, visible or not, so Maximum must be at least
                ' the number of checkboxes on TabPage1, or setting ProgBar.Value throws.
                ProgBar.Maximum = 9
                Dim periode As Integer = 0
                ProgBar.Visible = True
                ToolStripStatusLabel2.Text = My.Resources.String9 & My.Resources.String10
                RdWrtwork(True)             ' Write/Read Process is running

                ' Visible boxes each cost one parameter read; hidden ones only advance the bar.
                For Each cbx As CheckBox In FindControlRecursive(List1, TabPage1, GetType(CheckBox))
                    periode = periode + 1
                    ProgBar.Value = periode
                    If cbx.Visible = True Then
                        ' The Tag converts implicitly to a Byte and is sent with command 1 as the
                        ' parameter number, so a Tag of 3 selects parameter 3.
                        DatWert = cbx.Tag
                        SerCom.SXwriteCMD(sxBus, 1, DatWert, zC, Flag0)
                        If Flag0 = False Then
                            ErrDisplay("SD8cmdRw1" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        Flag0 = True
                        ' Command 2 then returns the value of the parameter just selected; the 500
                        ' ms pauses on both sides keep the two bus steps apart.
                        SerCom.SXreadCMD(sxBus, 2, DatWert, zC, Flag0)
                        If Flag0 = False Then
                            ErrDisplay("SD8cmdRr2" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        ' The last character of the checkbox name picks the UpDown, so a name
                        ' ending in 5 fills UpDown5; Val returns 0 for a non-digit, so such a name
                        ' lands in UpDown0.
                        Select Case Val(VBRight(cbx.Name, 1))
                            Case 0
                                Try
                                    ' A value outside the control's Minimum to Maximum range makes
                                    ' the assignment throw, and the catch shows Maximum instead:
                                    ' 200 read into a control with Maximum 100 shows 100.
                                    UpDown0.Value = DatWert
                                Catch ex As Exception
                                    UpDown0.Value = UpDown0.Maximum
                                End Try
                            Case 1
                                Try
                                    UpDown1.Value = DatWert
                                Catch ex As Exception
                                    UpDown1.Value = UpDown1.Maximum
                                End Try
                            Case 2
                                UpDown2.Value = DatWert
                            Case 3
                                UpDown3.Value = DatWert
                            Case 4
                                UpDown4.Value = DatWert
                            Case 5
                                UpDown5.Value = DatWert
                            Case 6
                                UpDown6.Value = DatWert
                            Case 7
                                UpDown7.Value = DatWert
                        End Select
                    End If
                Next
                ' Runs after a finished loop and after an Exit For alike, so the buttons come back
                ' in both cases.
                RdWrtwork(False)            'Write/Read Process is ready
                ' ErrDisplay hides the progress bar, so an error it shows is not overwritten here.
                If ProgBar.Visible Then ToolStripStatusLabel2.Text = My.Resources.String11
                ProgBar.Visible = False
                ' Restores the width that was narrowed to 200 to make room for the progress bar.
                ToolStripStatusLabel2.Width = 300

            Case 1      '  AZM

                ' Parameter 4 is read first and stored in sxDat(4) before azmGUIpreset and azmGUI
                ' run, so both see the fresh value; a failure here returns before RdWrtwork has
                ' locked anything.
                SerCom.SXwriteCMD(sxBus, 1, 4, zC, Flag0)
                If Flag0 = False Then
                    ErrDisplay("AZMcmdRw1ps4")
                    Exit Sub
                End If
                Verzoegerung(500)
                Flag0 = True
                SerCom.SXreadCMD(sxBus, 2, DatWert, zC, Flag0)
                If Flag0 = False Then
                    ErrDisplay("AZMcmdRr2ps4")
                    Exit Sub
                End If
                Verzoegerung(500)
                sxDat(4) = DatWert
                azmGUIpreset()      ' Nach oben seitliche Taste, GUI anders 
                azmGUI()            ' Show current Pars to GUI

                ' The same bound rule applies: 23 must cover every checkbox on TabPage2, including
                ' those without the azm prefix, since each one advances periode.
                ProgBar.Maximum = 23
                Dim periode As Integer = 0
                ProgBar.Visible = True
                ToolStripStatusLabel2.Text = My.Resources.String9 & My.Resources.String10
                RdWrtwork(True)             ' Write/Read Process is running

                For Each cbx As CheckBox In FindControlRecursive(List1, TabPage2, GetType(CheckBox))
                    periode = periode + 1
                    ProgBar.Value = periode
                    ' Only visible boxes whose names begin with "azm" are read.
                    If (cbx.Visible = True And VBLeft(cbx.Name, 3) = "azm") Then
                        DatWert = cbx.Tag
                        ' wartmeld keeps the Tag so that the reply is stored under its own
                        ' parameter number; Tag 7 puts the reply in sxDat(7).
                        wartmeld = cbx.Tag
                        SerCom.SXwriteCMD(sxBus, 1, DatWert, zC, Flag0)
                        If Flag0 = False Then
                            ErrDisplay("AZMcmdRw1" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(400)
                        Flag0 = True
                        SerCom.SXreadCMD(sxBus, 2, DatWert, zC, Flag0)
                        If Flag0 = False Then
                            ErrDisplay("AZMcmdRr2" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(400)

                        ' This reply replaces the sxDat entry, and cmdProg_Click later sends these
                        ' entries back with only entry 4 adjusted.
                        sxDat(wartmeld) = DatWert

                    End If
                Next
                RdWrtwork(False)            'Write/Read Process is ready
                ' ErrDisplay hides the progress bar, so an error it shows is not overwritten here.
                If ProgBar.Visible Then ToolStripStatusLabel2.Text = My.Resources.String11
                ProgBar.Visible = False
                ToolStripStatusLabel2.Width = 300

                ' Runs after the loop even when a step failed, working with whatever sxDat holds
                ' at that point.
                azmDataSet()        'Ausgewählte Werte nach oben KON
        End Select
    End Sub

    ' -----------------------------------------------------------------
    '  PROG GOES TO SNIFFER for the selected TabPage 
    ' -----------------------------------------------------------------

    Private Sub cmdProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProg.Click
        Dim DatWert As Byte
        Dim Flag0 As Boolean
        Dim wartmeld As Integer
        Dim List1 As New List(Of Control)

        ' As in the read handler, command 0 with value 0 goes out first, here even before the
        ' selection check.
        SerCom.SXwriteCMD(sxBus, 0, 0, zC, Flag0)
        ' Flag0 serves as a "checked box found" marker until the status poll reuses it for bus
        ' results.
        Flag0 = False
        Select Case TabControl1.SelectedIndex
            Case 0      ' SD8
                ' The scan stops at the first visible checked box, but FindControlRecursive has
                ' already filled List1 completely, and the program loops below reuse that list.
                For Each cbx As CheckBox In FindControlRecursive(List1, TabPage1, GetType(CheckBox))
                    If cbx.Visible = True Then
                        If cbx.Checked = True Then
                            Flag0 = True
                            Exit For
                        End If
                    End If
                Next
            Case 1      ' AZM
                For Each cbx As CheckBox In FindControlRecursive(List1, TabPage2, GetType(CheckBox))
                    If (cbx.Visible = True And VBLeft(cbx.Name, 3) = "azm") Then
                        If cbx.Checked = True Then
                            Flag0 = True
                            Exit For
                        End If
                    End If
                Next
        End Select
        ' With nothing selected the handler beeps and returns before any status polling.
        If Flag0 = False Then
            ToolStripStatusLabel2.Text = My.Resources.String12
            System.Media.SystemSounds.Beep.Play()
            Exit Sub
        End If

        '#######################################################
        wartmeld = 0
        While (True)
            ' This status wait works like the one in cmdRead_Click, including the early return
            ' after any wait.
            If SpgEin = True Then Exit Sub
            Flag0 = True
            SerCom.SXreadCMD(sxBus, 106, DatWert, zC, Flag0)
            IstVerbunden = Flag0
            If ((DatWert And &H20) = 0) Then
                ' Warteanzeige einschalten
                If wartmeld = 0 Then
                    System.Media.SystemSounds.Beep.Play()
                    wartmeld = 1
                End If
                ToolStripStatusLabel2.Text = My.Resources.String7
                Application.DoEvents()
                Verzoegerung(300)
            Else
                Exit While
            End If
        End While
        If wartmeld = 1 Then
            ToolStripStatusLabel2.Text = My.Resources.String8
            Exit Sub
        End If
        '###########################################################
        ToolStripStatusLabel2.Width = 200 'Schmal wegen ProgressBar

        ' The branch is chosen again from SelectedIndex and iterates the List1 filled above, so
        ' both Select blocks must map each index to the same tab page.
        Select Case TabControl1.SelectedIndex

            Case 0      ' SD8

                ProgBar.Maximum = 9
                Dim periode As Integer = 0
                ProgBar.Visible = True
                ToolStripStatusLabel2.Text = My.Resources.String9 & My.Resources.String13
                RdWrtwork(True)             'Write/Read Process is running

                ' List1 holds only CheckBox objects because FindControlRecursive matches the exact
                ' type, so the cast in this loop holds.
                For Each cbx As CheckBox In List1
                    periode = periode + 1
                    ProgBar.Value = periode
                    If (cbx.Visible = True And cbx.Checked = True) Then
                        ' Each checked visible box costs two writes: its Tag with command 1, then
                        ' the UpDown value with command 2.
                        DatWert = cbx.Tag
                        SerCom.SXwriteCMD(sxBus, 1, DatWert, zC, Flag0)     ' WAVE  => High-Spannung-Out=AUTO
                        If Flag0 = False Then
                            ErrDisplay("SD8cmdWw1" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        ' The last name character picks the source UpDown, as in the read handler;
                        ' its Decimal value converts to a Byte, so it must lie in 0 to 255 or the
                        ' conversion throws.
                        Select Case Val(VBRight(cbx.Name, 1))
                            Case 0
                                DatWert = UpDown0.Value
                            Case 1
                                DatWert = UpDown1.Value
                            Case 2
                                DatWert = UpDown2.Value
                            Case 3
                                DatWert = UpDown3.Value
                            Case 4
                                DatWert = UpDown4.Value
                            Case 5
                                DatWert = UpDown5.Value
                            Case 6
                                DatWert = UpDown6.Value
                            Case 7
                                DatWert = UpDown7.Value
                        End Select
                        ' A failure stops the loop; earlier parameters stay written and later ones
                        ' are not sent.
                        SerCom.SXwriteCMD(sxBus, 2, DatWert, zC, Flag0)
                        If Flag0 = False Then
                            ErrDisplay("SD8cmdWw2" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                    End If
                Next

                ' periode restarts so that the bar runs from the start again for the verify pass.
                periode = 0
                ToolStripStatusLabel2.Text = My.Resources.String9 & My.Resources.String14       'Write Verify Data (Controll component output) TXT  
                ' In the verify pass each checked parameter is selected again and read back, and
                ' the first mismatch stops the loop with a code naming that UpDown.
                For Each cbx As CheckBox In List1
                    periode = periode + 1
                    ProgBar.Value = periode
                    If (cbx.Visible = True And cbx.Checked = True) Then
                        DatWert = cbx.Tag
                        SerCom.SXwriteCMD(sxBus, 1, DatWert, zC, Flag0)     ' WAVE  => High-Spannung-Out=AUTO
                        If Flag0 = False Then
                            ErrDisplay("SD8cmdWVFw1" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        Flag0 = True
                        SerCom.SXreadCMD(sxBus, 2, DatWert, zC, Flag0)      ' WAVE <= High-Spannung-Wert
                        If Flag0 = False Then
                            ErrDisplay("SD8cmdWVFr2" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        Select Case Val(VBRight(cbx.Name, 1))
                            Case 0
                                ' UpDown0 at 40 with a reply of 40 passes; a reply of 41 reports
                                ' SD8verifyU0.
                                If Not UpDown0.Value = DatWert Then
                                    ErrDisplay("SD8verifyU0")
                                    Exit For
                                End If
                            Case 1
                                If Not UpDown1.Value = DatWert Then
                                    ErrDisplay("SD8verifyU1")
                                    Exit For
                                End If
                            Case 2
                                If Not UpDown2.Value = DatWert Then
                                    ErrDisplay("SD8verifyU2")
                                    Exit For
                                End If
                            Case 3
                                If Not UpDown3.Value = DatWert Then
                                    ErrDisplay("SD8verifyU3")
                                    Exit For
                                End If
                            Case 4
                                If Not UpDown4.Value = DatWert Then
                                    ErrDisplay("SD8verifyU4")
                                    Exit For
                                End If
                            Case 5
                                If Not UpDown5.Value = DatWert Then
                                    ErrDisplay("SD8verifyU5")
                                    Exit For
                                End If
                            Case 6
                                If Not UpDown6.Value = DatWert Then
                                    ErrDisplay("SD8verifyU6")
                                    Exit For
                                End If
                            Case 7
                                If Not UpDown7.Value = DatWert Then
                                    ErrDisplay("SD8verifyU7")
                                    Exit For
                                End If
                        End Select
                    End If
                Next
                RdWrtwork(False)            ' Write/Read Process is ready
                ' ErrDisplay hides the progress bar, so an error it shows is not overwritten here.
                If ProgBar.Visible Then ToolStripStatusLabel2.Text = My.Resources.String15
                ProgBar.Visible = False
                ToolStripStatusLabel2.Width = 300

            Case 1      ' AZM
                ProgBar.Maximum = 23
                Dim periode As Integer = 0
                ProgBar.Visible = True
                ToolStripStatusLabel2.Text = My.Resources.String9 & My.Resources.String13
                RdWrtwork(True)             'Write/Read Process is running

                For Each cbx As CheckBox In List1
                    periode = periode + 1
                    ProgBar.Value = periode
                    ' Sending needs all three conditions: visible, checked and an "azm" name
                    ' prefix.
                    If (cbx.Visible = True And cbx.Checked = True And VBLeft(cbx.Name, 3) = "azm") Then
                        DatWert = cbx.Tag
                        wartmeld = cbx.Tag
                        ' For parameter 4 the option buttons rewrite bits 0 and 2 of sxDat(4) and
                        ' keep the other bits: starting from &H0A, azmOpt10 gives &H0A, azmOpt11
                        ' gives &H0F and azmOpt12 gives &H0B. Several checked options apply in
                        ' that order.
                        If wartmeld = 4 Then
                            If azmOpt10.Checked = True Then sxDat(4) = sxDat(4) And &HFA
                            If azmOpt11.Checked = True Then sxDat(4) = sxDat(4) Or &H5
                            If azmOpt12.Checked = True Then
                                sxDat(4) = sxDat(4) And &HFB
                                sxDat(4) = sxDat(4) Or &H1
                            End If
                        End If

                        SerCom.SXwriteCMD(sxBus, 1, DatWert, zC, Flag0)     ' SUB => High-Spannung-Out=AUTO
                        If Flag0 = False Then
                            ErrDisplay("AZMcmdWw1" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        ' The byte sent comes from sxDat, not from any control, so sxDat must
                        ' already hold every value to write.
                        DatWert = sxDat(wartmeld)

                        SerCom.SXwriteCMD(sxBus, 2, DatWert, zC, Flag0)
                        If Flag0 = False Then
                            ErrDisplay("AZMcmdWw2" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                    End If
                Next

                periode = 0
                ToolStripStatusLabel2.Text = My.Resources.String9 & My.Resources.String14       'Write Verify Data (Controll component output) TXT 
                '==============================================================================================
                SerCom.SXwriteCMD(sxBus, 1, 0, zC, Flag0) '' STOP if you swith the screen to ON and sensor in sniffer 
                If Flag0 = False Then
                    ErrDisplay("cmdDmyRstw1")
                    RdWrtwork(False)
                    Exit Sub
                End If
                Verzoegerung(500)
                SerCom.SXreadCMD(sxBus, 2, DatWert, zC, Flag0)
                If Flag0 = False Then ErrDisplay("cmdDmyRstr2")
                Verzoegerung(500)
                '==============================================================================================
                For Each cbx As CheckBox In List1
                    periode = periode + 1
                    ProgBar.Value = periode
                    If (cbx.Visible = True And cbx.Checked = True And VBLeft(cbx.Name, 3) = "azm") Then
                        DatWert = cbx.Tag
                        wartmeld = cbx.Tag
                        SerCom.SXwriteCMD(sxBus, 1, DatWert, zC, Flag0)     ' WAVE  => High-Spannung-Out=AUTO
                        If Flag0 = False Then
                            ErrDisplay("AZMcmdWVFw1" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        Flag0 = True
                        SerCom.SXreadCMD(sxBus, 2, DatWert, zC, Flag0)      ' WAVE <= High-Spannung-Wert
                        If Flag0 = False Then
                            ErrDisplay("AZMcmdWVFr2" & Str(DatWert))
                            Exit For
                        End If
                        Verzoegerung(500)
                        ' Each reply is compared with sxDat at the Tag index: with sxDat(4) at
                        ' &H0B, a reply of &H0B passes, and anything else reports AZMverifyPAR
                        ' followed by 4.
                        If Not sxDat(wartmeld) = DatWert Then
                            ErrDisplay("AZMverifyPAR" & Str(wartmeld))
                            Exit For
                        End If

                    End If
                Next
                RdWrtwork(False)            ' Write/Read Process is ready
                ' ErrDisplay hides the progress bar, so an error it shows is not overwritten here.
                If ProgBar.Visible Then ToolStripStatusLabel2.Text = My.Resources.String15
                ProgBar.Visible = False
                ToolStripStatusLabel2.Width = 300
        End Select
    End Sub

    ' -----------------------------------------------------------------
    '  RESET SNIFFER after a PROG or ERROR to starting POINT    (10, parameters, 4, Tx and Rx)
    ' -----------------------------------------------------------------

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim Flag0 As Boolean
        Select Case TabControl1.SelectedIndex
            Case 0      ' SD8
                ' Both writes set Flag0, so only the result of the second write is tested.
                SerCom.SXwriteCMD(sxBus, 0, 0, zC, Flag0)
                SerCom.SXwriteCMD(sxBus, 1, 0, zC, Flag0)
                If Flag0 = False Then
                    ErrDisplay("cmdResetw1")
                    Exit Sub
                End If
                Verzoegerung(500)
                ' After command 1 has carried 0, &HFF is written with command 2; RdWrtwork is not
                ' called here, so the buttons stay enabled throughout.
                SerCom.SXwriteCMD(sxBus, 2, &HFF, zC, Flag0)
                If Flag0 = False Then
                    ErrDisplay("cmdResetw2")
                    Exit Sub
                End If

            ' The AZM tab has no reset steps, so a click on it does nothing.
            Case 1      ' AZM
        End Select

    End Sub
    '#########################################################################
    '  CLOSE Program
    '#########################################################################

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()

        ' Close always runs. A refused close leaves the form shown; otherwise, unless CancelEnde is
        ' set, End then stops the whole process at once.
        If CancelEnde = True Or Visible Then
        Else
            End 'Spannung immer aufbehalten
        End If
    End Sub

    '###################################
    '           ROUTINEN 
    '###################################

    ' -----------------------------------------------------------------------------------------------
    ' RdWrtwork Prog
    '                               TF=True     START of the Sub
    '                               TF=False    END of the SUB
    ' -----------------------------------------------------------------------------------------------

    Private Sub RdWrtwork(ByVal TF As Boolean)
        ' While TF is True, the five command buttons are disabled. Verzoegerung pumps events, so a
        ' click during a transfer would otherwise start a second transfer inside the first.
        RdWrtActive = TF
        cmdSetAll.Enabled = Not TF
        cmdResetAll.Enabled = Not TF
        cmdRead.Enabled = Not TF
        cmdProg.Enabled = Not TF
        cmdReset.Enabled = Not TF
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' VERZOEGERUNG für die SerialPort-Befehle
    ' -----------------------------------------------------------------------------------------------

    Private Sub Verzoegerung(ByVal msec As Integer)
        ' Timer1 raises Tick through the message loop, so the DoEvents in the loop below is what
        ' lets Timer1_Tick run and clear wait; Interval must be at least 1.
        Timer1.Interval = msec
        Timer1.Start()
        wait = True
        ' The loop spins until wait is False, and other event handlers, clicks included, can run
        ' inside this call.
        While (wait = True)
            Application.DoEvents()  '#Wichtig für Abort-Button
        End While
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer first makes each Verzoegerung call end after a single tick.
        Timer1.Stop()
        wait = False
    End Sub

    ' Displays ERROR
    Private Sub ErrDisplay(ByVal ErrTxt As String)
        ' The handlers check the hidden bar before writing their success text; the width returns
        ' to 300 because the bar no longer shares the strip.
        ProgBar.Visible = False
        ToolStripStatusLabel2.Width = 300
        ' The code text follows resource String16; Str adds a leading space to positive numbers,
        ' so a failed selection of parameter 3 reads "SD8cmdRw1 3".
        ToolStripStatusLabel2.Text = My.Resources.String16 & ErrTxt
        System.Media.SystemSounds.Hand.Play()
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' All SD8 checkBox  FALSE or TRUE
    ' -----------------------------------------------------------------------------------------------
    Private Sub SetAllSD(ByRef TF As Boolean)
        Dim List1 As New List(Of Control)
        Dim TF1 As Boolean

        For Each cbx As CheckBox In FindControlRecursive(List1, TabPage1, GetType(CheckBox))
            TF1 = False
            ' Invisible boxes always end up unchecked, even when TF is True, so hidden parameters
            ' are never selected for programming.
            If (cbx.Visible = True And TF = True) Then TF1 = True
            cbx.Checked = TF1
        Next
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' All AZM checkBox  FALSE or TRUE
    ' -----------------------------------------------------------------------------------------------
    Private Sub SetAllAZM(ByRef TF As Boolean)
        Dim List1 As New List(Of Control)
        Dim TF1 As Boolean

        For Each cbx As CheckBox In FindControlRecursive(List1, TabPage2, GetType(CheckBox))
            ' Only names starting with "azm" change, and other checkboxes on TabPage2 keep their
            ' state; Left returns the whole name when it is shorter than three characters.
            If Microsoft.VisualBasic.Left(cbx.Name, 3) = "azm" Then
                TF1 = False
                If (cbx.Visible = True And TF = True) Then TF1 = True
                cbx.Checked = TF1
            End If
        Next
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' FindControlRecursive(New List(Of Control), controlStart, GetType(CheckBox))
    '
    '     list          waere List(Of Control) und eine Liste aller gefundenen Controls 
    '                   dieses Typs wird zurückgeliefert
    '     parent        das Control, bei dem mit dem Suchen begonnen werden soll
    '     ctrlType      der Typ des Controls, nach dem gesucht wird
    ' -----------------------------------------------------------------------------------------------


    Private Function FindControlRecursive(ByVal list As List(Of Control), parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        ' The search is depth-first: each parent is tested before its children, in Controls order,
        ' and that order sets the sequence of bus transfers and progress steps in the handlers.
        If parent Is Nothing Then Return list
        ' Is compares exact types, so a class derived from the requested type is not collected.
        If parent.GetType Is ctrlType Then list.Add(parent)
        For Each ctrl As Control In parent.Controls
            ' The return value is ignored here because every level adds to the same list instance,
            ' which the top-level call returns.
            FindControlRecursive(list, ctrl, ctrlType)
        Next
        Return list
    End Function

    ' -----------------------------------------------------------------------------------------------
    ' Abschneiden
    ' -----------------------------------------------------------------------------------------------

    Private Function VBLeft(ByVal stTarget As String, iLength As Integer) As String
        ' A string shorter than iLength comes back whole, so VBLeft("ab", 3) gives "ab"; a
        ' negative iLength makes Substring throw.
        If iLength <= stTarget.Length() Then
            Return stTarget.Substring(0, iLength)
        End If
        Return stTarget
    End Function
    Private Function VBRight(ByVal stTarget As String, iLength As Integer) As String
        If iLength <= stTarget.Length() Then
            ' Takes the last iLength characters, so VBRight("abc7", 1) gives "7", which the
            ' handlers turn into an UpDown index.
            Return stTarget.Substring(stTarget.Length() - iLength)
        End If
        Return stTarget
    End Function



End Class
