' Fills an About box with the program's assembly attributes, the registered owner and
' organization, the operating system and runtime versions, and a clock and uptime that a timer
' keeps current. The Load handler does all the one-time filling. It reads metadata through the
' Assembly* properties and registry values through the shared Get* helpers, which return an empty
' string or "Unknown" instead of throwing when a key or value is absent. Each tick of tmrTickCount
' then rewrites the date, time and uptime labels. The title label picks its own font on every
' paint through SelectFont, and the other handlers close the dialog, drag it by its header, start
' outside programs or recolor buttons on hover.
Imports System.Reflection
Imports System.Environment
Imports Microsoft.Win32

''' <summary>
''' Every way of dismissing the dialog shown here (OK button, close picture, Escape key) sets
''' DialogResult to OK, so a caller of ShowDialog cannot tell them apart.
''' </summary>
Public Class AboutDialog

    Public Sub New()
        InitializeComponent()
        Application.EnableVisualStyles()
    End Sub

    Private Sub AboutDialog_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Handled keeps the key from going further, and setting DialogResult on a form shown with
        ' ShowDialog closes it.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub AboutDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Only a manual start position is recentred here; for the other start positions Windows
        ' Forms has already placed the form before Shown fires.
        If Me.StartPosition = FormStartPosition.Manual Then
            Me.Location = GetCenterBounds(Me)
        End If
    End Sub

    Private Sub AboutDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            SetColor(Me, Settings.Color)


            ' Enabling the timer here makes tmrTickCount_Tick refresh the clock and uptime labels
            ' for as long as the dialog stays open.
            tmrTickCount.Enabled = True

            ' Set the text of the version label.
            Me.lblVersion.Text = Me.AssemblyTitle & " Version " & Me.AssemblyVersion.Substring(0, 3)
            Me.lblAbout.Text = Me.AssemblyTitle & " Version " & Me.AssemblyVersion.Substring(0, 3)
            Me.lblTitle.Text = Me.AssemblyTitle
            Me.lblCopyright.Text = Me.AssemblyCopyright
            Me.lblDescription.Text = Me.AssemblyDescription
            ' Both registry helpers return "Unknown" rather than throwing when the platform is
            ' neither Win32 nor Win32NT or the key or value is missing.
            Me.lblUser.Text = GetUserCustomerName()
            Me.lblOrganization.Text = GetUserCustomerOrganization()
            Me.lblCompany.Text = Me.AssemblyTitle & " is a product of " & Me.AssemblyCompany
            Me.llbSupport.Text = "Support is available from: support@helpdesk.example"

            Me.lblOSDescription.Text = My.Computer.Info.OSFullName
            ' The version text comes from My.Computer.Info and the build number from
            ' Environment.OSVersion; the service pack is appended only when its text is not empty.
            Me.lblProductVersion.Text = "Version " & My.Computer.Info.OSVersion & " Build " & System.Environment.OSVersion.Version.Build.ToString
            If Not System.Environment.OSVersion.ServicePack = "" Then Me.lblProductVersion.Text = Me.lblProductVersion.Text & " " & System.Environment.OSVersion.ServicePack

            ' For example, runtime version 2.0.50727.42 gives "NET Framework Version 2.0".
            Me.lblFramework.Text = "NET Framework Version " & GetFrameworkShortVersion()

            'On the version 2.0 framework service pack will return 0 for no service pack also
            If GetFrameworkServicePack() <> "" Or GetFrameworkServicePack() = "0" Then Me.lblFramework.Text = Me.lblFramework.Text & " Service Pack " & GetFrameworkServicePack()

        Catch ex As Exception
            ' The error is shown to the user and then rethrown with its original stack, so the
            ' code that opened the dialog still sees the failure.
            MessageBox.Show(ex.Message, Me.AssemblyTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw
        End Try

    End Sub

    Private Sub pnlHeader_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlHeader.MouseDown
        'When the pannel is left mouse clicked, move the form

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Releasing the capture and then sending a non-client left-button-down on the caption
            ' makes Windows run its own move loop, so dragging the header panel moves the whole
            ' form without any mouse-move tracking code.
            NativeMethods.ReleaseCapture()
            NativeMethods.SendMessage(Me.Handle, NativeMethods.WM_NCLBUTTONDOWN, NativeMethods.HT_CAPTION, 0)
        End If
    End Sub

    ''' <summary>
    ''' After the font is chosen, the label's height follows that font and its Top is centred on
    ''' picApplication: with a picture Top of 10 and Height of 48 and a label Height of 20, Top = 10
    ''' + 24 - 10 = 24.
    ''' </summary>
    Private Sub lblTitle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblTitle.Paint
        ' The font is picked and the label resized on every paint, so a longer title shrinks to
        ' fit without any layout code. Mono repaints a label each time its Font is set, so the
        ' font is set only when it changes.
        Dim titleFont As Font = SelectFont(e, Me.AssemblyTitle)
        ' Exactly one font is disposed on each paint. If SelectFont returned a font equal to the
        ' current one, the new copy is discarded; otherwise the label's old font is discarded
        ' after being replaced.
        Dim unusedFont As Font = titleFont
        If Not titleFont.Equals(Me.lblTitle.Font) Then
            unusedFont = Me.lblTitle.Font
            Me.lblTitle.Font = titleFont
        End If
        unusedFont.Dispose()
        ' Mono draws no line of text in a label just one font height tall, hence the pixel more.
        Me.lblTitle.Height = Me.lblTitle.Font.Height + 1

        'Positions the label in the center of the title picture.
        Me.lblTitle.Top = CInt(Me.picApplication.Top + Math.Round(Me.picApplication.Height / 2) - Math.Round(Me.lblTitle.Height / 2))
    End Sub

    ''' <summary>
    ''' Returns the largest bold Verdana size whose measured width leaves at least 10 pixels spare
    ''' in lblTitle, or a 9 point fallback when none fits. The caller owns the returned font and
    ''' must dispose it, as lblTitle_Paint does.
    ''' </summary>
    Private Function SelectFont(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal Text As String) As Font
        ' Specify the normal font for if the loop fails
        Dim fontDefault As New Font("Verdana", 9.0!, FontStyle.Bold)
        ' Records whether the loop stopped on a fitting font, which decides both which fonts are
        ' disposed and what is returned.
        Dim flFontFound As Boolean = False

        ' Specify the maximum size for the fonts
        Dim sizeMax As New Size(Me.lblTitle.Width, Me.lblTitle.Height)
        ' Candidates run from largest to smallest, so the first one that fits is the biggest size
        ' that fits.
        Dim fonts As Font() = {New Font("Verdana", 16.0!, _
                        FontStyle.Bold), _
                          New Font("Verdana", 14.0!, _
                        FontStyle.Bold), _
                          New Font("Verdana", 12.0!, _
                        FontStyle.Bold), _
                          New Font("Verdana", 10.0!, _
                        FontStyle.Bold), _
                          New Font("Verdana", 9.0!, _
                        FontStyle.Bold), _
                          New Font("Verdana", 8.0!, _
                        FontStyle.Bold)}

        ' Specify some flags to make the text display correctly
        Dim flags As TextFormatFlags = TextFormatFlags.NoPadding

        Dim proposedSize As Size
        ' i is declared outside the loop because it must still index the chosen font after Exit
        ' For; when no font fits, the loop leaves it one past the last index.
        Dim i As Integer

        ' Step through the different fonts in the list
        For i = 0 To UBound(fonts, 1)
            ' Measure the text with each of the fonts
            proposedSize = TextRenderer.MeasureText(e.Graphics, Text, fonts(i), sizeMax, flags)

            ' Put in a 10 pixel buffer
            If proposedSize.Width <= (Me.lblTitle.Width - 10) Then
                ' With a 200-pixel label the limit is 190. If the text measures 230 at 16 points,
                ' 195 at 14 and 170 at 12, the loop stops with i = 2 and the 12 point font is
                ' chosen.
                flFontFound = True
                Exit For
            End If
        Next i

        ' The fonts not returned are disposed.
        For Each unusedFont As Font In fonts
            ' OrElse matters here: when no font fitted, i is past the end and fonts(i) would
            ' throw, so the short circuit skips it and disposes every candidate; otherwise all but
            ' the chosen font are disposed.
            If Not flFontFound OrElse unusedFont IsNot fonts(i) Then unusedFont.Dispose()
        Next

        ' return the font so  the calling code can use it
        ' use the default font if a proper font could not be 
        ' found
        If Not flFontFound Then
            Return fontDefault
        Else
            ' The fallback is disposed only when a candidate won, so a single font leaves this
            ' method undisposed.
            fontDefault.Dispose()
            Return fonts(i)
        End If
    End Function

    Private Sub llbEULA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' EULA.pdf is looked for beside the executable and opened through the shell with whatever
        ' program is associated with that file type.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\EULA.pdf") Then
            Try
                Dim psi As ProcessStartInfo = New ProcessStartInfo(My.Application.Info.DirectoryPath & "\EULA.pdf")
                psi.WindowStyle = ProcessWindowStyle.Normal
                Process.Start(psi)
            Catch ex As System.IO.FileNotFoundException
                ' Only FileNotFoundException leads to the offer of a download page; answering No
                ' simply leaves the method.
                If MessageBox.Show("The EULA.pdf file cannot be opened. It appears that Adobe Reader is notinstalled on your computer. Do you want to download it now?", Me.AssemblyTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' The page address is passed to the shell, which opens it in the default
                        ' browser; only WebException from that call is caught.
                        Dim psi As ProcessStartInfo = New ProcessStartInfo("http://www.adobe.com/products/acrobat/readstep2.html")
                        Process.Start(psi)
                    Catch ex1 As System.Net.WebException
                        MessageBox.Show("The Adobe web site could not be reached. You may want to check your Internet connection or your browser settings. If you prefer to download Adobe reader manually, the URL is below." & vbNewLine & vbNewLine & "http://www.adobe.com/products/acrobat/readstep2.html", Me.AssemblyTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Exit Sub
                End If
            End Try
        Else
            MessageBox.Show("The EULA.pdf file cannot be found.", Me.AssemblyTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Opens the default mail handler, or says that no email application can be found.
    ''' </summary>
    Private Sub llbSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbSupport.LinkClicked
        Try
            Dim psi As ProcessStartInfo = New ProcessStartInfo("mailto:support@helpdesk.example")
            psi.WindowStyle = ProcessWindowStyle.Normal
            ' The bare Catch turns any failure to start the mail handler into the same message.
            Process.Start(psi)
        Catch
            MessageBox.Show("An email application cannot be found.", Me.AssemblyTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Shared Function GetFrameworkShortVersion() As String
        'Gets the short version of the Framework NET being used
        Try
            ' Strings.Left keeps the first three characters of the runtime version, so
            ' "2.0.50727.42" gives "2.0".
            Return Strings.Left(System.Environment.Version.ToString, 3)
        Catch ex As NullReferenceException
            Return ""
        End Try
    End Function

    Private Shared Function GetFrameworkServicePack() As String
        ' Returns string containing the Framework Service Pack if found… 
        ' otherwise returns string.empty
        Dim major As String = Environment.Version.Major.ToString()
        Dim minor As String = Environment.Version.Minor.ToString()
        ' For runtime 2.0.50727 this builds "v2.0.50727", the name of the setup subkey read below.
        Dim versionNumber As String = "v" + major + "." + minor + "." + Environment.Version.Build.ToString
        Try
            ' Only runtime 2.0 is looked up; every other version returns an empty string.
            If major.Trim() = "2" And minor.Trim() = "0" Then
                Using ndpKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\" + versionNumber)
                    ' A missing subkey leaves ndpKey as Nothing, and a missing SP value makes
                    ' GetValue return Nothing. Either way this line throws NullReferenceException,
                    ' and the Catch below returns an empty string.
                    Dim servicePackValue As String = ndpKey.GetValue("SP").ToString()
                    ' A value of "0" means no service pack and is reported as an empty string.
                    If servicePackValue <> "0" Then
                        Return servicePackValue
                    Else
                        Return String.Empty
                    End If
                End Using
            Else
                Return String.Empty
            End If
        Catch ex As NullReferenceException
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Reads RegisteredOrganization from the CurrentVersion key that matches the platform: the
    ''' Windows key for Win32 and the Windows NT key for Win32NT. Any other platform gets "Unknown".
    ''' </summary>
    Private Shared Function GetUserCustomerOrganization() As String
        'Get the registered organization of the operating system
        Try
            Dim regKey As Microsoft.Win32.RegistryKey
            Dim UserCustomerOrganization As String
            Dim strOSPlatform As String = My.Computer.Info.OSPlatform

            If strOSPlatform = "Win32" Then
                regKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", False)
                Using regKey
                    ' If the key or the value is absent this throws NullReferenceException, which
                    ' the Catch turns into "Unknown".
                    UserCustomerOrganization = regKey.GetValue("RegisteredOrganization").ToString
                End Using
                Return UserCustomerOrganization

            ElseIf strOSPlatform = "Win32NT" Then
                regKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion", False)
                Using regKey
                    UserCustomerOrganization = regKey.GetValue("RegisteredOrganization").ToString
                End Using
                Return UserCustomerOrganization

            Else
                Return "Unknown"

            End If
        Catch ex As NullReferenceException
            Return "Unknown"
        End Try
    End Function

    ''' <summary>
    ''' Same lookup and fallbacks as GetUserCustomerOrganization, reading RegisteredOwner instead.
    ''' </summary>
    Private Shared Function GetUserCustomerName() As String
        'Get the registered owner
        Try
            Dim regKey As Microsoft.Win32.RegistryKey
            Dim UserCustomerName As String
            Dim strOSPlatform As String = My.Computer.Info.OSPlatform

            If strOSPlatform = "Win32" Then
                regKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", False)
                Using regKey
                    UserCustomerName = regKey.GetValue("RegisteredOwner").ToString
                End Using
                Return UserCustomerName

            ElseIf strOSPlatform = "Win32NT" Then
                regKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion", False)
                Using regKey
                    UserCustomerName = regKey.GetValue("RegisteredOwner").ToString
                End Using
                Return UserCustomerName

            Else
                Return "Unknown"

            End If
        Catch ex As NullReferenceException
            Return "Unknown"
        End Try
    End Function

    ''' <summary>
    ''' Falls back to the assembly's file name without extension when there is no title attribute or
    ''' its title is empty, so a code base ending in MyApp.exe gives "MyApp".
    ''' </summary>
    Public ReadOnly Property AssemblyTitle() As String
        Get
            Dim attributes As Object() = [Assembly].GetExecutingAssembly().GetCustomAttributes(GetType(AssemblyTitleAttribute), False)
            If attributes.Length > 0 Then
                Dim titleAttribute As AssemblyTitleAttribute = DirectCast(attributes(0), AssemblyTitleAttribute)
                If titleAttribute.Title <> "" Then
                    Return titleAttribute.Title
                End If
            End If
            Return System.IO.Path.GetFileNameWithoutExtension(Assembly.GetExecutingAssembly.CodeBase)
        End Get
    End Property

    ''' <summary>
    ''' Returns the full four-part version; the Load handler shortens it for display.
    ''' </summary>
    Public ReadOnly Property AssemblyVersion() As String
        Get
            Return Assembly.GetExecutingAssembly.GetName().Version.ToString()
        End Get
    End Property

    Public ReadOnly Property AssemblyDescription() As String
        Get
            ' This property and the three that follow return an empty string when the attribute is
            ' absent and otherwise read the first attribute found.
            Dim attributes As Object() = [Assembly].GetExecutingAssembly().GetCustomAttributes(GetType(AssemblyDescriptionAttribute), False)
            If attributes.Length = 0 Then
                Return ""
            End If
            Return (DirectCast(attributes(0), AssemblyDescriptionAttribute)).Description
        End Get
    End Property

    Public ReadOnly Property AssemblyProduct() As String
        Get
            Dim attributes As Object() = [Assembly].GetExecutingAssembly().GetCustomAttributes(GetType(AssemblyProductAttribute), False)
            If attributes.Length = 0 Then
                Return ""
            End If
            Return (DirectCast(attributes(0), AssemblyProductAttribute)).Product
        End Get
    End Property

    Public ReadOnly Property AssemblyCopyright() As String
        Get
            Dim attributes As Object() = [Assembly].GetExecutingAssembly().GetCustomAttributes(GetType(AssemblyCopyrightAttribute), False)
            If attributes.Length = 0 Then
                Return ""
            End If
            Return (DirectCast(attributes(0), AssemblyCopyrightAttribute)).Copyright
        End Get
    End Property

    Public ReadOnly Property AssemblyCompany() As String
        Get
            Dim attributes As Object() = [Assembly].GetExecutingAssembly().GetCustomAttributes(GetType(AssemblyCompanyAttribute), False)
            If attributes.Length = 0 Then
                Return ""
            End If
            Return (DirectCast(attributes(0), AssemblyCompanyAttribute)).Company
        End Get
    End Property

    ''' <summary>
    ''' Formats the time since Windows started as [d:][hh:]mm:ss from the tick count. The leading
    ''' parts are dropped while they are zero, and any NullReferenceException or ArithmeticException
    ''' gives an empty string.
    ''' </summary>
    Private Shared Function GetOSUptime() As String
        Dim intDays, intHrs, intMins, intSecs As Integer, intTime As Long
        Dim strDays, strHrs, strMins, strSecs As String
        strDays = "" : strHrs = "" : strMins = "" : strSecs = ""

        Try
            ' DoEvents processes pending window messages before the tick count is read.
            System.Windows.Forms.Application.DoEvents()

            ' Read unsigned, so that it stays positive after 24.9 days (up to 49.7).
            intTime = TickCount() And &HFFFFFFFFL 'Returns the number of milliseconds windows has been running for

            ' Each division peels off one unit and Mod leaves the remainder for the next. For
            ' example, 93,784,000 ms gives 1 day, then 7,384,000 ms gives 2 hours, 184,000 ms
            ' gives 3 minutes and 4,000 ms gives 4 seconds.
            Do
                intDays = Int(intTime / 86400000)
                intTime = intTime Mod 86400000
            Loop While intTime > 86400000

            Do
                intHrs = Int(intTime / 3600000)
                intTime = intTime Mod 3600000
            Loop While intTime > 3600000

            Do
                intMins = Int(intTime / 60000)
                intTime = intTime Mod 60000
            Loop While intTime > 60000

            Do
                intSecs = Int(intTime / 1000)
                intTime = intTime Mod 1000
            Loop While intTime > 1000

            ' Days are left out when zero and padded with a leading space to two characters. The
            ' masked count cannot pass about 49.7 days, so two digits always suffice; the example
            ' above gives " 1:02:03:04".
            If intDays = 0 Then
                strDays = ""
            ElseIf Trim$(CStr(intDays)).Length = 1 Then
                strDays = " " & Trim(CStr(intDays)) & ":"
            ElseIf Trim$(CStr(intDays)).Length = 2 Then
                strDays = Trim(CStr(intDays)) & ":"
            End If

            ' Hours are dropped only when both days and hours are zero, so under an hour the
            ' result is just minutes and seconds: 65,000 ms gives "01:05".
            If intHrs = 0 And intDays = 0 Then
                strHrs = ""
            ElseIf Trim(CStr(intHrs)).Length = 1 Then
                strHrs = "0" & Trim(CStr(intHrs)) & ":"
            ElseIf Trim(CStr(intHrs)).Length = 2 Then
                strHrs = Trim(CStr(intHrs)) & ":"
            End If

            ' Minutes and seconds are always padded to two digits, with zero giving "00".
            If intMins = 0 Then
                strMins = "00:"
            ElseIf Trim(CStr(intMins)).Length = 1 Then
                strMins = "0" & Trim(CStr(intMins)) & ":"
            ElseIf Trim(CStr(intMins)).Length = 2 Then
                strMins = Trim(CStr(intMins)) & ":"
            End If

            If intSecs = 0 Then
                strSecs = "00"
            ElseIf Trim(CStr(intSecs)).Length = 1 Then
                strSecs = "0" & Trim(CStr(intSecs))
            ElseIf Trim(CStr(intSecs)).Length = 2 Then
                strSecs = Trim(CStr(intSecs))
            End If

            Return strDays & strHrs & strMins & strSecs
        Catch ex As NullReferenceException
            ' Either exception yields an empty uptime, leaving only the "Up Time: " prefix on the
            ' label.
            Return ""
        Catch ex As ArithmeticException
            Return ""
        End Try
    End Function

    Private Sub tmrTickCount_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTickCount.Tick
        'Display the current system time
        Me.lblDateTime.Text = FormatDateTime(Now(), DateFormat.LongDate) & " " & FormatDateTime(Now(), DateFormat.LongTime)
        ' The uptime is recomputed from the tick count on each tick, so the label advances at the
        ' timer's interval.
        Me.lblUpTime.Text = ("Up Time: " & GetOSUptime())
    End Sub

    'Set the dialog results on fully clicking the ok button
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The button border is black at rest and on release, orange while the pointer is over it and
    ''' blue while pressed; btnSysInfo repeats the same scheme below.
    ''' </summary>
    Private Sub btnOK_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseUp
        Me.btnOK.FlatAppearance.BorderColor = Color.Black
    End Sub

    Private Sub btnOK_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseDown
        Me.btnOK.FlatAppearance.BorderColor = Color.DodgerBlue
    End Sub

    Private Sub btnOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.MouseEnter
        Me.btnOK.FlatAppearance.BorderColor = Color.DarkOrange
    End Sub

    Private Sub btnOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.MouseLeave
        Me.btnOK.FlatAppearance.BorderColor = Color.Black
    End Sub

    Private Sub btnSysInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSysInfo.Click
        Try
            ' msinfo32.exe is given without a path, so the shell must locate it; only
            ' FileNotFoundException is turned into a message.
            Dim psi As ProcessStartInfo = New ProcessStartInfo("msinfo32.exe")
            psi.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(psi)
        Catch ex As System.IO.FileNotFoundException
            MessageBox.Show("Microsoft System Informtion cannot be found.", Me.AssemblyTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSysInfo_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSysInfo.MouseUp
        Me.btnSysInfo.FlatAppearance.BorderColor = Color.Black
    End Sub

    Private Sub btnSysInfo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSysInfo.MouseDown
        Me.btnSysInfo.FlatAppearance.BorderColor = Color.DodgerBlue
    End Sub

    Private Sub btnSysInfo_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSysInfo.MouseEnter
        Me.btnSysInfo.FlatAppearance.BorderColor = Color.DarkOrange
    End Sub

    Private Sub btnSysInfo_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSysInfo.MouseLeave
        Me.btnSysInfo.FlatAppearance.BorderColor = Color.Black
    End Sub

    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter
        ' The close picture swaps to its hover image here, and MouseLeave restores the normal one.
        Me.picClose.Image = My.Resources.Close_Mouse_Hover
    End Sub

    Private Sub picClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave
        Me.picClose.Image = My.Resources.Close_Mouse_Up
    End Sub

    Private Sub lblDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDateTime.Click

    End Sub

    Private Sub lblUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUser.Click

    End Sub
End Class
