' Registers the current Windows user. After the user confirms, it writes the user name, the
' entered password and a Hash value to a per-user registry key, then calls isValidReg. Each step
' updates str, so the error handler can report which step failed before calling HobbleMe.
Imports Microsoft.Win32

Public Class frmRegistration
    Private Sub frmRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblUser.Text = Environment.UserName
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        On Error GoTo ErrHandler
        ' str is a progress marker that the error handler includes in its message.
        Dim str As String = "Top of btnSubmit"

        ' A blank password closes the form without touching the registry.
        If txtPass.Text.Length = 0 Then
            MsgBox("Password can not be blank")
            Me.Close()
            Exit Sub
        End If

        Dim msg As String = "Are you sure you want to change your registration?"
        Select Case MsgBox(msg, vbOKCancel)
            Case vbOK
                Dim oReg As RegistryKey
                'Create Registry Key
                str = "2.Opening Registry.CurrentUser, "
                oReg = Registry.CurrentUser
                'Write the registration to the local register
                oReg = oReg.CreateSubKey("SOFTWARE\NorlaDor\belvelio_Lighting", RegistryKeyPermissionCheck.ReadWriteSubTree)
                str = "3.Writing 'User', "
                oReg.SetValue("User", Environment.UserName)
                str = "4.Writing 'pw', "
                oReg.SetValue("pw", txtPass.Text)
                oReg.SetValue("Hash", "3")
                str = "5.Closing registry, "
                oReg.Close()
                '6.Check to make sure isValid is successfull
                str = "6.Checking isValidReg, "
                isValidReg("belvelio_Lighting")
        End Select
        ' Cancel comes straight here, and Exit Sub keeps a normal run from falling into the error
        ' handler.
        Me.Close()
        Exit Sub
' Any runtime error after On Error jumps here, and the message joins the last step marker with the
' error text.
ErrHandler:
        MsgBox("Registration error, usage is restricted. Report this error for patch or fix! " & _
               str & " - " & Err.Description)
        HobbleMe("Failed to Register")
    End Sub
End Class
