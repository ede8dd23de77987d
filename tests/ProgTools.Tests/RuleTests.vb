Imports ProgTools
Imports R = ProgTools.My.Resources

' The rules, branches and error paths that the jobs rest on.
Public Class RuleTests

    ''' <summary>
    ''' Peer stands in for the device so SerialComm.Version can be fed exact reply bytes. Three
    ''' replies are tried: one in the old layout, one in the new layout that SxDevice.Version builds
    ''' with 243 first, and one whose first byte fits neither. Each follows a single query byte.
    ''' </summary>
    <Fact>
    Public Sub VersionReadsBothReplyLayoutsAndRefusesABadFirstByte()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   Using p As New Peer()
                       Dim sc As New SerialComm()
                       sc.PortIni(Device.Port, 230400)
                       ' datum starts as "x", so the first check proves that the old layout sets
                       ' it to empty rather than leaving it unchanged.
                       Dim code As Byte, vers As Single, datum As String = "x", ok As Boolean
                       ' Serve takes one byte, the query, then sends seven bytes. With 97 first,
                       ' the reply is read in the old layout, giving version 2.25, code 9 and no
                       ' date.
                       Dim sent = p.Serve(1, 97, 0, 0, 0, 25, 2, 9)
                       sc.Version(129, code, vers, datum, ok)
                       Assert.Equal({129}, sent.Result)
                       Assert.Equal({"True", "2.25", "9", ""}, {ok.ToString(), vers.ToString(Globalization.CultureInfo.InvariantCulture), code.ToString(), datum})
                       ' This is the new layout: code 252, version 3 and 12 hundredths, then the
                       ' date packed as SxDevice.Version packs it. In &H4F the low five bits give
                       ' day 15 and the top three give 2, the low month bits. In &H2B bit 0 gives
                       ' 1, the high month bit (8 + 2 = month 10), and bits 1 to 7 give 21 as the
                       ' year after 2000.
                       p.Serve(1, 243, 252, 3, 12, &H4F, &H2B, 0)
                       sc.Version(145, code, vers, datum, ok)
                       Assert.Equal({"True", "3.12", "252", "15.10.2021"}, {ok.ToString(), vers.ToString(Globalization.CultureInfo.InvariantCulture), code.ToString(), datum})
                       ' First byte 17 fits neither layout, so ok must turn False and vers must
                       ' fall back to 0.
                       p.Serve(1, 17, 1, 2, 3, 4, 5, 6)
                       sc.Version(129, code, vers, datum, ok)
                       Assert.False(ok)
                       Assert.Equal(0.0F, vers)
                       sc.PortClose()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' The fourth argument picks the central type. For types 1 and 2, each frame starts with the
    ''' bus byte and every frame is answered, writes included, as in SxDevice.Handle. For types 3
    ''' and 5, the bus is left out and a write gets no reply.
    ''' </summary>
    <Fact>
    Public Sub FramesCarryTheBusOnlyForCentralTypes1And2()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   Using p As New Peer()
                       Dim sc As New SerialComm()
                       sc.PortIni(Device.Port, 230400)
                       Dim ok As Boolean, data As Byte = 9
                       Dim sent = p.Serve(3, 7)
                       ' This writes value 7 to channel 5 on bus 1. The channel goes out with 128
                       ' added (5 + 128 = 133), followed by the value.
                       sc.SXwriteCMD(1, 5, 7, 1, ok)
                       Assert.Equal({1, 133, 7}, sent.Result)
                       sent = p.Serve(3, 42)
                       ' A read frame still carries a third byte, the current content of data (9).
                       ' The one-byte reply 42 becomes the new data.
                       sc.SXreadCMD(0, 5, data, 2, ok)
                       Assert.Equal({0, 5, 9}, sent.Result)
                       Assert.Equal(42, data)
                       ' Serve(2) sends nothing back, so this type-3 write must finish without
                       ' waiting for a reply.
                       sent = p.Serve(2)
                       sc.SXwriteCMD(1, 5, 7, 3, ok)
                       Assert.Equal({133, 7}, sent.Result)
                       sent = p.Serve(2, 43)
                       ' A type-5 read of channel 6 sends two bytes: the channel, then 42, which
                       ' data kept from the previous read. The reply 43 replaces it.
                       sc.SXreadCMD(1, 6, data, 5, ok)
                       Assert.Equal({6, 42}, sent.Result)
                       Assert.Equal(43, data)
                       sc.PortClose()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Every read is answered with 0, so channel 127 never shows what was written to it. Connecting
    ''' through the fifth central entry must therefore stop with String19 and leave Read disabled.
    ''' </summary>
    <Fact>
    Public Sub BusCheckOfType5FailsWhenChannel127DoesNotFollow()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   Using p As New Peer()
                       p.AnswerReads(Function(a) 0)
                       With Ui.Form
                           .cboPort.Text = Device.Port
                           .cboZentrale.SelectedIndex = 4
                           .ToolStripButtonNew.PerformClick()
                           Assert.Equal(R.String19, .ToolStripStatusLabel2.Text)
                           Assert.False(.cmdRead.Enabled)
                       End With
                       Prog.Disconnect()
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Prog.Connect takes the central type. The status line shows interface name, port and baud:
    ''' 230400 for type 2, 19200 for type 3, and 57600 with RMX/SLX for type 5.
    ''' </summary>
    <Fact>
    Public Sub ConnectLabelsFollowTheCentralType()
        Ui.Run(Sub()
                   Prog.Connect(2)
                   Assert.Equal("SX-Interface / " & Device.Port & " / 230400 Baud", Ui.Form.ToolStripStatusLabel1.Text)
                   ' SxDevice logs each version query as "version query N"; type 2 must send 145.
                   Assert.True(Device.Saw("version query 145"))
                   Prog.Connect(3)
                   Assert.Equal("SX-Interface / " & Device.Port & " / 19200 Baud", Ui.Form.ToolStripStatusLabel1.Text)
                   Assert.False(Device.Saw("version query"))
                   Prog.Connect(5)
                   Assert.Equal("RMX/SLX / " & Device.Port & " / 57600 Baud", Ui.Form.ToolStripStatusLabel1.Text)
                   ' For type 5, channel 109, the programming-mode flag, is never read, yet Read
                   ' ends up enabled.
                   Assert.False(Device.Saw("channel 109"))
                   Assert.True(Ui.Form.cmdRead.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' Three failures follow in turn, each leaving its own text on the status line. seen records
    ''' the titles of the answered message boxes in order.
    ''' </summary>
    <Fact>
    Public Sub ConnectReportsEachFailure()
        Ui.Run(Sub()
                   Dim seen As New List(Of String)
                   With Ui.Form
                       ' With --no-prog, SxDevice answers channel 109 with 0 (programming mode
                       ' off), which must give String20.
                       Prog.Connect(1, "--no-prog")
                       Assert.Equal(R.String20, .ToolStripStatusLabel2.Text)
                       Prog.Disconnect()
                       ' A type-3 device sits behind the first central entry. SxDevice.Handle for
                       ' types 3 and above waits for two bytes, so a lone version-query byte gets
                       ' no answer and the serial error box appears.
                       Device.Start(3)
                       .cboZentrale.SelectedIndex = 0
                       Using Later.Answer("Serial Communication", "OK", AddressOf seen.Add)
                           .ToolStripButtonNew.PerformClick()
                       End Using
                       Assert.Equal(R.String21, .ToolStripStatusLabel1.Text)
                       Prog.Disconnect()
                       ' This port does not exist, so opening it fails: an ErrorString9 box, then
                       ' ErrorString5 on the status line.
                       .cboPort.Text = "/dev/ttyUSB99"
                       Using Later.Answer(R.ErrorString9, "OK", AddressOf seen.Add)
                           .ToolStripButtonNew.PerformClick()
                       End Using
                       Assert.Equal(R.ErrorString5, .ToolStripStatusLabel1.Text)
                       Assert.Equal({"Serial Communication", R.ErrorString9}, seen)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub WaitForTheDecoderEndsWhenThePortIsLost()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   Dim seen As New List(Of String)
                   Using p As New Peer()
                       ' Programming mode on, track power off, and the decoder never ready.
                       p.AnswerReads(Function(a) If(a = 109, CByte(32), CByte(0)))
                       With Ui.Form
                           .cboPort.Text = Device.Port
                           .cboZentrale.SelectedIndex = 2
                           ' While the program waits, the user connects again on a port that won't open.
                           Using Later.Answer(R.ErrorString9, "OK", AddressOf seen.Add)
                               ' Later.Once runs its action once the status shows String7, while
                               ' the program waits for the decoder. Inside that wait, the port is
                               ' switched to one that won't open and New is clicked again.
                               Using Later.Once(Function() .ToolStripStatusLabel2.Text = R.String7,
                                                Sub()
                                                    .cboPort.Text = "/dev/ttyUSB99"
                                                    .ToolStripButtonNew.PerformClick()
                                                End Sub)
                                   .ToolStripButtonNew.PerformClick()
                               End Using
                           End Using
                           ' Only one ErrorString9 box is answered, from the failed reconnect. The
                           ' wait must end with ErrorString5, an empty second label and Read
                           ' disabled.
                           Assert.Equal({R.ErrorString9}, seen)
                           Assert.Equal({R.ErrorString5, ""}, {.ToolStripStatusLabel1.Text, .ToolStripStatusLabel2.Text})
                           Assert.False(.cmdRead.Enabled)
                       End With
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Which groups and mode boxes are visible depends on the chosen variant (azmOpt10 to azmOpt12)
    ''' and on which modiChk boxes are ticked. Each step below changes one of them and checks the
    ''' result.
    ''' </summary>
    <Fact>
    Public Sub AzmGuiShowsGroupsPerVariantAndModeBox()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   With Ui.Form
                       .TabControl1.SelectedIndex = 1
                       ' All four mode boxes start unticked, so the checks don't depend on what
                       ' earlier tests left behind.
                       For Each m In {.modiChk1, .modiChk2, .modiChk3, .modiChk4}
                           m.Checked = False
                       Next
                       ' azmOpt10 is chosen first so that azmOpt11 goes from unchecked to checked
                       ' and raises its change event, even if it was chosen before.
                       .azmOpt10.Checked = True
                       .azmOpt11.Checked = True
                       Assert.True(.azmGrp3D.Visible AndAlso .azmGrp1B.Visible AndAlso .modiChk2.Visible AndAlso .azmCheck05.Visible AndAlso .modiChk3.Visible AndAlso .azmCheck06.Visible)
                       Assert.False(.azmGrp3B.Visible OrElse .azmGrp4.Visible OrElse .modiChk4.Visible OrElse .azmCheck16.Visible)
                       .azmOpt12.Checked = True
                       .modiChk1.Checked = True
                       Assert.True(.azmCheck05.Visible AndAlso .azmCheck16.Visible AndAlso .azmCheck11.Visible)
                       ' Ticking modiChk2 must hide azmCheck05 and show modiChk6.
                       .modiChk2.Checked = True
                       Assert.False(.azmCheck05.Visible)
                       Assert.True(.modiChk6.Visible)
                       .modiChk3.Checked = True
                       .modiChk4.Checked = True
                       Assert.False(.azmCheck06.Visible OrElse .modiChk6.Visible OrElse .azmCheck11.Visible OrElse .azmUpDown7.Visible)
                       Assert.True(.azmCheck16.Visible AndAlso .Label4.Visible)
                       ' Going back to azmOpt10 hides modiChk1, azmGrp1B and azmCheck16, and shows
                       ' azmGrp1D.
                       .azmOpt10.Checked = True
                       Assert.False(.modiChk1.Visible OrElse .azmGrp1B.Visible OrElse .azmCheck16.Visible)
                       Assert.True(.azmGrp1D.Visible)
                       ' From variant 3 to 2, a ticked modiChk4 no longer counts.
                       .azmOpt12.Checked = True
                       ' modiChk4 stays ticked while the other three clear. After the switch to
                       ' azmOpt11, both it and azmCheck16 must be hidden.
                       For Each m In {.modiChk1, .modiChk2, .modiChk3}
                           m.Checked = False
                       Next
                       .azmOpt11.Checked = True
                       Assert.False(.modiChk4.Visible OrElse .azmCheck16.Visible)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub BitButtonsFollowSxDatAndLockTheirPartners()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   ' Prog.Field hands out the program's own sxDat array. Values set here are what
                   ' the buttons show, and clicks change them in place.
                   Dim sxDat As Byte() = CType(Prog.Field("sxDat"), Byte())
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       sxDat(12) = 1
                       sxDat(7) = 3
                       .TabControl1.SelectedIndex = 1
                       .modiChk1.Checked = False
                       .azmOpt12.Checked = True
                       Assert.Equal({"I", "D", " ", "B", "D"}, {.sw01.Text, .sw02.Text, .sw33.Text, .sw34.Text, .sw35.Text})
                       Assert.False(.sw33.Enabled)
                       Assert.True(.sw34.Enabled)
                       ' Clicking sw01 clears sxDat(12) to 0 and shows D. It also frees its
                       ' partner sw33, which then reads D as well, while sxDat(7) stays 3.
                       .sw01.PerformClick()
                       Assert.Equal({"D", "D"}, {.sw01.Text, .sw33.Text})
                       Assert.True(.sw33.Enabled)
                       Assert.Equal({0, 3}, {sxDat(12), sxDat(7)})
                       ' sw34 clears the 2 bit of sxDat(7), so 3 becomes 1.
                       .sw34.PerformClick()
                       Assert.Equal(1, sxDat(7))
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub NumberFieldsWriteSxDatOnlyWhileShown()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   Dim sxDat As Byte() = CType(Prog.Field("sxDat"), Byte())
                   With Ui.Form
                       .TabControl1.SelectedIndex = 1
                       .azmOpt10.Checked = True
                       sxDat(2) = 60
                       ' Each value flips between 77 and 78, so it always differs from the current
                       ' one. The hidden azmUpDown3 must leave sxDat(2) at 60, while azmUpDown2's
                       ' value must land in sxDat(1).
                       .azmUpDown3.Value = If(.azmUpDown3.Value = 77, 78, 77)
                       Assert.Equal(60, sxDat(2))
                       .azmUpDown2.Value = If(.azmUpDown2.Value = 77, 78, 77)
                       Assert.Equal(.azmUpDown2.Value, sxDat(1))
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ServoListsAndParameterNumbersPerDecoderType()
        Ui.Run(Sub()
                   Prog.Disconnect()
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       ' The fifth decoder type lists six servo entries, the last two being pairs,
                       ' and shows Check6. Under the third type with the second servo, the Tags of
                       ' Check2 to Check7 hold parameter numbers 7 to 11.
                       .cboType.SelectedIndex = 4
                       Assert.Equal({"Servo1", "Servo2", "Servo3", "Servo4", "Servo5+6", "Servo7+8"}, .cboServ.Items.Cast(Of String)())
                       Assert.True(.Check6.Visible)
                       .cboType.SelectedIndex = 2
                       .cboServ.SelectedIndex = 1
                       Assert.Equal({7, 8, 9, 10, 11}, {.Check2.Tag, .Check3.Tag, .Check4.Tag, .Check6.Tag, .Check7.Tag}.Select(Function(o) CInt(o)).ToArray())
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ServoTestBitsPerDecoderType()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cboType.SelectedIndex = 2
                       .cboServ.SelectedIndex = 1
                       ' Each test button writes servo bits to channel 0, which SxDevice logs as
                       ' eight binary digits. After zero writes are dropped, the patterns must
                       ' appear in click order.
                       .cmdTest2.PerformClick()
                       .cboType.SelectedIndex = 3
                       .cboServ.SelectedIndex = 5
                       .cmdTest3.PerformClick()
                       .cboType.SelectedIndex = 4
                       .cboServ.SelectedIndex = 2
                       .cmdTest1.PerformClick()
                   End With
                   ' The device prints from its own process, so the test waits for the last
                   ' pattern before reading the log.
                   Ui.WaitFor(Function() Device.Saw("servo test bits 00000100"))
                   ' Each log line ends with the note, so its last eight characters are the bit
                   ' pattern.
                   Dim bits = Device.Log().Where(Function(l) l.Contains("servo test bits") AndAlso Not l.EndsWith("00000000")).Select(Function(l) l.Substring(l.Length - 8))
                   Assert.Equal({"00001000", "11000000", "00000100"}, bits)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramAzmPutsTheVariantIntoBitsOfParameter4()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   Dim sxDat As Byte() = CType(Prog.Field("sxDat"), Byte())
                   With Ui.Form
                       .TabControl1.SelectedIndex = 1
                       ' After cmdResetAll, only azmCheck04 is ticked, so programming writes
                       ' parameter 4 from sxDat(4) with the variant bits put in.
                       .cmdResetAll.PerformClick()
                       .azmCheck04.Checked = True
                       .azmOpt11.Checked = True
                       ' Starting from 0 with azmOpt11, the device must see 5. Starting from &HF
                       ' (15) with azmOpt12, it must see 11: only the 4 bit changes, and the other
                       ' bits keep their sxDat(4) value.
                       sxDat(4) = 0
                       .cmdProg.PerformClick()
                       .azmOpt12.Checked = True
                       sxDat(4) = &HF
                       .cmdProg.PerformClick()
                       Assert.Equal(R.String15, .ToolStripStatusLabel2.Text)
                   End With
                   Assert.True(Device.Saw("parameter 4 = 5"))
                   Assert.True(Device.Saw("parameter 4 = 11"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramReportsNothingTickedAndAVerifyMismatch()
        Ui.Run(Sub()
                   Prog.Connect(1)
                   With Ui.Form
                       .TabControl1.SelectedIndex = 0
                       .cmdResetAll.PerformClick()
                       ' With nothing ticked, programming only reports String12.
                       .cmdProg.PerformClick()
                       Assert.Equal(R.String12, .ToolStripStatusLabel2.Text)
                       ' With type 3 and the first servo, Check6 addresses parameter 5 as Check5 does.
                       .cboType.SelectedIndex = 2
                       .cboServ.SelectedIndex = 0
                       ' Check5 and Check6 both write parameter 5, first 10 and then 20. One
                       ' read-back can't match both fields, so the status must end in the mismatch
                       ' text, and cmdProg is enabled again afterwards.
                       .UpDown5.Value = 10
                       .UpDown6.Value = 20
                       .Check5.Checked = True
                       .Check6.Checked = True
                       .cmdProg.PerformClick()
                       Assert.Equal(R.String16 & "SD8verifyU5", .ToolStripStatusLabel2.Text)
                       Assert.True(.cmdProg.Enabled)
                   End With
               End Sub)
    End Sub
End Class
