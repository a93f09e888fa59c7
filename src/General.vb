''' <summary>
''' Holds application-wide state and helpers for a Windows Forms program: a data folder path, shared
''' collections and a settings structure that other code reads and writes directly. SetColor maps a
''' color name to a gradient resource name and applies it to one of four known forms, passing nested
''' buttons, panels or radio buttons to the recursive SetBackgroundImage. Other helpers compute a
''' centered window position, add or remove a per-user startup registry entry, format a bit rate as
''' text and ping two public hosts to test connectivity. A separate comparer orders list view rows
''' by one column's text, ascending or descending.
''' </summary>
Module GeneralModule
    ''' <summary>
    ''' Built once when the module is first used, from the machine-wide application data folder plus
    ''' the assembly's company name and title; nothing here creates the folder.
    ''' </summary>
    Friend gAppDataFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.Title
    ''' <summary>
    ''' These collections are module-level, so every form shares the same instances for the whole
    ''' run.
    ''' </summary>
    Friend gFormat As New Collection
    Friend gStationName As New Collection
    Friend gStationLocation As New Collection
    Friend gStationFormat As New Collection
    Friend gStationWebsite As New Collection
    Friend gStationUri As New Collection

    ''' <summary>
    ''' Settings is a field holding a structure, so assignments such as Settings.Volume = 5 change
    ''' the shared value in place instead of a copy.
    ''' </summary>
    Friend Settings As New SettingsPrototype
    Friend Structure SettingsPrototype
        Friend AutoPlay As Boolean
        Friend Color As String
        Friend DisplayCoverArt As Boolean
        Friend DisplaySplashScreen As Boolean
        Friend DisplaySplashVideo As Boolean
        Friend DisplayVisualizations As Boolean
        Friend KeepOnTop As Boolean
        Friend LastButtonSelected As String
        Friend RotateStationInfo As Boolean
        Friend SelectedFolder As String
        Friend StartAsIcon As Boolean
        Friend StartWithWindows As Boolean
        Friend StationList As String
        Friend ToolTips As Boolean
        Friend Volume As Integer
        Friend XPosition As Integer
        Friend YPosition As Integer
    End Structure

    ''' <summary>
    ''' Walks the control tree depth first. Every control of the requested type at any nesting depth
    ''' gets the resource image, stretched. An unrecognized ControlType falls through the Select and
    ''' changes nothing.
    ''' </summary>
    Friend Sub SetBackgroundImage(ByVal Container As Windows.Forms.Control, ByVal ControlType As String, ByVal BackgroundImage As String)
        Select Case ControlType
            Case "Button"
                For Each ctl As Windows.Forms.Control In Container.Controls
                    If TypeOf ctl Is Windows.Forms.Button Then
                        Dim Button As Windows.Forms.Button = DirectCast(ctl, Windows.Forms.Button)
                        ' GetObject returns Nothing for a resource name that does not exist, so an
                        ' unknown name clears the image instead of raising an error.
                        Button.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(BackgroundImage), System.Drawing.Image)
                        Button.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch
                    End If

                    ' Recursion runs for any control with children, not only matching ones, so a
                    ' button inside a group box or panel is still reached.
                    If ctl.HasChildren Then
                        SetBackgroundImage(ctl, ControlType, BackgroundImage)
                    End If
                Next
            Case "Panel"
                For Each ctl As Windows.Forms.Control In Container.Controls
                    If TypeOf ctl Is Windows.Forms.Panel Then
                        Dim Panel As Windows.Forms.Panel = DirectCast(ctl, Windows.Forms.Panel)
                        Panel.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(BackgroundImage), System.Drawing.Image)
                        Panel.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                    End If

                    If ctl.HasChildren Then
                        SetBackgroundImage(ctl, ControlType, BackgroundImage)
                    End If
                Next
            Case "RadioButton"
                For Each ctl As Windows.Forms.Control In Container.Controls
                    If TypeOf ctl Is Windows.Forms.RadioButton Then
                        Dim RadioButton As Windows.Forms.RadioButton = DirectCast(ctl, Windows.Forms.RadioButton)
                        RadioButton.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(BackgroundImage), System.Drawing.Image)
                        RadioButton.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch
                    End If

                    If ctl.HasChildren Then
                        SetBackgroundImage(ctl, ControlType, BackgroundImage)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Returns the top-left point that centers a window on the primary screen, clamped so neither
    ''' coordinate is negative.
    ''' </summary>
    Friend Function GetCenterBounds(ByVal form As Windows.Forms.Form) As Point
        Try
            Dim Left As Integer
            Dim Top As Integer

            If form.WindowState = Windows.Forms.FormWindowState.Normal Then
                'center form
                Left = My.Computer.Screen.Bounds.Width / 2 - (form.Width / 2)
                ' The divisions produce Doubles that are rounded to Integer on assignment, e.g. a
                ' 1920 wide screen and an 800 wide form give 960 - 400 = 560.
                Top = My.Computer.Screen.Bounds.Height / 2 - (form.Height / 2)

                'prevent form from moving off screen
                If Left < 0 Or Top < 0 Then
                    ' If either coordinate is negative, both are reset to zero, so a form larger
                    ' than the screen in one dimension also loses its centering in the other.
                    Return New Point(0, 0)
                Else
                    Return New Point(Left, Top)
                End If
            Else
                'center form
                Left = My.Computer.Screen.Bounds.Width / 2 - 585 / 2
                ' When the form is minimized or maximized its current size is not used, so a fixed
                ' 585 by 465 size is centered instead; on a 1920 by 1080 screen 667.5 and 307.5
                ' round to (668, 308).
                Top = My.Computer.Screen.Bounds.Height / 2 - 465 / 2

                'prevent form from moving off screen
                If Left < 0 Or Top < 0 Then
                    Return New Point(0, 0)
                Else
                    Return New Point(Left, Top)
                End If
            End If
        Catch ex As System.OverflowException
            ' An overflow while converting the computed Doubles to Integer yields the screen
            ' origin instead of an error.
            Return New Point(0, 0)
        End Try
    End Function

    ''' <summary>
    ''' The form is identified by comparing its Name with the default instances' names, and the
    ''' images are then set on those default instances, not on the form argument itself.
    ''' </summary>
    Friend Sub SetColor(ByVal form As Windows.Forms.Form, ByVal color As String)
        'set background image
        Dim backgroundImage As String
        Select Case color
            Case "Blue"
                backgroundImage = "BlueGradient"
            Case "Cyan"
                backgroundImage = "CyanGradient"
            Case "Fuchsia"
                backgroundImage = "FuchsiaGradient"
            Case "Gray"
                backgroundImage = "GrayGradient"
            Case "Green"
                backgroundImage = "GreenGradient"
            Case "Orange"
                backgroundImage = "OrangeGradient"
            Case "Red"
                backgroundImage = "RedGradient"
            Case "Teal"
                backgroundImage = "TealGradient"
            ' Any color not listed, including Nothing, falls back to the gray gradient.
            Case Else
                backgroundImage = "GrayGradient"
        End Select

        'set background image appropriately
        Select Case form.Name
            Case MainForm.Name
                MainForm.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                MainForm.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                MainForm.MenuStrip1.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                MainForm.MenuStrip1.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                MainForm.StatusStrip1.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                MainForm.StatusStrip1.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                ' The main form's buttons and radio buttons are themed; the other forms theme only
                ' buttons, plus their header panel set explicitly.
                SetBackgroundImage(MainForm, "Button", backgroundImage)
                SetBackgroundImage(MainForm, "RadioButton", backgroundImage)
            Case AboutDialog.Name
                AboutDialog.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                AboutDialog.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                AboutDialog.pnlHeader.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                AboutDialog.pnlHeader.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                AboutDialog.StatusStrip.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                AboutDialog.StatusStrip.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                SetBackgroundImage(AboutDialog, "Button", backgroundImage)
            Case BTDevDetails.Name
                BTDevDetails.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                BTDevDetails.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                BTDevDetails.pnlHeader.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                BTDevDetails.pnlHeader.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                SetBackgroundImage(BTDevDetails, "Button", backgroundImage)

            Case BeamingServiceSetting.Name
                BeamingServiceSetting.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                BeamingServiceSetting.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                BeamingServiceSetting.pnlHeader.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(backgroundImage), System.Drawing.Image)
                BeamingServiceSetting.pnlHeader.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch
                SetBackgroundImage(BeamingServiceSetting, "Button", backgroundImage)
        End Select
    End Sub

    ''' <summary>
    ''' Writes or removes a value named after the application title under the current user's Run
    ''' key, which Windows reads at logon to start programs.
    ''' </summary>
    Friend Sub StartWindows(ByVal enable As Boolean)
        Try
            Dim RunSubKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
            If enable = True Then
                Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RunSubKey, True)
                ' The stored path is the running assembly's folder plus its assembly name and
                ' .exe.
                regKey.SetValue(My.Application.Info.Title, My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", Microsoft.Win32.RegistryValueKind.String)
                regKey.Close()
            Else
                Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(RunSubKey, True)
                ' The True argument makes DeleteValue throw when the entry is absent, so disabling
                ' an entry that was never set ends in the error branch.
                regKey.DeleteValue(My.Application.Info.Title, True)
                regKey.Close()
            End If
        Catch ex As Exception
            ' TopMost is cleared first so the message box is not hidden behind the main window.
            If MainForm.TopMost Then MainForm.TopMost = False
            Windows.Forms.MessageBox.Show("Unable to enable/disable starting program with Windows." & ControlChars.CrLf & _
            "The system returned the following information:" & ControlChars.CrLf & _
            ex.Message, My.Application.Info.Title, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            ' The exception is rethrown after the message, so callers still see the failure and
            ' must handle it.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Picks a unit by range and divides by a power of 1000. For example, 2,500,000 falls in the
    ''' second range and gives "2.5 M bits/second", and 1500 gives "1.5 K bits/second".
    ''' </summary>
    Friend Function FormatBits(ByVal bits As Double) As String
        Select Case bits
            ' Checked first, so values from 1,000,000,000 up are reported in gigabits even though
            ' the next range extends above that.
            Case Is >= 1000000000 'more than a Gigabit
                Dim SpeedDbl As Double = bits / 1000000000
                Return FormatNumber(SpeedDbl, 1) & " G bits/second"
            Case 1048576 To 1073741823
                Dim SpeedDbl As Double = bits / 1000000
                Return FormatNumber(SpeedDbl, 1) & " M bits/second"
            Case 1024 To 1048575
                Dim SpeedDbl As Double = bits / 1000
                Return FormatNumber(SpeedDbl, 1) & " K bits/second"
            ' Below 1024 the value is shown with no decimals and no unit prefix.
            Case 0 To 1023
                Dim SpeedDbl As Double = bits
                Return FormatNumber(SpeedDbl, 0) & " bits/second"
            ' Negative values reach this branch and yield an empty string.
            Case Else
                Return ""
        End Select

    End Function

    Friend Function IsInternetAvailable() As Boolean
        Try
            ' Or evaluates both operands, so the second host is pinged even when the first
            ' answers.
            If My.Computer.Network.Ping("www.microsoft.com") Or My.Computer.Network.Ping("www.yahoo.com") Then
                Return True
            Else
                Return False
            End If
        Catch ex As System.Net.NetworkInformation.PingException
            ' An unresolvable host or unavailable network returns False; other exception types
            ' still propagate to the caller.
            Return False
        Catch ex As System.InvalidOperationException
            Return False
        End Try
    End Function


End Module

''' <summary>
''' Passed to a ListView as its sorter; it compares the text of one subitem column in each item.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    ''' <summary>
    ''' Zero-based subitem index; column 0 is the item's own text.
    ''' </summary>
    Private col As Integer
    ''' <summary>
    ''' True sorts ascending, False descending.
    ''' </summary>
    Private sortOrder As Boolean

    Public Sub New(ByVal column As Integer, ByVal order As Boolean)
        col = column
        sortOrder = order
    End Sub

    ' Compare the column contents.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Try
            ' Exiting early leaves the Integer result at its default of 0, so a Nothing item
            ' compares as equal.
            If x Is Nothing Then Exit Function
            If y Is Nothing Then Exit Function
            ' Descending order is obtained by swapping the operands rather than negating the
            ' result.
            If sortOrder Then
                ' A column index past an item's subitems throws and is caught below, so the
                ' function returns 0 and that pair is treated as equal.
                Return String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
            Else
                Return String.Compare(DirectCast(y, ListViewItem).SubItems(col).Text, DirectCast(x, ListViewItem).SubItems(col).Text)
            End If
        Catch ex As ArgumentOutOfRangeException
        Catch ex As ArgumentException
        End Try
    End Function
End Class
