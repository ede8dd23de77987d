' Handles the decoder pages of the programming form. Toggle buttons flip their caption and one bit
' of sxDat byte 9, 10 or 15, and the AZM up-down controls copy their value into the sxDat slot
' named by their Tag. Choosing a decoder type sets dt, relabels the form, shows or hides setting
' rows and rebuilds the servo list; setting that list's index then runs
' cboServ_SelectedIndexChanged, which assigns Check tags from dt and the servo index. cmdTestClick
' also reads dt and the servo index to build the byte it writes to bus address 0 through SerCom,
' and with a dt outside 1 to 5 it writes nothing. DecProg waits in a polling loop on register 106
' and uses DoEvents so the form keeps handling events while it waits.
Partial Public Class frmProgTools
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form-Designer generierter Code "

#End Region


#Region "Kontakte Dekoder"

    'Schritt-Dekoder KD-Einstellung
    '****** Kontakt-Dekoder ****

    'Servo 1
    Private Sub sw49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw49.Click
        ' Each of sw49 to sw56 owns one bit of sxDat(9), from value 1 for sw49 up to &H80 for
        ' sw56. Caption B means the bit is set and D means it is clear; any caption other than D
        ' counts as set, so a click always moves to the opposite state. Each And mask is the byte
        ' complement of its Or value, e.g. &HFE clears only bit 0.
        If sw49.Text = "D" Then
            sw49.Text = "B"
            sxDat(9) = sxDat(9) Or 1
        Else
            sw49.Text = "D"
            sxDat(9) = sxDat(9) And &HFE
        End If
    End Sub
    Private Sub sw50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw50.Click
        If sw50.Text = "D" Then
            sw50.Text = "B"
            sxDat(9) = sxDat(9) Or 2
        Else
            sw50.Text = "D"
            sxDat(9) = sxDat(9) And &HFD
        End If
    End Sub
    Private Sub sw51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw51.Click
        If sw51.Text = "D" Then
            sw51.Text = "B"
            sxDat(9) = sxDat(9) Or 4
        Else
            sw51.Text = "D"
            sxDat(9) = sxDat(9) And &HFB
        End If
    End Sub
    Private Sub sw52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw52.Click
        If sw52.Text = "D" Then
            sw52.Text = "B"
            sxDat(9) = sxDat(9) Or 8
        Else
            sw52.Text = "D"
            sxDat(9) = sxDat(9) And &HF7
        End If
    End Sub
    Private Sub sw53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw53.Click
        If sw53.Text = "D" Then
            sw53.Text = "B"
            sxDat(9) = sxDat(9) Or &H10
        Else
            sw53.Text = "D"
            sxDat(9) = sxDat(9) And &HEF
        End If
    End Sub
    Private Sub sw54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw54.Click
        If sw54.Text = "D" Then
            sw54.Text = "B"
            sxDat(9) = sxDat(9) Or &H20
        Else
            sw54.Text = "D"
            sxDat(9) = sxDat(9) And &HDF
        End If
    End Sub
    Private Sub sw55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw55.Click
        If sw55.Text = "D" Then
            sw55.Text = "B"
            sxDat(9) = sxDat(9) Or &H40
        Else
            sw55.Text = "D"
            sxDat(9) = sxDat(9) And &HBF
        End If
    End Sub
    Private Sub sw56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw56.Click
        If sw56.Text = "D" Then
            sw56.Text = "B"
            sxDat(9) = sxDat(9) Or &H80
        Else
            sw56.Text = "D"
            sxDat(9) = sxDat(9) And &H7F
        End If
    End Sub


    'Servo 2
    Private Sub sw25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw25.Click
        If sw25.Text = "D" Then
            sw25.Text = "I"
            sxDat(15) = sxDat(15) Or 1
        Else
            sw25.Text = "D"
            sxDat(15) = sxDat(15) And &HFE
        End If

        ' Each of these buttons also gates its partner among sw57 to sw64 (sw25 with sw57, up to
        ' sw32 with sw64). While the bit is set, the partner is blanked and disabled so it cannot
        ' be clicked; once the bit is cleared, it is re-enabled with caption D. Only the caption
        ' is reset, and the partner's bit in sxDat(10) stays as it was.
        If sw25.Text = "I" Then
            sw57.Text = " "
            sw57.Enabled = False
        Else
            sw57.Text = "D"
            sw57.Enabled = True
        End If
    End Sub
    Private Sub sw26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw26.Click
        If sw26.Text = "D" Then
            sw26.Text = "I"
            sxDat(15) = sxDat(15) Or 2
        Else
            sw26.Text = "D"
            sxDat(15) = sxDat(15) And &HFD
        End If

        If sw26.Text = "I" Then
            sw58.Text = " "
            sw58.Enabled = False
        Else
            sw58.Text = "D"
            sw58.Enabled = True
        End If
    End Sub
    Private Sub sw27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw27.Click
        If sw27.Text = "D" Then
            sw27.Text = "I"
            sxDat(15) = sxDat(15) Or 4
        Else
            sw27.Text = "D"
            sxDat(15) = sxDat(15) And &HFB
        End If

        If sw27.Text = "I" Then
            sw59.Text = " "
            sw59.Enabled = False
        Else
            sw59.Text = "D"
            sw59.Enabled = True
        End If
    End Sub
    Private Sub sw28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw28.Click
        If sw28.Text = "D" Then
            sw28.Text = "I"
            sxDat(15) = sxDat(15) Or 8
        Else
            sw28.Text = "D"
            sxDat(15) = sxDat(15) And &HF7
        End If

        If sw28.Text = "I" Then
            sw60.Text = " "
            sw60.Enabled = False
        Else
            sw60.Text = "D"
            sw60.Enabled = True
        End If
    End Sub
    Private Sub sw29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw29.Click
        If sw29.Text = "D" Then
            sw29.Text = "I"
            sxDat(15) = sxDat(15) Or &H10
        Else
            sw29.Text = "D"
            sxDat(15) = sxDat(15) And &HEF
        End If

        If sw29.Text = "I" Then
            sw61.Text = " "
            sw61.Enabled = False
        Else
            sw61.Text = "D"
            sw61.Enabled = True
        End If
    End Sub
    Private Sub sw30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw30.Click
        If sw30.Text = "D" Then
            sw30.Text = "I"
            sxDat(15) = sxDat(15) Or &H20
        Else
            sw30.Text = "D"
            sxDat(15) = sxDat(15) And &HDF
        End If

        If sw30.Text = "I" Then
            sw62.Text = " "
            sw62.Enabled = False
        Else
            sw62.Text = "D"
            sw62.Enabled = True
        End If
    End Sub
    Private Sub sw31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw31.Click
        If sw31.Text = "D" Then
            sw31.Text = "I"
            sxDat(15) = sxDat(15) Or &H40
        Else
            sw31.Text = "D"
            sxDat(15) = sxDat(15) And &HBF
        End If

        If sw31.Text = "I" Then
            sw63.Text = " "
            sw63.Enabled = False
        Else
            sw63.Text = "D"
            sw63.Enabled = True
        End If
    End Sub
    Private Sub sw32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw32.Click
        If sw32.Text = "D" Then
            sw32.Text = "I"
            sxDat(15) = sxDat(15) Or &H80
        Else
            sw32.Text = "D"
            sxDat(15) = sxDat(15) And &H7F
        End If

        If sw32.Text = "I" Then
            sw64.Text = " "
            sw64.Enabled = False
        Else
            sw64.Text = "D"
            sw64.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' sw57 to sw64 own bits 0 to 7 of sxDat(10), with the same D/B toggle as sw49 to sw56.
    ''' </summary>
    Private Sub sw57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw57.Click
        If sw57.Text = "D" Then
            sw57.Text = "B"
            sxDat(10) = sxDat(10) Or 1
        Else
            sw57.Text = "D"
            sxDat(10) = sxDat(10) And &HFE
        End If
    End Sub
    Private Sub sw58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw58.Click
        If sw58.Text = "D" Then
            sw58.Text = "B"
            sxDat(10) = sxDat(10) Or 2
        Else
            sw58.Text = "D"
            sxDat(10) = sxDat(10) And &HFD
        End If
    End Sub
    Private Sub sw59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw59.Click
        If sw59.Text = "D" Then
            sw59.Text = "B"
            sxDat(10) = sxDat(10) Or 4
        Else
            sw59.Text = "D"
            sxDat(10) = sxDat(10) And &HFB
        End If
    End Sub
    Private Sub sw60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw60.Click
        If sw60.Text = "D" Then
            sw60.Text = "B"
            sxDat(10) = sxDat(10) Or 8
        Else
            sw60.Text = "D"
            sxDat(10) = sxDat(10) And &HF7
        End If
    End Sub
    Private Sub sw61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw61.Click
        If sw61.Text = "D" Then
            sw61.Text = "B"
            sxDat(10) = sxDat(10) Or &H10
        Else
            sw61.Text = "D"
            sxDat(10) = sxDat(10) And &HEF
        End If
    End Sub
    Private Sub sw62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw62.Click
        If sw62.Text = "D" Then
            sw62.Text = "B"
            sxDat(10) = sxDat(10) Or &H20
        Else
            sw62.Text = "D"
            sxDat(10) = sxDat(10) And &HDF
        End If
    End Sub
    Private Sub sw63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw63.Click
        If sw63.Text = "D" Then
            sw63.Text = "B"
            sxDat(10) = sxDat(10) Or &H40
        Else
            sw63.Text = "D"
            sxDat(10) = sxDat(10) And &HBF
        End If
    End Sub
    Private Sub sw64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw64.Click
        If sw64.Text = "D" Then
            sw64.Text = "B"
            sxDat(10) = sxDat(10) Or &H80
        Else
            sw64.Text = "D"
            sxDat(10) = sxDat(10) And &H7F
        End If
    End Sub

#End Region

#Region "SlowDown und AZM-Dekoder"

    '****** AZM-Dekoder ****
    Private Sub azmUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown1.ValueChanged
        ' All eight AZM up-downs share azmUDset, and the control itself is passed so its Tag picks
        ' the target byte.
        azmUDset(sender)
    End Sub
    Private Sub azmUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown2.ValueChanged
        azmUDset(sender)
    End Sub
    Private Sub azmUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown3.ValueChanged
        azmUDset(sender)
    End Sub
    Private Sub azmUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown4.ValueChanged
        azmUDset(sender)
    End Sub
    Private Sub azmUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown5.ValueChanged
        azmUDset(sender)
    End Sub
    Private Sub azmUpDown6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown6.ValueChanged
        azmUDset(sender)
    End Sub
    Private Sub azmUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown7.ValueChanged
        azmUDset(sender)
    End Sub
    Private Sub azmUpDown8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmUpDown8.ValueChanged
        azmUDset(sender)
    End Sub
    ''' <summary>
    ''' Uses late binding on Object, so it needs Visible, Tag and Value members at run time. Tag
    ''' must convert to an Integer index into sxDat, and Value must lie in 0 to 255 or CByte throws
    ''' an OverflowException.
    ''' </summary>
    Private Sub azmUDset(ByVal ud As Object)
        ' A hidden control leaves sxDat unchanged, even for value changes made while it is not
        ' shown.
        If ud.Visible = False Then Exit Sub
        sxDat(CInt(ud.tag)) = CByte(ud.Value)
    End Sub

