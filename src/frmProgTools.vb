Imports System.Threading
Imports System.ComponentModel
Imports System.Globalization
Imports System.Resources


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProgTools
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when the call comes from the finalizer, and managed components
            ' must then be left alone. components is Nothing when the form holds no designer
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is always disposed, even when disposing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents azmGrp2D As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp2B As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp3D As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp3B As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp4D As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp4B As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly. Ticks are held back while that thread is busy.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value must stay between Minimum and Maximum. Setting it outside that range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ProgBar As System.Windows.Forms.ToolStripProgressBar

    ''' <summary>
    ''' This field starts as Nothing, not as an empty string, so code that reads it before
    ''' assignment must allow for that.
    ''' </summary>
    Private _serport As String
    ''' <summary>
    ''' Integer fields start at 0.
    ''' </summary>
    Private _tabix As Integer
    Private _pLeft As Integer
    Private _pTop As Integer
    Private _decType As Integer
    Private _zentCD As Integer
    Private _busNR As Integer
    Private dt As Integer
    Private zC As Integer
    ''' <summary>
    ''' A Single keeps only about seven significant digits.
    ''' </summary>
    Private verz As Single
    ''' <summary>
    ''' Boolean fields start as False when the form is created.
    ''' </summary>
    Private SpgEin As Boolean
    Private IstVerbunden As Boolean
    ''' <summary>
    ''' Like _serport, this is Nothing until assigned.
    ''' </summary>
    Private portname As String
    Private baudspeed As Integer
    Private wait As Boolean

    ''' <summary>
    ''' A Byte holds only 0 through 255. Converting a larger or negative value into it throws
    ''' OverflowException while integer overflow checks are on.
    ''' </summary>
    Private sxBus As Byte
    ''' <summary>
    ''' This array is declared without a size, so it is Nothing until code allocates it. Indexing it
    ''' or reading its Length before then throws a NullReferenceException.
    ''' </summary>
    Private sxDat() As Byte

    Private chgLanguage As Boolean
    'The CultureInfo for german (anyway your system language)
    Private CultInfo As String
    Private jaExists As Boolean
    ''' <summary>
    ''' An Int64 is wide enough to hold any Integer or UInteger value without overflow.
    ''' </summary>
    Private intPrevColor As Int64
    ''' <summary>
    ''' An Int16 holds only -32768 through 32767. Assigning a wider value outside that range throws
    ''' OverflowException.
    ''' </summary>
    Private OptIx As Int16
    Private SerCom As New SerialComm

    ''' <summary>
    ''' These flags also start as False.
    ''' </summary>
    Private azmGUIupdate As Boolean
    Private CancelEnde As Boolean
    Private RdWrtActive As Boolean
    Private AbnormalEnde As Boolean

End Class
