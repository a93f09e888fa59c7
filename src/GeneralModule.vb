' Keeps the application's shared state and UI helpers in one module: a settings structure with a
' single shared instance, untyped station collections, and a data folder path built from the
' common application data folder, company name and title. SetColor turns a color name into a
' gradient resource name and applies it to one of four known forms, handing the recursive work on
' their child buttons and radio buttons to SetBackgroundImage. The remaining functions stand
' alone: centering a window, adding or removing a per-user Run registry value, formatting a bit
' rate and checking connectivity.
#Region " Imports "

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml
Imports System.Net.WebRequestMethods
Imports System.Net.NetworkInformation
#End Region

Public Module GeneralModule

#Region " Structures "

    ''' <summary>
    ''' Plain value type, so assigning Settings to a local variable makes a copy; changes meant to
    ''' last must be made on the module-level Settings field itself.
    ''' </summary>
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

#End Region

#Region " Class-level Variables "

    'data path 
    Friend gAppDataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & _
    My.Application.Info.CompanyName & "\" & _
    My.Application.Info.Title

    'station list
    Friend gFormat As New Collection
    ''' <summary>
    ''' Each is an untyped, 1-based Collection; nothing in this module links entries across them, so
    ''' code that pairs names with locations, formats, websites or URIs by index must add and remove
    ''' in the same order everywhere.
    ''' </summary>
    Friend gStationName As New Collection
    Friend gStationLocation As New Collection
    Friend gStationFormat As New Collection
    Friend gStationWebsite As New Collection
    Friend gStationUri As New Collection

    'settings
    Friend Settings As New SettingsPrototype

#End Region

#Region " General Methods "

    ''' <summary>
    ''' Walks Container.Controls and, for each child whose type matches the ControlType string,
    ''' loads the named resource and stretches it as background. Only "Button", "Panel" and
    ''' "RadioButton" do anything; any other string leaves the controls untouched. A resource name
    ''' that is not found yields Nothing from GetObject, which clears the background.
    ''' </summary>
    Friend Sub SetBackgroundImage(ByVal Container As System.Windows.Forms.Control, _
                                  ByVal ControlType As String, _
                                  ByVal BackgroundImage As String)

        'MainForm can call its children and their children
        'Button, Panel, and RadioButton objects are supported
        'new controls can easily be added to this method

        Select Case ControlType
            Case "Button"
                For Each childctl As Control In Container.Controls
                    If TypeOf childctl Is System.Windows.Forms.Button Then
                        Dim childButton As System.Windows.Forms.Button = CType(childctl, Button)
                        childButton.BackgroundImage = My.Resources.ResourceManager.GetObject(BackgroundImage)
                        childButton.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                    ' Recursion happens whether or not the child matched, so buttons nested inside
                    ' panels or group boxes at any depth are reached too.
                    If childctl.HasChildren Then SetBackgroundImage(childctl, ControlType, BackgroundImage)

                Next
            Case "Panel"
                For Each childctl As Control In Container.Controls
                    If TypeOf childctl Is System.Windows.Forms.Panel Then
                        Dim childPanel As System.Windows.Forms.Panel = CType(childctl, Panel)
                        childPanel.BackgroundImage = My.Resources.ResourceManager.GetObject(BackgroundImage)
                        childPanel.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                    If childctl.HasChildren Then SetBackgroundImage(childctl, ControlType, BackgroundImage)

                Next
            Case "RadioButton"
                For Each childctl As Control In Container.Controls
                    If TypeOf childctl Is System.Windows.Forms.RadioButton Then
                        Dim childRadioButton As System.Windows.Forms.RadioButton = CType(childctl, RadioButton)
                        childRadioButton.BackgroundImage = My.Resources.ResourceManager.GetObject(BackgroundImage)
                        childRadioButton.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                    If childctl.HasChildren Then SetBackgroundImage(childctl, ControlType, BackgroundImage)

                Next

        End Select

    End Sub

    ''' <summary>
    ''' Returns the top-left point that centers a window on the primary screen's full bounds,
    ''' clamped so it never goes negative.
    ''' </summary>
    Friend Function GetCenterBounds(ByVal form As Form) As Point

        'uses Screen object to determine center of screen as a System.Drawing.Point
        Dim left As Integer
        Dim top As Integer

        Try

            If form.WindowState = FormWindowState.Normal Then

                ' Math.Round uses banker's rounding: on a 1920x1080 screen a 585x465 form gives
                ' left = Round(667.5) = 668 and top = Round(307.5) = 308.
                left = Math.Round((My.Computer.Screen.Bounds.Width / 2) - (form.Width / 2))
                top = Math.Round((My.Computer.Screen.Bounds.Height / 2) - (form.Height / 2))

                ' If either coordinate is negative, because the window is wider or taller than the
                ' screen, both are reset, placing the window at the screen origin.
                If left < 0 Or top < 0 Then

                    Return New Point(0, 0)

                Else

                    Return New Point(left, top)

                End If

            Else

                ' When the window is minimized or maximized its current size is not used; fixed
                ' half-sizes 292.5 and 232.5 center a 585 by 465 window instead.
                left = Math.Round((My.Computer.Screen.Bounds.Width / 2) - (292.5))
                top = Math.Round((My.Computer.Screen.Bounds.Height / 2) - (232.5))

                If left < 0 Or top < 0 Then

                    Return New Point(0, 0)

                Else

                    Return New Point(left, top)

                End If

            End If

        Catch ex As OverflowException

            Return New Point(0, 0)

        End Try

    End Function

    ''' <summary>
    ''' Resolves the color name to a gradient resource, then finds the target by comparing form.Name
    ''' with each known form's name and styles that form's default instance, not the passed object.
    ''' Forms not listed are left unchanged.
    ''' </summary>
    Friend Sub SetColor(ByVal form As Form, ByVal color As String)

        Dim FileName As String

        Select Case color
            Case "Blue" : FileName = "BlueGradient"
            Case "Cyan" : FileName = "CyanGradient"
            Case "Fuchsia" : FileName = "FuchsiaGradient"
            Case "Gray" : FileName = "GrayGradient"
            Case "Green" : FileName = "GreenGradient"
            Case "Orange" : FileName = "OrangeGradient"
            Case "Red" : FileName = "RedGradient"
            Case "Teal" : FileName = "TealGradient"
            ' Unknown or Nothing color names fall back to gray, so FileName always names a
            ' gradient.
            Case Else : FileName = "GrayGradient"
        End Select

        Select Case form.Name
            Case MainForm.Name
                MainForm.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                MainForm.BackgroundImageLayout = ImageLayout.Stretch


                MainForm.MenuStrip1.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                MainForm.MenuStrip1.BackgroundImageLayout = ImageLayout.Stretch
                MainForm.StatusStrip1.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                MainForm.StatusStrip1.BackgroundImageLayout = ImageLayout.Stretch

                SetBackgroundImage(MainForm, "Button", FileName)
                SetBackgroundImage(MainForm, "RadioButton", FileName)
            Case AboutDialog.Name
                AboutDialog.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                AboutDialog.BackgroundImageLayout = ImageLayout.Stretch

                ' The dialogs' header panels are set directly because only the "Button" pass of
                ' SetBackgroundImage is run on these forms.
                AboutDialog.pnlHeader.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                AboutDialog.pnlHeader.BackgroundImageLayout = ImageLayout.Stretch
                AboutDialog.StatusStrip.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                AboutDialog.StatusStrip.BackgroundImageLayout = ImageLayout.Stretch

                SetBackgroundImage(AboutDialog, "Button", FileName)

            Case BTDevDetails.Name
                BTDevDetails.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                BTDevDetails.BackgroundImageLayout = ImageLayout.Stretch

                BTDevDetails.pnlHeader.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                BTDevDetails.pnlHeader.BackgroundImageLayout = ImageLayout.Stretch

                SetBackgroundImage(BTDevDetails, "Button", FileName)

            Case BeamingServiceSetting.Name
                BeamingServiceSetting.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                BeamingServiceSetting.BackgroundImageLayout = ImageLayout.Stretch

                BeamingServiceSetting.pnlHeader.BackgroundImage = My.Resources.ResourceManager.GetObject(FileName)
                BeamingServiceSetting.pnlHeader.BackgroundImageLayout = ImageLayout.Stretch

                SetBackgroundImage(BeamingServiceSetting, "Button", FileName)

        End Select

    End Sub

    ''' <summary>
    ''' With enable True, writes a string value named after the application title under the current
    ''' user's Run key, pointing at the executable in the application folder; with False, deletes
    ''' that value. Any failure is shown to the user and then rethrown.
    ''' </summary>
    Friend Sub StartWindows(ByVal enable As Boolean)

        ' Startup := True - starts with Windows: False - runs manually


        Try
            Dim regKey As Microsoft.Win32.RegistryKey
            Dim strKeyPath As String = "Software\Microsoft\Windows\CurrentVersion\Run"

            If enable = True Then
                regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strKeyPath, True)
                regKey.SetValue(My.Application.Info.Title, _
                    My.Application.Info.DirectoryPath & "\" & _
                    My.Application.Info.AssemblyName & ".exe", _
                    Microsoft.Win32.RegistryValueKind.String)
                regKey.Close()
            Else
                regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strKeyPath, True)
                Using regKey
                    ' The True argument makes DeleteValue throw when the value is absent, so
                    ' disabling an entry that was never written goes through the error path.
                    regKey.DeleteValue(My.Application.Info.Title, True)
                End Using
            End If


        Catch ex As Exception

            ' TopMost is cleared first so the message box is not hidden behind the main window.
            If MainForm.TopMost Then

                MainForm.TopMost = False
            End If
            MessageBox.Show("Unable to enable/disable starting program with Windows." + ControlChars.NewLine + _
                            "The system returned the following information:" + ControlChars.NewLine + ex.Message, _
                            My.Application.Info.Title, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            ' Rethrowing means the caller still has to handle the failure after the user has seen
            ' the message.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Picks a unit from the Case ranges, which are tested top to bottom, and formats with one
    ''' decimal place, or none for plain bits, using FormatNumber's culture-aware grouping. Negative
    ''' input returns an empty string.
    ''' </summary>
    Friend Function FormatBits(ByVal bits As Double) As String

        'uses SI units for formatting
        'can easily be modified for using IEC units (kibi)
        Select Case bits
            Case Is >= 1000000000 'giga
                Dim newBits As Double = bits / 1e+009
                Return FormatNumber(newBits, 1) + " G bits/second"
            ' Values from 1e9 upward are already taken by the giga case, so this range effectively
            ' ends there; 1,500,000 / 1e6 returns "1.5 M bits/second".
            Case 1048576 To 1073741823 'mega
                Dim newBits As Double = bits / 1e+006
                Return FormatNumber(newBits, 1) + " M bits/second"
            Case 1024 To 1048575   'kilo
                Dim newBits As Double = bits / 1e+003
                Return FormatNumber(newBits, 1) + " K bits/second"
            Case 0 To 1023
                Dim newBits As Double = bits
                Return FormatNumber(newBits, 0) + " bits/second"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns True if either host answers a ping. Or, unlike OrElse, evaluates both sides, so the
    ''' second ping is sent even when the first succeeds. Ping and invalid-operation exceptions
    ''' count as no connection; other exceptions reach the caller.
    ''' </summary>
    Friend Function IsInternetAvailable() As Boolean

        Try

            If My.Computer.Network.Ping("www.microsoft.com") = True Or My.Computer.Network.Ping("www.yahoo.com") = True Then

                Return True

            End If

            Return False


        Catch ex As PingException

            Return False

        Catch inv As InvalidOperationException

            Return False

        End Try

    End Function

#End Region

End Module
