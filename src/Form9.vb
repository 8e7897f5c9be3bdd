''' <summary>
''' Add-printer dialog: an empty name gets an error box and the dialog stays open; otherwise
''' Windows' printer installer adds that name with the typed driver on port PosterJetV8, and then
''' the dialog closes.
''' </summary>
Public Class Form9

#Region "FORM9 - Button1"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("Please, enter a name for the new virtual Printer.", MsgBoxStyle.Critical, "ADD PRINTER")
            Exit Sub
        End If

        ' Install the printer on port PosterJetV8 with Windows' printer installer
        Dim objFileExec As New System.Diagnostics.Process
        objFileExec.StartInfo.FileName = "rundll32"
        ' The quotes around the name and the driver keep values with spaces as single arguments.
        objFileExec.StartInfo.Arguments = "printui.dll,PrintUIEntry /if /b """ & TextBox1.Text & """ /f """ & Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\inf\ntprint.inf"" /r ""PosterJetV8:"" /m """ & TextBox2.Text & """"
        objFileExec.Start()
        ' Because this call blocks, the dialog closes only after the install has finished.
        objFileExec.WaitForExit()

        Me.Close()
    End Sub
#End Region

#Region "FORM9 - Button2"
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
#End Region

End Class
