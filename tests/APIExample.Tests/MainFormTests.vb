Imports Settings = APIExample.garreDex.My.MySettings

Public Class MainFormTests

    <Fact>
    Public Sub StartLoadsTheSavedSettingsAndSavesAnEdit()
        ' Known values are saved before any form exists, so showing one must load them, with
        ' Restful=1 appearing as the access type text.
        Settings.Default("Website") = "http://localhost:58978/?database=x7"
        Settings.Default("UserName") = "admin"
        Settings.Default("Restful") = 1
        Settings.Default("Custom") = "command=FieldTag&arg0=Notes"
        Settings.Default.Save()
        Using f As New MainForm
            f.Show()
            Assert.Equal("http://localhost:58978/?database=x7", f.txtWebsite.Text)
            Assert.Equal("admin", f.txtUsername.Text)
            Assert.Equal("Restful", f.cboAccessType.Text)
            Assert.Equal("command=FieldTag&arg0=Notes", f.txtCustom.Text)
            ' A domain-qualified user name disables the password box.
            Assert.True(f.txtPassword.Enabled)
            f.txtPassword.Text = "secret"
            f.txtUsername.Text = "WORKGROUP\apiuser"
            Assert.False(f.txtPassword.Enabled)
        End Using
        ' Reload rereads the stored values: the edited user name is saved while the form is open,
        ' the password is not stored as typed, and a new form still shows it.
        Settings.Default.Reload()
        Assert.Equal("WORKGROUP\apiuser", Settings.Default("UserName"))
        Assert.DoesNotContain("secret", CStr(Settings.Default("Password")))
        Using again As New MainForm
            again.Show()
            Assert.Equal("secret", again.txtPassword.Text)
        End Using
    End Sub
End Class
