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
        ' Try/Finally makes sure the base Form dispose still runs if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components can also be Nothing if the designer never created a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs after the components are disposed, so the base Form releases its own resources
            ' last.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents azmGrp2D As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp2B As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp3D As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp3B As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp4D As System.Windows.Forms.GroupBox
    Friend WithEvents azmGrp4B As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch the form's
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ProgBar As System.Windows.Forms.ToolStripProgressBar

    Private _serport As String
    Private _tabix As Integer
    Private _pLeft As Integer
    Private _pTop As Integer
    Private _decType As Integer
    Private _zentCD As Integer
    Private _busNR As Integer
    Private dt As Integer
    Private zC As Integer
    Private verz As Single
    Private SpgEin As Boolean
    Private IstVerbunden As Boolean
    Private portname As String
    Private baudspeed As Integer
    Private wait As Boolean

    Private sxBus As Byte
    Private sxDat() As Byte

    Private chgLanguage As Boolean
    'The CultureInfo for german (anyway your system language)
    Private CultInfo As String
    Private jaExists As Boolean
    Private intPrevColor As Int64
    Private OptIx As Int16
    ''' <summary>
    ''' Created with the form, so each form instance holds its own SerialComm object.
    ''' </summary>
    Private SerCom As New SerialComm

    Private azmGUIupdate As Boolean
    Private CancelEnde As Boolean
    Private RdWrtActive As Boolean
    Private AbnormalEnde As Boolean

End Class
