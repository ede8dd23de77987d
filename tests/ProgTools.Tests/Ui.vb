Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports ProgTools

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Test helper: every step runs on one thread, as the program runs on one UI thread.
Public Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Run(ByVal body As Action)
        Dim err As ExceptionDispatchInfo = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         err = ExceptionDispatchInfo.Capture(ex)
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("the UI thread is still busy, a dialog may be open")
        If err IsNot Nothing Then err.Throw()
    End Sub

    Private shown As Boolean

    ' The default instance that the start makes the main form, shown. The device runs first, so
    ' that the form's port list has its port.
    Public ReadOnly Property Form As frmProgTools
        Get
            If Not shown Then
                shown = True
                If Device.Log().Count = 0 Then Device.Start(1)
                Global.ProgTools.My.MyProject.Forms.frmProgTools.Show()
            End If
            Return Global.ProgTools.My.MyProject.Forms.frmProgTools
        End Get
    End Property

    ' Pumps the UI thread's messages until cond holds.
    Public Sub WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not cond()
            If DateTime.Now > limit Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub
End Module

Public Module Later
    ' Runs action once on the UI thread, inside whatever message loop is running, as soon as cond
    ' holds: a user's next click while a handler waits. Dispose the timer to call it off.
    Public Function Once(ByVal cond As Func(Of Boolean), ByVal action As Action) As System.Windows.Forms.Timer
        Dim t As New System.Windows.Forms.Timer()
        t.Interval = 50
        AddHandler t.Tick, Sub()
                               If Not cond() Then Exit Sub
                               t.Stop()
                               action()
                           End Sub
        t.Start()
        Return t
    End Function

    ' Answers the message box with this caption by clicking the named button, after noting it.
    Public Function Answer(ByVal caption As String, ByVal button As String, ByVal noted As Action(Of String)) As System.Windows.Forms.Timer
        Return Once(Function() Dialog(caption) IsNot Nothing,
                    Sub()
                        Dim f As Form = Dialog(caption)
                        noted(f.Text)
                        For Each c As Control In f.Controls
                            If TypeOf c Is Button AndAlso c.Text = button Then CType(c, Button).PerformClick()
                        Next
                    End Sub)
    End Function

    Private Function Dialog(ByVal caption As String) As Form
        For Each f As Form In Application.OpenForms
            If f.Text = caption AndAlso f.Modal Then Return f
        Next
        Return Nothing
    End Function
End Module

Public Module Prog
    ' A private field of the default form, as the handlers see it.
    Public Function Field(ByVal name As String) As Object
        Return GetType(frmProgTools).GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Ui.Form)
    End Function

    Public Function Saved(ByVal key As String) As String
        Return GetSetting("SD8V2", "setup", key, "").Trim()
    End Function

    ' Closes the program's port, so that no handler talks to a device that is about to go.
    Public Sub Disconnect()
        CType(Field("SerCom"), SerialComm).PortClose()
    End Sub

    ' What a user does: start the device, switch its track power off, pick port and central
    ' type and Connect, until the decoder is ready and Read is enabled.
    Public Sub Connect(ByVal type As Integer, Optional ByVal options As String = "")
        Disconnect()
        Device.Start(type, options)
        ConnectTo(Ui.Form, type)
    End Sub

    Public Sub ConnectTo(ByVal f As frmProgTools, ByVal type As Integer)
        Dim sc As New SerialComm()
        Dim ok As Boolean
        sc.PortIni(Device.Port, 19200)
        sc.SXwriteCMD(0, 127, 0, CShort(type), ok)
        sc.PortClose()
        f.cboPort.Text = Device.Port
        f.cboZentrale.SelectedIndex = type - 1
        f.ToolStripButtonNew.PerformClick()
    End Sub
End Module
