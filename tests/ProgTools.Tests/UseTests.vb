Imports ProgTools
Imports R = ProgTools.My.Resources

' One test for each use of the program, run as a user runs it on the default form, against
' the device stand-in. Tests that end the program are in EndTests.
Public Class UseTests

    <Fact>
    Public Sub ChooseCentralType()
        Ui.Run(Sub()
                   ' Closing the form's port first means that the central type handlers below run
                   ' with no device attached.
                   Prog.Disconnect()
                   With Ui.Form
                       ' Index 2 is central type 3, because the saved "zC" value is index + 1.
                       ' Here the second bus option is hidden, Option10 stays checked and the
                       ' speed is 19200.
                       .cboZentrale.SelectedIndex = 2
                       Assert.False(.Option11.Visible)
                       Assert.True(.Option10.Checked)
                       Assert.Equal(19200, Prog.Field("baudspeed"))
                       Assert.Equal("3", Prog.Saved("zC"))
                       ' Index 4 (type 5) is the only index tested that shows Option11, at 57600
                       ' baud. Index 1 (type 2) then gives 230400.
                       .cboZentrale.SelectedIndex = 4
                       Assert.True(.Option11.Visible)
                       Assert.Equal(57600, Prog.Field("baudspeed"))
                       .cboZentrale.SelectedIndex = 1
                       Assert.Equal(230400, Prog.Field("baudspeed"))
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ChooseBusSendsItToChannel126WithType5()
        Ui.Run(Sub()
                   ' Type 5 is used because the bus choice Option11 is visible only for that
                   ' central type.
                   Prog.Connect(5)
                   Ui.Form.Option11.PerformClick()
                   ' Instead of counting the write as done when PerformClick returns, the test
                   ' pumps messages until the log shows channel 126 set to 1.
                   Ui.WaitFor(Function() Device.Saw("channel 126 <- 1   bus 1 chosen"))
                   Assert.Equal("1", Prog.Saved("Bus"))
                   ' The log length is taken here and passed to Saw, so that the second wait looks
                   ' past the earlier "bus 1" entry to a later one.
                   Dim before As Integer = Device.Log().Count
                   Ui.Form.Option10.PerformClick()
                   Ui.WaitFor(Function() Device.Saw("bus 0 chosen", before))
                   Assert.Equal("0", Prog.Saved("Bus"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConnectShowsTheVersionAndEnablesTheButtons()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       ' The status line joins the version the decoder reported, the port and the
                       ' baud rate, with " / " between them.
                       Assert.Equal("FCC Vers.1.00 / " & Device.Port & " / 230400 Baud", .ToolStripStatusLabel1.Text)
                       Assert.Equal(R.String8, .ToolStripStatusLabel2.Text)
                       Assert.True(.cmdRead.Enabled AndAlso .cmdProg.Enabled AndAlso .cmdReset.Enabled AndAlso .cmdTest0.Enabled)
                   End With
                   ' Connecting reads channel 109, and the log shows the device answered 32.
                   Assert.True(Device.Saw("channel 109 -> 32"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TrackPowerTogglesAndWaitsForTheDecoder()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       Assert.Equal(R.String18, .ToolStripButtonStop.ToolTipText)
                       ' onSeen records the state in the middle of the power cycle, which can only
                       ' be seen while the first click's handler is still waiting.
                       Dim onSeen As Boolean
                       ' Power on: the buttons go off and the program waits until power is off again.
                       Using Later.Once(Function() .ToolStripButtonStop.ToolTipText = R.String17,
                                        Sub()
                                            ' While power is on, Read is disabled and the status
                                            ' shows String6. The second click then switches power
                                            ' off, which ends the wait that the first click
                                            ' started.
                                            onSeen = Not .cmdRead.Enabled AndAlso .ToolStripStatusLabel2.Text = R.String6
                                            .ToolStripButtonStop.PerformClick()
                                        End Sub)
                           ' The timer above fires inside the message loop that runs during this
                           ' click's wait. Using disposes the timer afterwards, so it cannot fire
                           ' in a later test.
                           .ToolStripButtonStop.PerformClick()
                       End Using
                       Assert.True(onSeen)
                       Assert.True(Device.Saw("channel 127 <- 128   track power on"))
                       ' Once power is off again, the tooltip is back to String18 and Read is
                       ' enabled again.
                       Assert.Equal(R.String18, .ToolStripButtonStop.ToolTipText)
                       Assert.True(.cmdRead.Enabled)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ChooseDecoderTypeSetsRowsTestsAndServos()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   With Ui.Form
                       ' Tab 0 holds the SD8 rows, so the type and servo lists act on the controls
                       ' checked below.
                       .TabControl1.SelectedIndex = 0
                       ' Index 2 is saved as "3" and gives 4 servos, with test 3 and Check7 shown.
                       ' Index 0 gives 8 servos and hides test 2 and Check6.
                       .cboType.SelectedIndex = 2
                       Assert.True(.cmdTest3.Visible AndAlso .Check7.Visible)
                       Assert.Equal("Position 1", .Check2.Text)
                       Assert.Equal(4, .cboServ.Items.Count)
                       Assert.Equal("3", Prog.Saved("dt"))
                       .cboType.SelectedIndex = 0
                       Assert.False(.cmdTest2.Visible OrElse .Check6.Visible)
                       Assert.Equal(R.String4, .Check2.Text)
                       Assert.Equal(8, .cboServ.Items.Count)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ChooseServoSetsTheParameterNumbers()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cboType.SelectedIndex = 0
                       .cboServ.SelectedIndex = 7
                       ' For servo index i, rows 2 to 4 are expected to carry 3i+2 to 3i+4 and
                       ' rows 6 to 7 to carry 2i+27 and 2i+28. For example, i = 7 gives 23, 24,
                       ' 25, 41 and 42, and i = 1 gives 5, 6, 7, 29 and 30.
                       Assert.Equal({23, 24, 25, 41, 42}, {.Check2.Tag, .Check3.Tag, .Check4.Tag, .Check6.Tag, .Check7.Tag}.Select(Function(o) CInt(o)).ToArray())
                       .cboType.SelectedIndex = 3
                       .cboServ.SelectedIndex = 4
                       Assert.Equal("Servo5+6", .cboServ.Text)
                       ' The paired entry "Servo5+6" breaks that pattern: it uses 58 to 62 and
                       ' shows test 3.
                       Assert.Equal({58, 59, 60, 61, 62}, {.Check2.Tag, .Check3.Tag, .Check4.Tag, .Check6.Tag, .Check7.Tag}.Select(Function(o) CInt(o)).ToArray())
                       Assert.True(.cmdTest3.Visible)
                       .cboServ.SelectedIndex = 1
                       Assert.Equal({5, 6, 7, 29, 30}, {.Check2.Tag, .Check3.Tag, .Check4.Tag, .Check6.Tag, .Check7.Tag}.Select(Function(o) CInt(o)).ToArray())
                       ' After moving back to a single servo, test 3 and Check6 are hidden again.
                       Assert.False(.cmdTest3.Visible OrElse .Check6.Visible)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub PositionFieldsKeepValidCombinations()
        Ui.Run(Sub()
                   With Ui.Form
                       ' The two positions correct each other. With UpDown0 at 50, setting 120 in
                       ' UpDown1 becomes 103, and setting 50 becomes 129.
                       .UpDown0.Value = 50
                       .UpDown1.Value = 120
                       Assert.Equal(103D, .UpDown1.Value)
                       .UpDown1.Value = 50
                       Assert.Equal(129D, .UpDown1.Value)
                       .UpDown1.Value = 132
                       ' Setting UpDown0 to 103 while UpDown1 holds 132 ends with 102 and 129.
                       .UpDown0.Value = 103
                       Assert.Equal({102D, 129D}, {.UpDown0.Value, .UpDown1.Value})
                       .UpDown0.Value = 100
                       ' With UpDown0 at 100, setting 132 in UpDown1 becomes 131.
                       .UpDown1.Value = 132
                       Assert.Equal(131D, .UpDown1.Value)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadSd8FillsTheVisibleRowsFromTheDecoder()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cboType.SelectedIndex = 0
                       ' These values differ from what the decoder holds, so the 50s asserted
                       ' below must come from Read.
                       .UpDown2.Value = 70
                       .UpDown4.Value = 90
                       .cmdRead.PerformClick()
                       Assert.Equal(R.String11, .ToolStripStatusLabel2.Text)
                       Assert.Equal({50D, 50D}, {.UpDown2.Value, .UpDown4.Value})
                       ' No access to parameter 27 shows up in the log, so this Read skips that
                       ' parameter for type index 0 with the default servo.
                       Assert.False(Device.Saw("parameter 27"))
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramSd8WritesTheCheckedRowsAndVerifies()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cboType.SelectedIndex = 0
                       ' Clear all unchecks every row first, so only rows 2 and 4 are checked when
                       ' Program runs.
                       .cmdResetAll.PerformClick()
                       .UpDown2.Value = 33
                       .UpDown4.Value = 44
                       .Check2.Checked = True
                       .Check4.Checked = True
                       .cmdProg.PerformClick()
                       Assert.Equal(R.String15, .ToolStripStatusLabel2.Text)
                   End With
                   Dim l = Device.Log()
                   Assert.Contains("parameter 2 = 33", String.Join(vbLf, l))
                   Assert.Contains("parameter 4 = 44", String.Join(vbLf, l))
                   ' The log shows channel 2 being read twice during this one Program run.
                   Assert.Equal(2, l.Where(Function(x) x.Contains("channel 2 ->")).Count())
                   ' Parameter 3 stays unchecked, so it is never written even though it has a
                   ' value.
                   Assert.DoesNotContain(l, Function(x) x.Contains("parameter 3 ="))
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetRestoresTheInitialParameters()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cboType.SelectedIndex = 0
                       .cmdResetAll.PerformClick()
                       .UpDown2.Value = 33
                       .Check2.Checked = True
                       .cmdProg.PerformClick()
                       ' The reset request is awaited in the log before Read, so Read sees the
                       ' decoder after the reset: 50 again, not the 33 just programmed.
                       .cmdReset.PerformClick()
                       Ui.WaitFor(Function() Device.Saw("decoder reset to its initial parameters"))
                       .cmdRead.PerformClick()
                       Assert.Equal(50D, .UpDown2.Value)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ServoTestsSendTheServoBit()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cboType.SelectedIndex = 0
                       ' Servo index 3 sets bit 3 of the test byte, shown as 00001000. Test 0 then
                       ' clears it back to 00000000.
                       .cboServ.SelectedIndex = 3
                       .cmdTest1.PerformClick()
                       Ui.WaitFor(Function() Device.Saw("servo test bits 00001000"))
                       Dim before As Integer = Device.Log().Count
                       .cmdTest0.PerformClick()
                       Ui.WaitFor(Function() Device.Saw("servo test bits 00000000", before))
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectAllAndClearAllActOnTheShownTabsVisibleBoxes()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cboType.SelectedIndex = 0
                       ' On tab 0, Select all checks only the visible rows. Check6 is hidden for
                       ' type index 0, and the AZM boxes on the other tab are untouched.
                       .cmdSetAll.PerformClick()
                       Assert.True(.check0.Checked AndAlso .Check2.Checked AndAlso .Check5.Checked)
                       Assert.False(.Check6.Checked OrElse .azmCheck00.Checked)
                       .TabControl1.SelectedIndex = 1
                       .azmOpt10.Checked = True
                       .modiChk5.Checked = False
                       ' Here only the boxes shown for variant 10 are set, so azmCheck02 and mode
                       ' box 5 stay clear. Tab 0's check0 keeps its earlier state.
                       .cmdSetAll.PerformClick()
                       Assert.True(.azmCheck00.Checked AndAlso .azmCheck12.Checked)
                       Assert.False(.azmCheck02.Checked OrElse .modiChk5.Checked)
                       Assert.True(.check0.Checked)
                       ' Clear all on tab 1 clears the AZM boxes that Select all had set.
                       .cmdResetAll.PerformClick()
                       Assert.False(.azmCheck00.Checked OrElse .azmCheck12.Checked)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub AzmEditorShowsGroupsAndKeepsSxDatInStep()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   ' sxDat holds the same array the form writes into, so each assertion below sees
                   ' the form's changes as they happen.
                   Dim sxDat As Byte() = CType(Prog.Field("sxDat"), Byte())
                   With Ui.Form
                       .TabControl1.SelectedIndex = 1
                       .azmOpt12.Checked = True
                       ' Clearing mode boxes 1 to 4 shows every group. Checking box 1 then hides
                       ' groups 1D and 1B, shows azmCheck16 and sets bit &H10 of sxDat(4).
                       For Each m In {.modiChk1, .modiChk2, .modiChk3, .modiChk4}
                           m.Checked = False
                       Next
                       Assert.True(.azmGrp4.Visible AndAlso .azmGrp4B.Visible AndAlso .azmGrp1D.Visible)
                       .modiChk1.Checked = True
                       Assert.False(.azmGrp1D.Visible OrElse .azmGrp1B.Visible)
                       Assert.True(.azmCheck16.Visible)
                       Assert.Equal(&H10, sxDat(4) And &H10)
                       .modiChk1.Checked = False
                       ' sxDat(12) is cleared first so that the sw01 click can be traced: it turns
                       ' the switch to "I" and sets bit 0, giving 1. After that click, sw33 is
                       ' disabled.
                       sxDat(12) = 0
                       .sw01.PerformClick()
                       Assert.Equal("I", .sw01.Text)
                       Assert.Equal(1, sxDat(12))
                       Assert.False(.sw33.Enabled)
                       .azmUpDown1.Value = 77
                       ' The value box writes straight into sxDat(0), with no separate commit
                       ' step.
                       Assert.Equal(77, sxDat(0))
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadAzmTakesTheLayoutFromParameter4First()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 1
                       .azmOpt12.Checked = True
                       .cmdRead.PerformClick()
                       Assert.Equal(R.String11, .ToolStripStatusLabel2.Text)
                       ' Parameter 4 is 50 (bits 1, 4, 5): variant 1, mode boxes 1, 2 and 6.
                       Assert.True(.azmOpt10.Checked AndAlso .modiChk1.Checked AndAlso .modiChk2.Checked AndAlso .modiChk6.Checked)
                       ' With parameter 4 at 50, group 3 is hidden. The switch texts below follow
                       ' the read bytes, with "I" marking a set bit and "D" a clear one.
                       Assert.False(.azmGrp3.Visible)
                       Assert.Equal(50D, .azmUpDown1.Value)
                       Assert.Equal({"D", "I", "D", "D", "I", "I", "D", "D"}, {.sw01, .sw02, .sw03, .sw04, .sw05, .sw06, .sw07, .sw08}.Select(Function(b) b.Text).ToArray())
                   End With
                   ' The log never shows parameter 2 being selected, so this Read leaves it alone.
                   Assert.False(Device.Saw("parameter 2 selected"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramAzmWritesFromSxDatAndVerifies()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 1
                       .cmdResetAll.PerformClick()
                       .azmOpt12.Checked = True
                       .modiChk1.Checked = False
                       ' sxDat(12) is zeroed, then the test leaves tab 1 and returns to it, so
                       ' sw03 is clicked starting from that byte. Since sw01 is bit 0, sw03 is bit
                       ' 2, and parameter 12 is written as 4.
                       CType(Prog.Field("sxDat"), Byte())(12) = 0
                       .TabControl1.SelectedIndex = 0
                       .TabControl1.SelectedIndex = 1
                       .sw03.PerformClick()
                       .azmCheck12.Checked = True
                       .cmdProg.PerformClick()
                       Assert.Equal(R.String15, .ToolStripStatusLabel2.Text)
                   End With
                   Assert.True(Device.Saw("parameter 12 = 4"))
                   ' Parameter 12 is selected twice in this run, once for the write and once for
                   ' the check that follows.
                   Assert.Equal(2, Device.Log().Where(Function(l) l.Contains("parameter 12 selected")).Count())
               End Sub)
    End Sub
End Class