#End Region

#Region "Steuerung Dekoder"

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        '***************************************************
        'Seite Sckritt-Dekoder
        '***************************************************
        dt = cboType.SelectedIndex + 1
        ' dt is one-based, so the first list entry is type 1. With no selection, SelectedIndex -1
        ' gives 0, which sd8GUI treats as hide-all and SetServComb as an eight-servo list.
        DecoderType = dt
        sd8GUI(dt)       'GUI an Dekodertyp anpassen
        ' SetServComb runs after sd8GUI, and its final SelectedIndex assignment raises
        ' cboServ_SelectedIndexChanged. For types 4 and 5 that handler calls sd8GUI again with
        ' index 0, so type 4 ends with the type-1 layout and type 5 with the type-2 layout.
        SetServComb(dt)
    End Sub
    ''' <summary>
    ''' showRows shows the third and fourth setting rows (Check6/UpDown6 and Check7/UpDown7).
    ''' showTests shows Test 2 and Test 3. Types 1 and 4 show neither, types 2 and 5 show the rows,
    ''' and type 3 shows both. Any other value hides all of them.
    ''' </summary>
    Private Sub sd8GUI(ByVal DecType As Short)
        Dim showRows As Boolean, showTests As Boolean
        ' Both flags start False, so Case Else leaves the extra rows and test buttons hidden.
        Select Case DecType
            Case 1
                showRows = False
                showTests = False
            Case 2
                showRows = True
                showTests = False
            Case 3
                showRows = True
                showTests = True
            Case 4
                showRows = False
                showTests = False
            Case 5
                showRows = True
                showTests = False
            Case Else
        End Select

        ' Only type 3 gets the fixed Position captions; every other value, including those in Case
        ' Else, gets the resource strings and the Test captions.
        If DecType = 3 Then
            Check2.Text = "Position 1"
            Check3.Text = "Position 2"
            Check6.Text = "Position 3"
            Check7.Text = "Position 4"
            cmdTest0.Text = "Pos. 0"
            cmdTest1.Text = "Pos. 1"
        Else
            Check2.Text = My.Resources.String4
            Check3.Text = My.Resources.String5
            Check6.Text = My.Resources.String2
            Check7.Text = My.Resources.String3
            cmdTest0.Text = "Test 0"
            cmdTest1.Text = "Test 1"
        End If

        cmdTest2.Visible = showTests
        cmdTest3.Visible = showTests
        Check6.Visible = showRows
        UpDown6.Visible = showRows
        Check7.Visible = showRows
        UpDown7.Visible = showRows
    End Sub
    ''' <summary>
    ''' Rebuilds cboServ for type n. Type 3 lists Servo1 to Servo4, and types 4 and 5 list Servo1 to
    ''' Servo4 followed by Servo5+6 and Servo7+8, six entries in all. Any other n lists Servo1 to
    ''' Servo8.
    ''' </summary>
    Private Sub SetServComb(ByVal n As Short)
        cboServ.Items.Clear()

        Dim z, i As Integer
        Dim s As String

        If n = 3 Then z = 4 Else z = 8
        For i = 1 To z
            ' Str puts a leading space before a positive number and Trim removes it, so i = 3
            ' gives Servo3.
            s = "Servo" & Trim(Str(i))
            ' For types 4 and 5, entries 5 and 7 are renamed to cover the next servo as well.
            If (n = 4 Or n = 5) And (i = 5 Or i = 7) Then
                s = s & "+" & Trim(Str(i + 1))
            End If
            ' The empty Then branch skips entries 6 and 8 for types 4 and 5, since the entry
            ' before each already names them.
            If (n = 4 Or n = 5) And (i = 6 Or i = 8) Then
            Else
                cboServ.Items.Add(s)
            End If
        Next

        ' Items.Clear leaves no selection, so setting index 0 is a change and raises
        ' cboServ_SelectedIndexChanged, which sets the Check tags for the first entry.
        cboServ.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and waits in 300 ms steps with DoEvents in between. It returns when
    ''' the connection drops, or once register 106 reports the bit and address 0 has been written.
    ''' </summary>
    Private Sub DecProg()
        'Sub zu prog. Dekoder

        While IstVerbunden
            ' The status text is refreshed on each pass, so a change of SpgEin made by a handler
            ' during DoEvents shows within one 300 ms cycle.
            If SpgEin Then
                Me.ToolStripStatusLabel2.Text = My.Resources.String6
            Else
                Me.ToolStripStatusLabel2.Text = My.Resources.String7
            End If

            ' While SpgEin is True the loop only waits; polling starts on the first pass that
            ' finds it False.
            If SpgEin Then
                Application.DoEvents()
                Verzoegerung(300)
            Else

                Dim tmp As Byte
                ' This loop polls register 106 every 300 ms until bit 5 (value 32) is set, and the
                ' command buttons are enabled only while that bit is set. It also ends when the
                ' connection is lost, or when a handler run during the wait clears IstVerbunden.
                Do
                    Dim tf As Boolean = SerCom.SerialPort1.IsOpen
                    SerCom.SXreadCMD(sxBus, 106, tmp, zC, tf)
                    ' tf goes in as True while the port is open, and its value after the call is
                    ' taken as the connection state.
                    IstVerbunden = tf
                    If (tmp And 32) > 0 Then
                        tf = True
                        Me.cmdRead.Enabled = tf
                        Me.cmdProg.Enabled = tf
                        Me.cmdReset.Enabled = tf
                        Me.cmdTest0.Enabled = tf
                        Me.cmdTest1.Enabled = tf
                        Me.cmdTest2.Enabled = tf
                        Me.cmdTest3.Enabled = tf
                    Else
                        tf = False
                        Me.cmdRead.Enabled = tf
                        Me.cmdProg.Enabled = tf
                        Me.cmdReset.Enabled = tf
                        Me.cmdTest0.Enabled = tf
                        Me.cmdTest1.Enabled = tf
                        Me.cmdTest2.Enabled = tf
                        Me.cmdTest3.Enabled = tf
                    End If

                    ' The buttons are set before this check, so they stay enabled when the loop
                    ' ends on the bit.
                    If (tmp And 32) <> 0 Then
                        Exit Do
                    End If
                    Application.DoEvents()
                    Verzoegerung(300)
                Loop While IstVerbunden

                ' Reached either after the bit was seen or after the connection dropped; only the
                ' first case goes on to write and announce.
                If Not IstVerbunden Then Exit While

                Dim tf2 As Boolean = True
                ' tf2 is passed as True, unlike tf in the polling loop, which follows the port
                ' state; its value after the call is not read.
                SerCom.SXwriteCMD(sxBus, 0, 0, zC, tf2)

                Me.ToolStripStatusLabel2.Text = My.Resources.String8
                System.Media.SystemSounds.Asterisk.Play()
                ' Exit While ends DecProg after one successful wait, so the outer loop repeats
                ' only while SpgEin stays True.
                Exit While
            End If
        End While
    End Sub
    ''' <summary>
    ''' Sets the tags of Check2 to Check4, Check6 and Check7 for the chosen entry. For types 4 and 5
    ''' it also switches the layout between single and paired servos.
    ''' </summary>
    Private Sub cboServ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboServ.SelectedIndexChanged
        Dim tmp1 As Short
        Dim offset As Short
        Dim layoutType As Short = dt
        Dim s As Short = cboServ.SelectedIndex

        ' offset = 3 * s + 2 for s 0 to 7; with no selection (s = -1) no case matches and offset
        ' stays 0.
        Select Case s
            Case 0
                offset = 2
            Case 1
                offset = 5
            Case 2
                offset = 8
            Case 3
                offset = 11
            Case 4
                offset = 14
            Case 5
                offset = 17
            Case 6
                offset = 20
            Case 7
                offset = 23
        End Select
        ' For types 4 and 5, entries 4 and 5 are the paired servos Servo5+6 and Servo7+8: they get
        ' the type-3 layout and s becomes 4 or 6, while offset keeps the value computed from the
        ' list index. All other entries get the type-1 layout for type 4 and the type-2 layout for
        ' type 5.
        If dt = 4 Or dt = 5 Then
            If s = 4 Or s = 5 Then
                sd8GUI(3)
                layoutType = 3
                tmp1 = s - 4
                s += tmp1
            Else
                sd8GUI(dt - 3)
            End If
        End If

        ' offset is 3 * s + 2, the first parameter of servo s. For example, with a type-2 decoder
        ' and s = 1: Check2 to Check4 get tags 5, 6 and 7, tmp1 is 24, and Check6 and Check7 get
        ' 29 and 30. With type 3 and s = 1, tmp1 is 5, so Check2, 3, 4, 6 and 7 get 7 to 11.
        If layoutType = 3 Then
            ' Worked example for type 4 with Servo7+8: list index 5 gives offset 17, s becomes 6,
            ' tmp1 = 102 and offset = 104. Check2 to Check4 then get 104 to 106, and Check6 and
            ' Check7 get 107 and 108.
            tmp1 = s * offset
            offset = tmp1 + 2
        Else
            tmp1 = (s * 2) + 22
        End If
        Check2.Tag = offset
        Check3.Tag = offset + 1
        Check4.Tag = offset + 2
        Check6.Tag = tmp1 + 5
        Check7.Tag = tmp1 + 6

        Dim tf As Boolean
        ' tf is still False at this call. Every change of entry writes 0 to bus address 0, the
        ' same write that Test 0 makes in every layout.
        SerCom.SXwriteCMD(sxBus, 0, 0, zC, tf)
    End Sub
    ''' <summary>
    ''' Keeps the two positions apart. Equal values push UpDown1 to 129. When UpDown1 is in 129 to
    ''' 132, its top is capped by UpDown0: at 131 above 99, 130 above 100 and 129 above 101, and
    ''' UpDown0 = 103 is moved down to 102. Assigning Value inside these handlers raises
    ''' ValueChanged again, so the checks re-run on the adjusted values.
    ''' </summary>
    Private Sub UpDown0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDown0.ValueChanged
        'Check Position
        If Me.UpDown1.Value = Me.UpDown0.Value Then
            Me.UpDown1.Value = "129"
        End If
        If Me.UpDown0.Value = 103 And Me.UpDown1.Value > 128 And Me.UpDown1.Value < 133 Then
            ' Example: UpDown0 = 103 with UpDown1 = 131 ends as 102 and 129.
            Me.UpDown0.Value = "102"
            Me.UpDown1.Value = "129"
        End If
        If Me.UpDown0.Value > 101 And Me.UpDown1.Value > 129 And Me.UpDown1.Value < 133 Then
            Me.UpDown1.Value = "129"
        End If
        If Me.UpDown0.Value > 100 And Me.UpDown1.Value > 130 And Me.UpDown1.Value < 133 Then
            Me.UpDown1.Value = "130"
        End If
        If Me.UpDown0.Value > 99 And Me.UpDown1.Value > 131 And Me.UpDown1.Value < 133 Then
            Me.UpDown1.Value = "131"
        End If
    End Sub
    ''' <summary>
    ''' Snaps UpDown1 into the allowed bands, then applies the same pair checks as
    ''' UpDown0_ValueChanged. 104 to 128 become 103, 133 to 254 become 129 and anything above 255
    ''' becomes 255, so the reachable values are up to 103, 129 to 132, and 255.
    ''' </summary>
    Private Sub UpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDown1.ValueChanged

        'Check Position
        If Me.UpDown1.Value > 103 And Me.UpDown1.Value < 129 Then
            Me.UpDown1.Value = "103"
        End If
        If Me.UpDown1.Value > 132 And Me.UpDown1.Value < 255 Then
            Me.UpDown1.Value = "129"
        End If
        If Me.UpDown1.Value > 255 Then
            Me.UpDown1.Value = "255"
        End If
        If Me.UpDown1.Value = Me.UpDown0.Value Then
            Me.UpDown1.Value = "129"
        End If
        If Me.UpDown0.Value = 103 And Me.UpDown1.Value > 128 And Me.UpDown1.Value < 133 Then
            Me.UpDown0.Value = "102"
            Me.UpDown1.Value = "129"
        End If

        ' Example: with UpDown0 = 101, entering 132 passes the band checks and ends as 130 through
        ' the cap below.
        If Me.UpDown0.Value > 101 And Me.UpDown1.Value > 129 And Me.UpDown1.Value < 133 Then
            Me.UpDown1.Value = "129"
        End If
        If Me.UpDown0.Value > 100 And Me.UpDown1.Value > 130 And Me.UpDown1.Value < 133 Then
            Me.UpDown1.Value = "130"
        End If
        If Me.UpDown0.Value > 99 And Me.UpDown1.Value > 131 And Me.UpDown1.Value < 133 Then
            Me.UpDown1.Value = "131"
        End If
    End Sub
    ''' <summary>
    ''' Builds the byte written to bus address 0 for test button Index from the decoder layout and
    ''' the selected entry.
    ''' </summary>
    Private Sub cmdTestClick(ByVal Index As Integer)
        Dim dw As Byte
        Dim dw1 As Byte
        Dim tf As Boolean
        Dim layoutType As Integer = dt
        Dim serv As Integer = cboServ.SelectedIndex

        ' Types 4 and 5 are mapped onto the layout their entry uses. The paired entries 4 and 5
        ' use layout 3 with serv 2 and 3, so they drive the upper two 2-bit fields, and all other
        ' entries use layout 2.
        If dt = 4 Or dt = 5 Then
            If serv = 4 Or serv = 5 Then
                layoutType = 3
                serv -= 2
            Else
                layoutType = 2
            End If
        End If
        Select Case layoutType
            Case 1, 2
                ' One bit per servo, so serv 3 gives 8. Index 0 writes 0, and Index 1, 2 and 3 all
                ' write the same bit.
                dw = CByte(2 ^ serv)
                If Index = 0 Then
                    dw1 = 0
                Else
                    dw1 = dw
                End If

                SerCom.SXwriteCMD(sxBus, 0, dw1, zC, tf)
            ' Two bits per servo, with Index as the field value: serv 1 and Index 3 give 4 * 3 =
            ' 12. The largest case, serv 3 with Index 3, gives 192, which still fits a byte.
            Case 3
                'AZM-Dekoder(1,2,4 Servos)
                dw = CByte((2 ^ (serv * 2)) * Index)
                If Index = 0 Then
                    dw1 = 0
                Else
                    dw1 = dw
                End If
                SerCom.SXwriteCMD(sxBus, 0, dw1, zC, tf)
        End Select
    End Sub
    ''' <summary>
    ''' The four test buttons differ only in the Index they pass.
    ''' </summary>
    Private Sub cmdTest0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest0.Click
        cmdTestClick(0)
    End Sub
    Private Sub cmdTest1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest1.Click
        cmdTestClick(1)
    End Sub
    Private Sub cmdTest2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest2.Click
        cmdTestClick(2)
    End Sub
    Private Sub cmdTest3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest3.Click
        cmdTestClick(3)
    End Sub


    ''' <summary>
    ''' Acts on the tab being shown: tab 0 goes to SetAllSD, tab 1 to SetAllAZM, and any other tab
    ''' does nothing. cmdResetAll_Click makes the same choice with False.
    ''' </summary>
    Private Sub cmdSetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetAll.Click
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                SetAllSD(True)
            Case 1
                SetAllAZM(True)
        End Select

    End Sub
    Private Sub cmdResetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetAll.Click
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                SetAllSD(False)
            Case 1
                SetAllAZM(False)
        End Select
    End Sub

#End Region

End Class
