''' <summary>
''' Checks what Form1's Load shows. With the install key present, it shows the install folder,
''' enables the install jobs and lists only queues whose registry port is PosterJetV8:. Without the
''' key, it disables those jobs and says why.
''' </summary>
<Collection("host")>
Public Class StartUpTests

    Private ReadOnly host As TestHost

    Public Sub New(host As TestHost)
        Me.host = host
    End Sub

    <Fact>
    Public Sub Load_ShowsInstallAndListsOnlyPrintersOnPosterJetPort()
        Dim dir As String = host.Install()
        ' Two queues on different ports prove that the list filters by port, not just by being
        ' installed.
        host.AddQueue("PJ_Startup_V8", "PosterJetV8:")
        host.AddQueue("PJ_Startup_Other", "LPT1:")
        Try
            Using answerer As New ModalAnswerer
                Dim f As Form1 = TestHost.ShowForm1()
                Assert.Empty(answerer.Seen)
                Assert.Equal("64 Bit", f.TextBox1.Text)
                ' Install returns the folder that InstallPath leads to once Load strips its
                ' trailing part, so the box should show exactly that folder.
                Assert.Equal(dir, f.TextBox3.Text)
                Assert.Equal(New Object() {"PJ_Startup_V8"}, f.ComboBox1.Items.Cast(Of Object)().ToArray())
                Assert.True(f.Button1.Enabled)
                Assert.True(f.Button4.Enabled)
                f.Close()
            End Using
        Finally
            host.RemoveQueue("PJ_Startup_V8")
            host.RemoveQueue("PJ_Startup_Other")
            host.Uninstall()
        End Try
    End Sub

    <Fact>
    Public Sub Load_WithoutInstallKey_DisablesTheInstallJobs()
        host.Uninstall()
        Using answerer As New ModalAnswerer
            Dim f As Form1 = TestHost.ShowForm1()
            Assert.Empty(answerer.Seen)
            Assert.Equal("Some functions are disabled, because PosterJet is not installed.", f.TextBox3.Text)
            Assert.False(f.Button1.Enabled)
            Assert.False(f.Button4.Enabled)
            Assert.False(f.ComboBox1.Enabled)
            f.Close()
        End Using
    End Sub

End Class
