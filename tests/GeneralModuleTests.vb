Imports Microsoft.Win32

''' <summary>
''' Tests the program's module-level helpers. SetColor paints a form and its parts with a named
''' colour, GetCenterBounds places a form on the screen, FormatBits writes a bit rate with its unit,
''' and StartWindows sets or deletes the current user's Run registry value. Every test except the
''' registry one runs through OnOwnThread, whose invariant culture fixes the comma and point in the
''' FormatBits expectations.
''' </summary>
Public Class GeneralModuleTests

    Private Shared Sub AssertFilledWith(ByVal colour As Color, ByVal ParamArray images As Image())
        For Each image As Image In images
            ' Only pixel (0,0) is read; each image must be a Bitmap, or CType throws.
            Assert.Equal(colour.ToArgb(), CType(image, Bitmap).GetPixel(0, 0).ToArgb())
        Next
    End Sub

    <Fact>
    Public Sub SetColorThemesTheNamedGradientOnEachPartAndGrayForAnUnknownColour()
        OnOwnThread(
            Sub()
                Dim main = Forms.MainForm
                SetColor(main, "Teal")
                AssertFilledWith(Color.Teal, main.BackgroundImage, main.MenuStrip1.BackgroundImage, main.StatusStrip1.BackgroundImage)

                Dim about = Forms.AboutDialog
                ' Purple gets Gray here, the fallback for an unknown colour.
                SetColor(about, "Purple")
                ' The buttons lie inside pnlForm, which itself is left as it is.
                AssertFilledWith(Color.Gray, about.BackgroundImage, about.pnlHeader.BackgroundImage, about.StatusStrip.BackgroundImage,
                                 about.btnOK.BackgroundImage, about.btnSysInfo.BackgroundImage)
                Assert.Null(about.pnlForm.BackgroundImage)
            End Sub)
    End Sub

    <Fact>
    Public Sub GetCenterBoundsCentersANormalFormKeepsItOnScreenAndTakesAFixedSizeOtherwise()
        ' The README's test command gives the tests a 1024x768 screen.
        OnOwnThread(
            Sub()
                Using form As New Form With {.Size = New Size(200, 100)}
                    ' Centred on 1024x768: (1024-200)/2 = 412 and (768-100)/2 = 334.
                    Assert.Equal(New Point(412, 334), GetCenterBounds(form))
                    form.Size = New Size(1100, 100)
                    ' At 1100 wide the centred x would be -38, but the form gets (0, 0) instead.
                    Assert.Equal(New Point(0, 0), GetCenterBounds(form))
                    form.WindowState = FormWindowState.Minimized
                    ' 220 and 152 fit a 584x464 size centred on the 1024x768 screen.
                    Assert.Equal(New Point(220, 152), GetCenterBounds(form))
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' The rows sit where the unit changes: K starts at 1024 and M at 1048576, but G starts at
    ''' 1000000000, so 999999999 reads 1,000.0 M. Fractional or negative bits give an empty string.
    ''' </summary>
    <Theory>
    <InlineData(1023.0, "1,023 bits/second")>
    <InlineData(1024.0, "1.0 K bits/second")>
    <InlineData(1048575.0, "1,048.6 K bits/second")>
    <InlineData(1048576.0, "1.0 M bits/second")>
    <InlineData(999999999.0, "1,000.0 M bits/second")>
    <InlineData(1000000000.0, "1.0 G bits/second")>
    <InlineData(1023.5, "")>
    <InlineData(-1.0, "")>
    Public Sub FormatBitsAtTheEdgesOfItsRanges(ByVal bits As Double, ByVal expected As String)
        OnOwnThread(Sub() Assert.Equal(expected, FormatBits(bits)))
    End Sub

    <Fact>
    Public Sub StartWindowsAddsAndRemovesTheRunValue()
        Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        ' Makes sure the Run key exists, so that OpenSubKey below does not return Nothing on a
        ' fresh profile.
        Registry.CurrentUser.CreateSubKey(RunKey).Close()
        Dim name As String = Global.QuasaZo.My.MyProject.Application.Info.Title

        StartWindows(True)
        ' The value is named by the assembly title and holds the running executable's path, here
        ' the test runner.
        Assert.Equal(Application.StartupPath & "\QuasaZo.Tests.exe", Registry.CurrentUser.OpenSubKey(RunKey).GetValue(name))
        StartWindows(False)
        Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue(name))
    End Sub

End Class
