' Startup and connection handling for the programming form. Settings kept with
' GetSetting/SaveSetting under "SD8V2"/"setup" are read by the constructor and Load, and written
' back by FormClosing and the property setters. The New toolbar button reopens the serial port at
' the baud rate chosen in cboZentrale. It then runs a check that depends on the central type
' before SpgCheck and DecProg. The azimuth tab keeps the bits of sxDat(4) and its radio buttons
' and check boxes in step.
Imports System.Threading
Imports System.IO.Ports
Imports System.Globalization

Partial Public Class frmProgTools
    Inherits System.Windows.Forms.Form

#Region "Window properties"
    ''' <summary>
    ''' Each read goes to the stored setting again and caches it in _serport. An empty setting
    ''' yields "COM1". The setter saves at once.
    ''' </summary>
    Private Property serport() As String
        Get
            If GetSetting("SD8V2", "setup", "sp", "") = String.Empty Then
                _serport = "COM1"
            Else
                _serport = GetSetting("SD8V2", "setup", "sp", "")
            End If
            Return _serport
        End Get
        Set(ByVal value As String)
            _serport = value
            SaveSetting("SD8V2", "setup", "sp", _serport)
        End Set
    End Property

    ''' <summary>
    ''' An empty setting centres the form on the screen that holds it. Otherwise the stored text is
    ''' parsed with Val.
    ''' </summary>
    Private Property pLeft() As Integer
        Get
            If GetSetting("SD8V2", "setup", "pL", "") = String.Empty Then
                ' Example: working area Left 0 and Width 1920, form Width 800, gives 0 + CInt(960
                ' - 400) = 560.
                _pLeft = System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Left + CInt(System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Width / 2 - Me.Width / 2)
            Else
                ' Str in the setter writes non-negative numbers with a leading space, which Val
                ' ignores when reading back.
                _pLeft = Val(GetSetting("SD8V2", "setup", "pL", ""))
            End If
            Return _pLeft
        End Get
        Set(ByVal value As Integer)
            _pLeft = value
            SaveSetting("SD8V2", "setup", "pL", Str(_pLeft))
        End Set
    End Property

    ''' <summary>
    ''' Same scheme as pLeft on the vertical axis, centring on the working area height when nothing
    ''' is stored.
    ''' </summary>
    Private Property pTop() As Integer
        Get
            If GetSetting("SD8V2", "setup", "pT", "") = String.Empty Then
                _pTop = System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Top + CInt(System.Windows.Forms.Screen.FromControl(Me).WorkingArea.Height / 2 - Me.Height / 2)
            Else
                _pTop = Val(GetSetting("SD8V2", "setup", "pT", ""))
            End If
            Return _pTop
        End Get
        Set(ByVal value As Integer)
            _pTop = value
            SaveSetting("SD8V2", "setup", "pT", Str(_pTop))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 1 when unset. Load treats values below 1 as 1 before using them as a combo
    ''' index.
    ''' </summary>
    Private Property DecoderType() As Integer
        Get
            If GetSetting("SD8V2", "setup", "dt", "") = String.Empty Then
                _decType = 1
            Else
                _decType = Val(GetSetting("SD8V2", "setup", "dt", ""))
            End If
            Return _decType
        End Get
        Set(ByVal value As Integer)
            _decType = value
            SaveSetting("SD8V2", "setup", "dt", Str(_decType))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 1 when unset. The value is the 1-based index of cboZentrale.
    ''' </summary>
    Private Property zCode() As Integer
        Get
            If GetSetting("SD8V2", "setup", "zC", "") = String.Empty Then
                _zentCD = 1
            Else
                _zentCD = Val(GetSetting("SD8V2", "setup", "zC", ""))
            End If
            Return _zentCD
        End Get
        Set(ByVal value As Integer)
            _zentCD = value
            SaveSetting("SD8V2", "setup", "zC", Str(_zentCD))
        End Set
    End Property

    ''' <summary>
    ''' Stored bus number, 0 when unset. Public, and written by the bus radio handlers as well as
    ''' FormClosing.
    ''' </summary>
    Public Property bOpt() As Integer
        Get
            If GetSetting("SD8V2", "setup", "Bus", "") = String.Empty Then
                _busNR = 0
            Else
                _busNR = Val(GetSetting("SD8V2", "setup", "Bus", ""))
            End If
            Return _busNR
        End Get
        Set(ByVal value As Integer)
            _busNR = value
            SaveSetting("SD8V2", "setup", "Bus", Str(_busNR))
        End Set
    End Property

    ''' <summary>
    ''' Tab index restored in Load and saved on a normal close. 0 when unset.
    ''' </summary>
    Public Property tabix() As Integer
        Get
            If GetSetting("SD8V2", "setup", "Tab", "") = String.Empty Then
                _tabix = 0
            Else
                _tabix = Val(GetSetting("SD8V2", "setup", "Tab", ""))
            End If
            Return _tabix
        End Get
        Set(ByVal value As Integer)
            _tabix = value
            SaveSetting("SD8V2", "setup", "Tab", Str(_tabix))
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The culture must be set before InitializeComponent so that the designer's localized
    ''' resources load in the chosen language.
    ''' </summary>
    Public Sub New()

        If GetSetting("SD8V2", "setup", "CultInfo", "") = String.Empty Then
            CultInfo = "en-GB"
        Else
            CultInfo = GetSetting("SD8V2", "setup", "CultInfo", "")
        End If
        ' Passing False for useUserOverride ignores the user's own regional overrides for this
        ' culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo(CultInfo, False)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(CultInfo, False)

        ' The designer's Option10.Checked raises Option10_CheckedChanged, which saves bus 0; the
        ' saved bus is put back for Load.
        Dim savedBus As Integer = bOpt
        InitializeComponent()
        bOpt = savedBus

    End Sub

    ''' <summary>
    ''' AbnormalEnde makes FormClosing return at once, so nothing is saved and no dialog appears. If
    ''' Close or Abort throws, End stops the process.
    ''' </summary>
    Public Sub AbnormalEnd()
        Try
            AbnormalEnde = True
            Me.Close()
            Thread.CurrentThread.Abort()
        Catch ex As Exception
            End
        End Try
    End Sub

    ''' <summary>
    ''' On a normal close the settings are saved before the hardware query. Even a close that the
    ''' user then refuses has already stored position, type, port and bus.
    ''' </summary>
    Private Sub frmProgTools_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' CancelEnde is set by a language restart, whose close skips saving and the power check.
        If CancelEnde Then
            Exit Sub
        Else
            If AbnormalEnde Then Exit Sub
        End If

        pLeft = Me.Left
        pTop = Me.Top
        zCode = zC
        DecoderType = dt
        serport = portname
        bOpt = sxBus
        tabix = TabControl1.SelectedIndex

        Dim serialOK As Boolean
        Dim regValue As Byte
        ' Register 0 is written with 0 before register 106 is read. The result of the read is not
        ' checked against serialOK, so a failed read leaves regValue at 0 and no prompt appears.
        SerCom.SXwriteCMD(sxBus, 0, 0, zC, serialOK)
        SerCom.SXreadCMD(sxBus, 106, regValue, zC, serialOK)

        ' Any nonzero result of regValue And 32 counts as True. The OK/Cancel question can then
        ' veto the close.
        If regValue And 32 Then
            System.Media.SystemSounds.Exclamation.Play()
            If MessageBox.Show(Me, My.Resources.ErrorString6, My.Resources.ErrorString7, MessageBoxButtons.OKCancel, _
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If

        ' End stops the process at once, so the port is closed here first; a refused close keeps
        ' both.
        If Not (e.Cancel) Then
            SerCom.SerialPort1.Close()
            End
        End If

    End Sub

    ''' <summary>
    ''' Order matters here. The culture is probed first, then the combos are set with their handlers
    ''' muted or primed. The form is placed, the bus is resolved, and sxDat and the azimuth controls
    ''' get their defaults.
    ''' </summary>
    Private Sub frmProgTools_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        jaExists = False
        ' jaExists is true only if the runtime lists a neutral culture with ISO code "ja".
        ' cboSprache_SelectedIndexChanged needs it before it accepts Japanese.
        Dim arCI As CultureInfo() = CultureInfo.GetCultures(CultureTypes.NeutralCultures)
        For i As Integer = 0 To arCI.Length - 1
            Dim ci As CultureInfo = arCI(i)
            If ci.TwoLetterISOLanguageName = "ja" Then jaExists = True : Exit For
        Next

        ' chgLanguage makes cboSprache_SelectedIndexChanged return at once, so setting the index
        ' here neither saves a culture nor restarts.
        chgLanguage = True
        If CultInfo = "de-DE" Then
            cboSprache.SelectedIndex = 1
        Else
            cboSprache.SelectedIndex = 0
        End If
        ' Checked after the de-DE test, so "ja-JP" overrides the index 0 set just above. Any other
        ' stored culture shows as index 0.
        If CultInfo = "ja-JP" Then cboSprache.SelectedIndex = 2
        chgLanguage = False

        ' A position within 50 pixels of the right or bottom edge of the primary screen, or beyond
        ' it, is reset to 0. Through the setter this also stores the 0.
        If pLeft > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - 50 Then pLeft = 0
        If pTop > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 50 Then pTop = 0
        Me.Left = pLeft
        Me.Top = pTop

        Me.TopMost = True

        zC = zCode

        dt = DecoderType

        portname = serport

        If zC < 1 Then zC = 1
        ' Setting the index raises cboZentrale_SelectedIndexChanged when it changes. That handler
        ' fixes baudspeed and whether the bus choice is offered, and Option10.Enabled below
        ' depends on it.
        cboZentrale.SelectedIndex = zC - 1
        dt = DecoderType
        If dt < 1 Then dt = 1

        cboType.SelectedIndex = dt - 1

        SetPortComb()

        ' bOpt still holds the bus that the constructor restored, because the designer's Option10
        ' event would otherwise have saved 0.
        sxBus = CByte(bOpt)

        ' Bus 1 is kept only where the central type offers it, so types 3 and 4 always use bus 0.
        ' Option10 is enabled exactly when Option11 is shown; Visible reads False before the form is.
        If Option10.Enabled And sxBus <> 0 Then
            sxBus = 1
            Option11.Checked = True
        Else
            sxBus = 0
            Option10.Checked = True
        End If

        ' ReDim gives 17 elements, indices 0 to 16. Elements not assigned below stay 0.
        ReDim sxDat(16)
        sxDat(0) = 50 : sxDat(1) = 51 : sxDat(2) = 52 : sxDat(3) = 53
        sxDat(5) = 50 : sxDat(6) = 50
        sxDat(11) = 50
        sxDat(16) = 20

        sxDat(4) = 0

        ToolStripButtonStop.Image = My.Resources.SpgAus
        ToolStripButtonStop.Enabled = False

        TabControl1.SelectedIndex = tabix

        ' Checking azmOpt10 runs its handler, which sets OptIx to 1 and calls azmGUI, but only if
        ' it was not already checked.
        azmOpt10.Checked = True
        azmGUIupdate = False
        UpDown0.Value = 72
        UpDown1.Value = 129
        UpDown4.Value = 50
        UpDown5.Value = 0
        UpDown2.Value = 50
        UpDown3.Value = 80
        UpDown6.Value = 0
        UpDown7.Value = 0


        RdWrtActive = False

        ' Clearing both flags here means a restart or abnormal end earlier in this run never stops
        ' a later close from saving.
        CancelEnde = False
        AbnormalEnde = False

    End Sub

    ''' <summary>
    ''' Fills cboPort with the serial ports present and selects the stored one. If the stored port
    ''' is not present, the first port is selected, and portname is overwritten with whatever ends
    ''' up selected.
    ''' </summary>
    Private Sub SetPortComb()

        Dim indx = 0, i = 0

        cboPort.Items.Clear()
        For Each portItem As String In My.Computer.Ports.SerialPortNames
            cboPort.Items.Add(portItem)
            ' Example: ports COM3 and COM5 with portname "COM5" give indx 1. With portname "COM1",
            ' indx stays 0 and COM3 is used.
            If portItem = portname Then indx = i
            i += 1
        Next

        ' With no serial port at all, the program shows the error and ends immediately, without
        ' FormClosing's saving.
        If i = 0 Then
            MessageBox.Show(Me, My.Resources.ErrorString3, My.Resources.ErrorString4, MessageBoxButtons.OK, _
                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End
        End If

        cboPort.SelectedIndex = indx
        portname = cboPort.Text

    End Sub

    ''' <summary>
    ''' The culture is saved before the restart question. Answering Cancel keeps the new setting,
    ''' which the constructor then applies on the next start.
    ''' </summary>
    Private Sub cboSprache_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSprache.SelectedIndexChanged

        If chgLanguage Then Exit Sub

        Select Case (cboSprache.SelectedIndex)
            Case 0
                SaveSetting("SD8V2", "setup", "CultInfo", "en-GB")
            Case 1
                SaveSetting("SD8V2", "setup", "CultInfo", "de-DE")
            Case 2
                ' Japanese is refused when Load found no "ja" culture. In that case nothing is
                ' saved and no restart is offered.
                If Not jaExists Then
                    MessageBox.Show(Me, My.Resources.ErrorString1, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
                SaveSetting("SD8V2", "setup", "CultInfo", "ja-JP")
        End Select

        If MessageBox.Show(Me, My.Resources.ErrorString2, Me.Text, MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Cancel Then Exit Sub

        If SerCom.SerialPort1.IsOpen Then SerCom.SerialPort1.Close()

        ' CancelEnde makes the FormClosing raised by Application.Restart skip saving, the register
        ' query and End.
        CancelEnde = True
        Application.Restart()

    End Sub

    ''' <summary>
    ''' Connect sequence: reopen the port at the current baudspeed and identify the interface by
    ''' central type. Types 1 and 2 query a version, type 5 runs a write/read-back test, and types 3
    ''' and 4 go straight to ProgModeCheck. SpgCheck then runs, followed by DecProg.
    ''' </summary>
    Private Sub ToolStripButtonNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonNew.Click

        Dim regValue As Byte
        Dim vers As Single, prot As String
        Dim serialOK As Boolean

        cmdRead.Enabled = False
        cmdProg.Enabled = False
        cmdReset.Enabled = False

        If SerCom.SerialPort1.IsOpen Then SerCom.SerialPort1.Close()

        portname = cboPort.Text
        ' The port is always closed and reopened so that a changed cboPort entry or baudspeed
        ' takes effect. Failure is detected only through IsOpen.
        SerCom.PortIni(portname, baudspeed)

        If Not SerCom.SerialPort1.IsOpen Then
            ToolStripStatusLabel1.Text = My.Resources.ErrorString5
            ToolStripStatusLabel2.Text = ""
            Exit Sub
        End If

        ToolStripButtonStop.Enabled = False
        IstVerbunden = False

        ToolStripStatusLabel1.Text = My.Resources.String1
        ToolStripStatusLabel2.Text = ""

        ' Types 1 and 2 both show the FCC or MiniFCC version. Type 2 then falls through
        ' ProgModeCheck, where zC > 1 replaces that label with the SX-Interface text.
        If (zC = 1 Or zC = 2) Then

            prot = ""
            SerCom.Version(129, regValue, vers, prot, serialOK)

            If Not serialOK Then
                ToolStripStatusLabel1.Text = My.Resources.String21 'Kein Interface gefunden
                Exit Sub
            End If

            Dim s = "FCC "

            ' A first reply of 252 selects a second Version query with 145, and the label changes
            ' to MiniFCC. That second call's serialOK is not checked before vers is shown.
            If regValue = 252 Then
                SerCom.Version(145, regValue, vers, prot, serialOK)
                s = "MiniFCC "
            End If
            ToolStripStatusLabel1.Text = s & "Vers." & FormatNumber(vers, 2) & " / " & portname & " / " & baudspeed & " Baud"

            GoTo ProgModeCheck

        ElseIf zC = 5 Then

            ' Type 5 sets register 126 to 0 and then flips register 127 between 0 and 128. If the
            ' value read back after Verzoegerung(300) differs from the one written, programming
            ' over this bus is reported as impossible.
            ToolStripStatusLabel2.Text = "Wait..."

            SerCom.SXreadCMD(sxBus, 127, regValue, 5, serialOK)
            SerCom.SXwriteCMD(sxBus, 126, 0, 5, serialOK)
            Dim readBack As Byte
            SerCom.SXreadCMD(sxBus, 127, readBack, 5, serialOK)
            ' Example: a read of 0 writes 128, and 128 must come back. Any nonzero read writes 0
            ' instead.
            If readBack = 0 Then
                regValue = 128
            Else
                regValue = 0
            End If
            SerCom.SXwriteCMD(sxBus, 127, regValue, 5, serialOK)
            Verzoegerung(300)
            SerCom.SXreadCMD(sxBus, 127, readBack, 5, serialOK)
            If readBack <> regValue Then
                ToolStripStatusLabel2.Text = My.Resources.String19 'Programmieren mit SXBus nicht möglich
                Exit Sub
            End If

            ' Flipping once more restores register 127 to the value it had before the test.
            ' Example: original 0, test wrote 128, now 0 is written.
            If readBack = 0 Then
                regValue = 128
            Else
                regValue = 0
            End If
            SerCom.SXwriteCMD(sxBus, 127, regValue, 5, serialOK)
            ' Register 126 is set back to the chosen bus, after being 0 during the test. Type 5
            ' then skips ProgModeCheck.
            SerCom.SXwriteCMD(sxBus, 126, sxBus, 5, serialOK)

            ToolStripStatusLabel1.Text = "RMX/SLX / " & portname & " / " & baudspeed & " Baud"

            GoTo PowerCheck

        End If

' Reached by types 1 to 4. Register 109 must have bit 32 set, or the connection stops here without
' running SpgCheck.
ProgModeCheck:

        SerCom.SXreadCMD(sxBus, 109, regValue, zC, serialOK)

        If Not serialOK Then NoConnect() : Exit Sub

        If (regValue And 32) <> 32 Then  'Betriebsmodus Programmiermodus aktiv?
            ToolStripStatusLabel2.Text = My.Resources.String20 'Decoder nicht im Programmiermodus
            Exit Sub
        End If

        If zC > 1 Then
            ToolStripStatusLabel1.Text = "SX-Interface / " & portname & " / " & baudspeed & " Baud"

        End If

PowerCheck:

        ' SpgCheck sets serialOK; false means the power state could not be read.
        SpgCheck(serialOK)

        If Not serialOK Then NoConnect() : Exit Sub

        DecProg()

    End Sub

    ''' <summary>
    ''' Shared failure path. It reports the error, closes the port and disables the stop button, so
    ''' the New button must be used again to reconnect.
    ''' </summary>
    Private Sub NoConnect()

        ToolStripStatusLabel2.Text = My.Resources.String23 'Verbindung nicht möglich
        ToolStripStatusLabel1.Text = My.Resources.String22 'Serielle Schnittstelle prüfen....
        System.Media.SystemSounds.Hand.Play()
        SerCom.SerialPort1.Close()
        ToolStripButtonStop.Enabled = False

    End Sub

    ''' <summary>
    ''' Toggles register 127: 0 when SpgEin is set, 128 otherwise. SpgCheck then reads the actual
    ''' state back rather than trusting the write.
    ''' </summary>
    Private Sub ToolStripButtonStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonStop.Click

        Dim ddat As Byte
        Dim serialOK As Boolean

        If SpgEin Then
            ddat = 0 : serialOK = False
        Else
            ddat = 128 : serialOK = True
        End If

        SerCom.SXwriteCMD(sxBus, 127, ddat, zC, serialOK)

        SpgCheck(serialOK)

        If Not serialOK Then NoConnect() : Exit Sub

        DecProg()

    End Sub

    ''' <summary>
    ''' After Verzoegerung(400), reads register 127 with TF preset to True. A failed read returns
    ''' with TF False and leaves SpgEin, the buttons and IstVerbunden unchanged.
    ''' </summary>
    Private Sub SpgCheck(ByRef TF As Boolean)

        Dim vdata As Byte

        Verzoegerung(400)

        TF = True
        SerCom.SXreadCMD(sxBus, 127, vdata, zC, TF)
        If Not TF Then Exit Sub

        ' A Byte used as a condition is True for any nonzero value, not just 128.
        If vdata Then

            SpgEin = True

            cmdRead.Enabled = False
            cmdProg.Enabled = False
            cmdReset.Enabled = False

            ToolStripButtonStop.Image = My.Resources.SpgAus
            ToolStripButtonStop.ToolTipText = My.Resources.String17 'Steuerspannung abschalten
            ' While RdWrtActive, a nonzero state ends the read/write. It clears the display and
            ' returns before the stop button is enabled and before IstVerbunden is set.
            If RdWrtActive Then
                ErrDisplay(" ")
                RdWrtActive = False
                Exit Sub
            End If

        Else
            SpgEin = False
            ToolStripButtonStop.Image = My.Resources.SpgEin
            ToolStripButtonStop.ToolTipText = My.Resources.String18
        End If

        ' Reached for a zero state, or for a nonzero one outside a read/write. Only here is the
        ' link counted as connected.
        ToolStripButtonStop.Enabled = True
        IstVerbunden = True

    End Sub
    ''' <summary>
    ''' Acts only on the button that becomes checked, since unchecking also raises CheckedChanged.
    ''' It stores bus 0 and, for type 5, tells register 126 at once.
    ''' </summary>
    Private Sub Option10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option10.CheckedChanged

        Dim serialOK As Boolean

        If Not Option10.Checked Then Exit Sub

        sxBus = 0

        bOpt = sxBus

        ' The result in serialOK is ignored, so a failed write leaves only the saved setting
        ' changed.
        If zC = 5 Then SerCom.SXwriteCMD(sxBus, 126, sxBus, zC, serialOK)

    End Sub

    Private Sub Option11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option11.CheckedChanged

        Dim serialOK As Boolean

        If Not Option11.Checked Then Exit Sub

        sxBus = 1

        bOpt = sxBus

        If zC = 5 Then SerCom.SXwriteCMD(sxBus, 126, sxBus, zC, serialOK)

    End Sub

    ''' <summary>
    ''' Deriving zC here and saving it through zCode means every change of central type is persisted
    ''' immediately.
    ''' </summary>
    Private Sub cboZentrale_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboZentrale.SelectedIndexChanged

        zC = cboZentrale.SelectedIndex + 1
        zCode = zC

        ' Types 1 and 2 use 230400 Baud, types 3 and 4 use 19200, and every other type uses 57600.
        ' The rate applies at the next PortIni in ToolStripButtonNew_Click.
        baudspeed = 57600
        If zC = 1 Or zC = 2 Then baudspeed = 230400
        If zC = 3 Or zC = 4 Then baudspeed = 19200

        Dim busChoice As Boolean

        ' Indices 2 and 3 are types 3 and 4, which offer no bus choice.
        If cboZentrale.SelectedIndex = 2 Or cboZentrale.SelectedIndex = 3 Then
            busChoice = False
        Else
            busChoice = True
        End If

        ' Forcing bus 0 first means a hidden Option11 can never stay selected. If Option10 was not
        ' already checked, its handler also saves bus 0.
        Option10.Checked = True

        Option11.Visible = busChoice
        Option10.Enabled = busChoice

    End Sub

    ''' <summary>
    ''' Only tab 1, the azimuth tab, needs work. Other tabs change nothing here, although the index
    ''' is saved on close.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged

        Select Case (TabControl1.SelectedIndex)
            Case 0
            Case 1
                ' If azmOpt10 is unchecked, checking it lets its handler call azmGUI. Otherwise
                ' the controls are refreshed from sxDat(4) directly. Either way azmDataSet
                ' follows.
                If Not azmOpt10.Checked Then
                    azmOpt10.Checked = True
                Else
                    azmGUIpreset() : azmGUI()
                End If
                azmDataSet()
            Case Else
        End Select

    End Sub

#Region "Radio buttons for azimuth window"
    ''' <summary>
    ''' Each radio handler acts only when its button becomes checked. It records OptIx 1, 2 or 3 and
    ''' redraws through azmGUI.
    ''' </summary>
    Private Sub azmOpt10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmOpt10.CheckedChanged
        If Not azmOpt10.Checked Then Exit Sub
        OptIx = 1
        azmGUI()
    End Sub

    Private Sub azmOpt11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmOpt11.CheckedChanged
        If Not azmOpt11.Checked Then Exit Sub
        OptIx = 2
        azmGUI()
    End Sub
    Private Sub azmOpt12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles azmOpt12.CheckedChanged
        If Not azmOpt12.Checked Then Exit Sub
        OptIx = 3
        azmGUI()
    End Sub
#End Region

#Region "Check boxes for CV29 in azimuth window"
    ''' <summary>
    ''' Each check box owns one bit of sxDat(4): modiChk1 owns &amp;H10, modiChk2 &amp;H20, modiChk3
    ''' &amp;H40, modiChk4 &amp;H80, modiChk5 &amp;H8 and modiChk6 &amp;H2. The AND masks are the
    ''' complements, so no other bit changes.
    ''' </summary>
    Private Sub modiChk1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles modiChk1.CheckedChanged
        If modiChk1.Checked Then
            sxDat(4) = sxDat(4) Or &H10
        Else
            sxDat(4) = sxDat(4) And &HEF
        End If
        azmGUI()
    End Sub

    Private Sub modiChk2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles modiChk2.CheckedChanged
        If modiChk2.Checked Then
            sxDat(4) = sxDat(4) Or &H20
        Else
            sxDat(4) = sxDat(4) And &HDF
        End If
        azmGUI()
    End Sub

    Private Sub modiChk3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles modiChk3.CheckedChanged
        If modiChk3.Checked Then
            sxDat(4) = sxDat(4) Or &H40
        Else
            sxDat(4) = sxDat(4) And &HBF
        End If
        azmGUI()
    End Sub

    Private Sub modiChk4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles modiChk4.CheckedChanged
        If modiChk4.Checked Then
            sxDat(4) = sxDat(4) Or &H80
        Else
            sxDat(4) = sxDat(4) And &H7F
        End If
        azmGUI()
    End Sub

    Private Sub modiChk5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles modiChk5.CheckedChanged
        If modiChk5.Checked Then
            sxDat(4) = sxDat(4) Or &H8
        Else
            sxDat(4) = sxDat(4) And &HF7
        End If
        azmGUI()
    End Sub

    Private Sub modiChk6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles modiChk6.CheckedChanged
        If modiChk6.Checked Then
            sxDat(4) = sxDat(4) Or &H2
        Else
            sxDat(4) = sxDat(4) And &HFD
        End If
        azmGUI()
    End Sub
#End Region

    ''' <summary>
    ''' Sets every control from sxDat(4) while azmGUIupdate is True. Each check box assignment that
    ''' changes a value raises its handler, which rewrites the same bit and calls azmGUI.
    ''' </summary>
    Private Sub azmGUIpreset()

        azmGUIupdate = True

        ' Bits 0 and 2 (mask 5) choose the radio button: 0 gives azmOpt10, 5 gives azmOpt11 and 1
        ' gives azmOpt12. A value of 4 matches none, and the current selection stays.
        If (sxDat(4) And 5) = 0 Then azmOpt10.Checked = True
        If (sxDat(4) And 5) = 5 Then azmOpt11.Checked = True
        If (sxDat(4) And 5) = 1 Then azmOpt12.Checked = True

        ' Example: sxDat(4) = &H15 selects azmOpt11 because &H15 And 5 = 5, checks modiChk1 for
        ' &H10, and clears the other boxes.
        If CBool(sxDat(4) And &H10) Then
            modiChk1.Checked = True
        Else
            modiChk1.Checked = False
        End If
        If CBool(sxDat(4) And &H20) Then
            modiChk2.Checked = True
        Else
            modiChk2.Checked = False
        End If
        If CBool(sxDat(4) And &H40) Then
            modiChk3.Checked = True
        Else
            modiChk3.Checked = False
        End If
        If CBool(sxDat(4) And &H80) Then
            modiChk4.Checked = True
        Else
            modiChk4.Checked = False
        End If
        If CBool(sxDat(4) And &H8) Then
            modiChk5.Checked = True
        Else
            modiChk5.Checked = False
        End If
        If CBool(sxDat(4) And &H2) Then
            modiChk6.Checked = True
        Else
            modiChk6.Checked = False
        End If

        azmGUIupdate = False

    End Sub

End Class
