''' <summary>
''' Checks Form1's setup buttons against the test host. The PPD job refuses to run without a chosen
''' printer, and the IIS job runs the embedded activator in the background and then cleans up.
''' copyToDisk must write each embedded program byte for byte. The tests share the host collection,
''' so they run one at a time.
''' </summary>
<Collection("host")>
Public Class SetupProgramTests

    Private ReadOnly host As TestHost

    Public Sub New(host As TestHost)
        Me.host = host
    End Sub

    <Fact>
    Public Sub PpdPosterJet_WithNoPrinterChosen_ShowsErrorAndStaysEnabled()
        host.Install()
        Try
            Using answerer As New ModalAnswerer
                Dim f As Form1 = TestHost.ShowForm1()
                f.Button1.PerformClick()
                ' With no printer in ComboBox1, Button1 shows two PPD Activate boxes in a row, and
                ' each one is answered with OK.
                Assert.Equal(New String() {"MessageBoxForm:PPD Activate", "MessageBoxForm:PPD Activate"}, answerer.Seen)
                Assert.True(f.Button1.Enabled)
                f.Close()
            End Using
        Finally
            host.Uninstall()
        End Try
    End Sub

    <Fact>
    Public Sub IisActivate_RunsTheActivatorAndClosesTheProgressDialog()
        ' The activator is copied to this path for the run, and the test asserts that it is
        ' deleted afterwards.
        Dim copy As String = Path.Combine(Path.GetTempPath(), "IIS_ACTIVATOR_WIN7_WIN8_32_64_BIT.exe")
        Using answerer As New ModalAnswerer
            Dim f As Form1 = TestHost.ShowForm1()
            Dim finished As Boolean
            Dim failure As Exception = Nothing
            AddHandler f.BackgroundWorker2.RunWorkerCompleted, Sub(s, e)
                                                                   failure = e.Error
                                                                   finished = True
                                                               End Sub
            ' Enabled on Windows 7 and 8 only
            f.Button3.Enabled = True
            f.Button3.PerformClick()
            ' Pumps messages so the worker's completion and the answerer's timer both run on this
            ' thread, stopping at finished or at the answerer's 60-second deadline.
            answerer.WaitFor(Function() finished)

            Assert.False(answerer.TimedOut)
            Assert.Null(failure)
            Assert.Equal(New String() {"MessageBoxForm:IIS Activate", "MessageBoxForm:PosterJet Tool - ALL DONE"}, answerer.Seen)
            ' The answerer skips Form2 until the deadline, so finding none open means Form1 closed
            ' its progress dialog itself.
            Assert.Empty(Application.OpenForms.OfType(Of Form2)())
            Assert.False(File.Exists(copy))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CopyToDisk_WritesEachEmbeddedProgramWhole()
        Dim f As New Form1
        Dim target As String = Path.GetTempFileName()
        Try
            For Each name As String In {"PosterJet_Tool.PJ_with_PPD.exe", "PosterJet_Tool.IIS_ACTIVATOR_WIN7_WIN8_32_64_BIT.exe", "PosterJet_Tool.PJ_with_IIS_all_OS.exe"}
                f.copyToDisk(name, target)
                Dim expected As New MemoryStream
                GetType(Form1).Assembly.GetManifestResourceStream(name).CopyTo(expected)
                ' An empty resource would make the byte comparison pass trivially.
                Assert.NotEqual(0, expected.Length)
                Assert.Equal(expected.ToArray(), File.ReadAllBytes(target))
            Next
        Finally
            File.Delete(target)
            f.Dispose()
        End Try
    End Sub

End Class
