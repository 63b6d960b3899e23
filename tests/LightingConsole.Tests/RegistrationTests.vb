' Drives the registration and About screens through the shared ProgramFixture. Each p.Run lambda
' acts on the live forms, and p.Shown() afterwards returns the texts of the messages those runs
' displayed. The registration test depends on its order of steps: a blank password, then a
' cancelled confirmation, then an accepted one. An answer queued on MessageAnswers is consumed by
' a prompt in the next run.
Imports Microsoft.Win32

<Collection("Program")>
Public Class RegistrationTests
    Private ReadOnly p As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        p = fixture
    End Sub

    ''' <summary>
    ''' OpenSubKey returns Nothing while the subkey is absent, so the tests use Key() both to prove
    ''' that nothing was written and to read the stored value.
    ''' </summary>
    Private Shared Function Key() As RegistryKey
        Return Registry.CurrentUser.OpenSubKey("SOFTWARE\NorlaDor\belvelio_Lighting")
    End Function

    <Fact>
    Public Sub RegistrationWritesOnlyWhenConfirmedAndTheCheckStillRefuses()
        p.Run(Sub()
                  Forms.frmMain.mnuRegistration.PerformClick()
                  Assert.Equal(Environment.UserName, Forms.frmRegistration.lblUser.Text)
                  ' A blank password is refused and the form still closes, which gives the "can
                  ' not be blank" message checked after the run.
                  Forms.frmRegistration.txtPass.Text = ""
                  Forms.frmRegistration.btnSubmit.PerformClick()
                  Assert.False(Forms.frmRegistration.Visible)
              End Sub)
        Assert.Contains("Password can not be blank", p.Shown())
        ' The confirmation prompt in the next run receives this Cancel, so nothing reaches the
        ' registry and Key() stays Nothing.
        p.MessageAnswers.Enqueue(DialogResult.Cancel)
        p.Run(Sub()
                  Forms.frmMain.mnuRegistration.PerformClick()
                  Forms.frmRegistration.txtPass.Text = "not-a-key"
                  Forms.frmRegistration.btnSubmit.PerformClick()
                  Assert.Null(Key())
              End Sub)
        ' Without a queued Cancel the same submission is confirmed and stores its text under "pw".
        p.Run(Sub()
                  Forms.frmMain.mnuRegistration.PerformClick()
                  Forms.frmRegistration.txtPass.Text = "not-a-key"
                  Forms.frmRegistration.btnSubmit.PerformClick()
                  Assert.Equal("not-a-key", CStr(Key().GetValue("pw")))
                  ' Even with a stored value, the check still refuses it, so the history ends with
                  ' a DISABLED entry and the port stays at 0.
                  Assert.StartsWith("DISABLED", CStr(Forms.frmRun.lbHistory.Items(Forms.frmRun.lbHistory.Items.Count - 1)))
                  Assert.Equal("Command Console, Master fader & DMX output disabled", Forms.frmRun.Text)
                  Assert.Equal(0, CInt(PortNumber))
              End Sub)
        Assert.Contains("Are you sure you want to change your registration?", p.Shown())
    End Sub

    <Fact>
    Public Sub AboutAndSplashShowTheAssemblyInformation()
        p.Run(Sub()
                  Forms.frmMain.mnuAbout.PerformClick()
                  Dim lines As String() = Forms.frmAbout.lbAbout.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
                  Assert.Equal("belvelio Light Boogie, DMX stage lighting console", lines(0))
                  Assert.StartsWith("Build 1.5.", lines(2))
                  ' Splash is built directly rather than through Forms, and it is closed so no
                  ' extra window outlives the run.
                  Dim s As New Splash()
                  s.Show()
                  Assert.Equal("Copyright 2009", s.Copyright.Text)
                  s.Close()
              End Sub)
    End Sub
End Class
