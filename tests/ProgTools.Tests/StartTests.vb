Imports System.Reflection
Imports System.Threading
Imports ProgTools

''' <summary>
''' Each test here runs on the Ui module's one STA worker thread, so the default form made at start
''' is the same instance that UseTests later drives through Ui.Form.
''' </summary>
Public Class StartTests
    ' The start makes the default frmProgTools its main form; it opens with the texts and
    ' lists of the saved culture (en-GB while none is saved).
    <Fact>
    Public Sub StartShowsTheDefaultFormInTheSavedLanguage()
        Ui.Run(Sub()
                   Device.Start(1)
                   Dim app As New ProgTools.My.MyApplication()
                   Dim t As Type = GetType(ProgTools.My.MyApplication)
                   ' OnCreateMainForm is not public, so reflection calls it on a fresh
                   ' MyApplication the way start-up does; it is what sets MainForm.
                   t.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
                   ' Assert.Same shows that the main form is the My.Forms default instance itself,
                   ' not a new frmProgTools.
                   Assert.Same(Global.ProgTools.My.MyProject.Forms.frmProgTools, t.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app))
                   Dim f As frmProgTools = Ui.Form
                   Assert.True(f.Visible)
                   Assert.Equal("en-GB", Thread.CurrentThread.CurrentUICulture.Name)
                   Assert.Equal("SD8 / AZM decoder programming", f.Text)
                   Assert.Equal("Read", f.cmdRead.Text)
                   ' The five entries line up with Prog.ConnectTo, which selects central type n as
                   ' index n - 1.
                   Assert.Equal(5, f.cboZentrale.Items.Count)
                   Assert.Equal("SD8 – 8 servos", f.cboType.Items(0))
                   Assert.Equal({"English", "Deutsch", "日本語"}, f.cboSprache.Items.Cast(Of String)().ToArray())
                   Assert.Equal(0, f.cboSprache.SelectedIndex)
                   Assert.Contains(Device.Port, f.cboPort.Items.Cast(Of String)())
                   ' Only the size of the image is compared, not the image object.
                   Assert.Equal(ProgTools.My.Resources.SpgAus.Size, f.ToolStripButtonStop.Image.Size)
               End Sub)
    End Sub
End Class
