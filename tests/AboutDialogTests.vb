''' <summary>
''' Drives the About dialog, each test on its own thread through the harness. The first opens it
''' from MainForm's Help menu three times and closes it a different way each time: the Escape key,
''' the OK button and the close picture. Before each close it checks the labels, after the dialog's
''' clock has ticked once, and afterwards checks that the dialog ended hidden with OK. The second
''' empties PATH so that the support link finds no mail client, closes the one modal form this
''' raises, and checks that the About dialog stays shown.
''' </summary>
Public Class AboutDialogTests

    <Fact>
    Public Sub HelpAboutShowsTheProgramAndTheSystemAndEscapeCloseAndTheXCloseIt()
        OnOwnThread(
            Sub()
                Forms.MainForm.Show()
                ' The loop reopens the dialog for each of these closers, so every way of closing
                ' must leave DialogResult OK.
                Dim closers As New List(Of Action(Of Global.QuasaZo.AboutDialog)) From {
                    Sub(about) Raise(about, "OnKeyDown", New KeyEventArgs(Keys.Escape)),
                    Sub(about) about.btnOK.PerformClick(),
                    Sub(about) Raise(about.picClose, "OnClick", EventArgs.Empty)}
                For Each closeIt In closers
                    ' WithDialog runs the checks on the dialog's own loop 1.5 seconds after
                    ' opening, so its one-second timer has already fired once.
                    WithDialog(Sub() Forms.MainForm.AboutToolStripMenuItem.PerformClick(),
                               Sub()
                                   Dim about = Forms.AboutDialog
                                   Assert.Equal("QuasaZo", about.lblTitle.Text)
                                   Assert.Equal("QuasaZo Version 1.0", about.lblVersion.Text)
                                   Assert.Equal("QuasaZo Version 1.0", about.lblAbout.Text)
                                   Assert.Equal("Copyright © IxteVia.co.uk", about.lblCopyright.Text)
                                   Assert.Equal("QuasaZo is a product of IxteVia.co.uk", about.lblCompany.Text)
                                   Assert.StartsWith("The desktop side of a Bluetooth beaming service", about.lblDescription.Text)
                                   Assert.Equal(My.Computer.Info.OSFullName, about.lblOSDescription.Text)
                                   ' ToString(2) keeps two version parts: runtime 4.0.30319.42000
                                   ' gives "NET Framework Version 4.0".
                                   Assert.Equal("NET Framework Version " & Environment.Version.ToString(2), about.lblFramework.Text)
                                   ' The designer's placeholders are gone once the clock has ticked.
                                   Assert.StartsWith(FormatDateTime(Now, DateFormat.LongDate), about.lblDateTime.Text)
                                   ' The text must end in a colon and seconds from 00 to 59, such
                                   ' as "Up Time: 0:00:01:30".
                                   Assert.Matches("^Up Time: [ 0-9:]+:[0-5][0-9]$", about.lblUpTime.Text)
                                   ' The designer's text would also match the pattern above, so it
                                   ' is excluded here.
                                   Assert.NotEqual("Up Time: 1:12:45:36", about.lblUpTime.Text)
                                   closeIt(about)
                               End Sub)
                    Assert.Equal(DialogResult.OK, Forms.AboutDialog.DialogResult)
                    Assert.False(Forms.AboutDialog.Visible)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub TheSupportLinkOnAMachineWithoutAMailClientSaysSoAndTheDialogStaysOpen()
        OnOwnThread(
            Sub()
                Dim about = Forms.AboutDialog
                about.Show()
                ' With nothing on the PATH, no mail client can be found.
                Dim path As String = Environment.GetEnvironmentVariable("PATH")
                ' Restored in Finally, so the rest of the run keeps its PATH even when WithDialog
                ' rethrows.
                Environment.SetEnvironmentVariable("PATH", "")
                Try
                    ' About was opened with Show, not modally, so Single finds only the form that
                    ' the link click raised.
                    WithDialog(Sub() Raise(about.llbSupport, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(about.llbSupport.Links(0))),
                               Sub() Application.OpenForms.Cast(Of Form)().Single(Function(form) form.Modal).DialogResult = DialogResult.OK)
                Finally
                    Environment.SetEnvironmentVariable("PATH", path)
                End Try
                Assert.True(about.Visible)
            End Sub)
    End Sub

End Class
