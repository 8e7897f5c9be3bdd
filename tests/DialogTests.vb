''' <summary>
''' Drives Form1's add-printer and help buttons through ModalAnswerer, which records each modal
''' form's type and title as it appears and then answers it. The add-printer tests pass Form9 to
''' AddPrinter's handler, which fills both text boxes and clicks install. Success shows as a fresh
''' Form1 listing the new queue and as the driver value in the registry. The tests share the host
''' collection, so they run one at a time.
''' </summary>
<Collection("host")>
Public Class DialogTests

    Private ReadOnly host As TestHost

    Public Sub New(host As TestHost)
        Me.host = host
    End Sub

    ' Types a name and driver into the ADD PRINTER dialog, clicks install, and closes the dialog if it stays.
    Private Shared Function AddPrinter(name As String, driver As String) As Action(Of Form)
        Return Sub(form)
                   Dim dialog As Form9 = DirectCast(form, Form9)
                   dialog.TextBox1.Text = name
                   dialog.TextBox2.Text = driver
                   dialog.Button1.PerformClick()
                   ' An empty name leaves the dialog open after its error box, so the handler
                   ' closes it to let Button8's modal call return.
                   If dialog.Visible Then dialog.Close()
               End Sub
    End Function

    <Fact>
    Public Sub AddPrinter_InstallsAPrinterThatTheNextStartLists()
        host.Install()
        Try
            Using answerer As New ModalAnswerer(AddPrinter("PJ_Added", "PosterJet Driver"))
                Dim f As Form1 = TestHost.ShowForm1()
                ' A fresh install has no queue on the PosterJetV8 port yet, so the list starts
                ' empty.
                Assert.Empty(f.ComboBox1.Items)
                f.Button8.PerformClick()
                f.Close()
                Assert.Equal(New String() {"Form9:ADD PRINTER"}, answerer.Seen)

                Dim again As Form1 = TestHost.ShowForm1()
                Assert.Equal(New Object() {"PJ_Added"}, again.ComboBox1.Items.Cast(Of Object)().ToArray())
                Assert.Equal("PosterJet Driver", Registry.GetValue("HKEY_LOCAL_MACHINE\" & TestHost.PrintersKey & "PJ_Added", "Printer Driver", ""))
                again.Close()
            End Using
        Finally
            ' This runs even on failure, because a leftover queue on PosterJetV8 would break the
            ' startup test that expects exactly one listed printer.
            host.RemoveQueue("PJ_Added")
            host.Uninstall()
        End Try
    End Sub

    <Fact>
    Public Sub AddPrinter_WithEmptyName_ShowsErrorAndInstallsNothing()
        Dim before As Integer = Drawing.Printing.PrinterSettings.InstalledPrinters.Count
        Using answerer As New ModalAnswerer(AddPrinter("", "PosterJet Driver"))
            Dim f As Form1 = TestHost.ShowForm1()
            f.Button8.PerformClick()
            Assert.Equal(New String() {"Form9:ADD PRINTER", "MessageBoxForm:ADD PRINTER"}, answerer.Seen)
            f.Close()
        End Using
        Assert.Equal(before, Drawing.Printing.PrinterSettings.InstalledPrinters.Count)
    End Sub

    <Fact>
    Public Sub Help_EachButtonOpensItsOwnDialog()
        Using answerer As New ModalAnswerer
            Dim f As Form1 = TestHost.ShowForm1()
            f.Button5.PerformClick()
            f.Button7.PerformClick()
            f.Button6.PerformClick()
            Assert.Equal(New String() {"Form3:HELP - PPD / PosterJet", "Form8:HELP - IIS", "Form4:HELP - IIS / PosterJet"}, answerer.Seen)
            f.Close()
        End Using
    End Sub

End Class
