Imports System.IO
Imports ProgTools
Imports R = ProgTools.My.Resources

' Test helper: this test program run as a child process, "mono ProgTools.Tests.exe SCENARIO", for
' the jobs that end the process. It starts the program as the program's own start does, acts as
' a user at the first idle moment, and appends what it sees to the file named by CHILD_OUT.
Public Module Child
    Private scenario As String()

    Public Function Main(ByVal args As String()) As Integer
        scenario = args
        AddHandler Application.Idle, AddressOf FirstIdle
        ProgTools.My.MyApplication.Main(args)
        Return 0
    End Function

    Private Sub Say(ByVal line As String)
        File.AppendAllText(Environment.GetEnvironmentVariable("CHILD_OUT"), line & vbLf)
    End Sub

    Private Sub FirstIdle(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler Application.Idle, AddressOf FirstIdle
        Dim f As frmProgTools = Global.ProgTools.My.MyProject.Forms.frmProgTools
        Dim noted As Action(Of String) = Sub(c) Say("asked " & c)
        Select Case scenario(0)
            Case "show"
                Say(String.Join(" ", f.cboZentrale.SelectedIndex, f.cboType.SelectedIndex, f.TabControl1.SelectedIndex, f.Option11.Checked, f.Left, f.Top, f.cmdRead.Text))
                Environment.Exit(0)
            Case "close"
                Prog.ConnectTo(f, 5)
                f.Option11.PerformClick()
                f.cboType.SelectedIndex = 1
                f.TabControl1.SelectedIndex = 1
                f.Left = 40
                Later.Answer(R.ErrorString7, "Cancel", noted)
                f.cmdClose.PerformClick()
                Later.Answer(R.ErrorString7, "OK", noted)
                f.cmdClose.PerformClick()
                Say("not ended")
            Case "linefail"
                Prog.ConnectTo(f, 1)
                Say("connected")
                Process.Start("kill", scenario(1)).WaitForExit()
                System.Threading.Thread.Sleep(1000)
                Later.Answer("Serial Communication", "OK", noted)
                Later.Answer(R.ErrorString10, "OK", noted)
                f.ToolStripButtonStop.PerformClick()
                Say("not ended")
            Case "lang"
                If f.cboSprache.SelectedIndex = 1 Then
                    Say("restarted " & f.cmdRead.Text & " / " & f.cboZentrale.Items(0))
                    Environment.Exit(0)
                End If
                Later.Answer(f.Text, "OK", noted)
                f.cboSprache.SelectedIndex = 1
        End Select
    End Sub
End Module
