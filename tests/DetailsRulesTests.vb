''' <summary>
''' The rules of BTDevDetails.OneFileSentForCondition, which the Details dialog shows as Tries and
''' Status: whether the device gets Welcome.jpg again.
''' </summary>
Public Class DetailsRulesTests

    Private Const Device As String = "001A7DDA7113"

    ''' <summary>
    ''' Loads MainForm, which makes the database, puts these OneFileBeam rows in it, gives MainForm
    ''' the device and the rules, as the program does before it opens Details, and returns what the
    ''' rules decide for a Details dialog, which is left in dialog.
    ''' </summary>
    Private Shared Function Accepted(ByVal beams As String(), ByVal deviceClass As String, ByVal contToSuccess As String, ByVal devicesType As String,
                                     Optional ByRef dialog As Global.QuasaZo.BTDevDetails = Nothing) As Boolean
        Dim main = Forms.MainForm
        main.Show()
        Database({}, beams)
        main.DeviceString = Device & "-!@#$%^&-Phone-!@#$%^&-" & deviceClass
        main.OneFileName = "Welcome.jpg"
        main.ContToSuccess = contToSuccess
        main.DevicesType = devicesType
        main.LimitTryCount = 3
        dialog = New Global.QuasaZo.BTDevDetails
        Dim acceptance As Boolean = False
        dialog.OneFileSentForCondition(Device, acceptance)
        Return acceptance
    End Function

    <Fact>
    Public Sub AnOKFinalRowForTheCurrentFileAcceptsAtOnceAndLeavesTriesAsTheyWere()
        OnOwnThread(
            Sub()
                Dim dialog As Global.QuasaZo.BTDevDetails = Nothing
                Assert.True(Accepted({Device & "|Welcome.jpg|OK, Final"}, "CellPhone", "Yes", "NormalAndSmart", dialog))
                Assert.Equal("2", dialog.lblTries.Text)
                Assert.Equal("2", dialog.lblUniqueID.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TriesCountTheRowsOfEveryStatusForTheCurrentFileOnly()
        OnOwnThread(
            Sub()
                Dim dialog As Global.QuasaZo.BTDevDetails = Nothing
                Dim beams = {Device & "|Welcome.jpg|Refused", Device & "|Welcome.jpg|Timeout", Device & "|Welcome.jpg|Failed",
                             Device & "|Other.jpg|OK, Final", "0017E5A1B2C3|Welcome.jpg|Refused"}
                Assert.False(Accepted(beams, "CellPhone", "Yes", "NormalAndSmart", dialog))
                Assert.Equal("3 devices", dialog.lblTries.Text)
                Assert.Equal(Device, dialog.lblUniqueID.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' A device in the DevicesType group is not accepted; with ContToSuccess "No" one tried more
    ''' than LimitTryCount (3) times is accepted whatever its type.
    ''' </summary>
    <Theory>
    <InlineData("Yes", "NormalAndSmart", "CellPhone", 0, False)>
    <InlineData("Yes", "NormalAndSmart", "SmartPhone", 0, False)>
    <InlineData("Yes", "NormalAndSmart", "PdaComputer", 0, True)>
    <InlineData("Yes", "PDA", "CellPhone", 0, True)>
    <InlineData("Yes", "PDA", "SmartPhone", 0, True)>
    <InlineData("Yes", "PDA", "PdaComputer", 0, False)>
    <InlineData("Yes", "NormalAndSmartAndPDA", "CellPhone", 0, False)>
    <InlineData("Yes", "NormalAndSmartAndPDA", "SmartPhone", 0, False)>
    <InlineData("Yes", "NormalAndSmartAndPDA", "PdaComputer", 0, False)>
    <InlineData("Yes", "All", "CellPhone", 0, False)>
    <InlineData("Yes", "All", "SmartPhone", 0, False)>
    <InlineData("Yes", "All", "PdaComputer", 0, False)>
    <InlineData("Yes", "NormalAndSmart", "CellPhone", 4, False)>
    <InlineData("No", "NormalAndSmart", "CellPhone", 3, False)>
    <InlineData("No", "PDA", "CellPhone", 3, True)>
    <InlineData("No", "NormalAndSmart", "CellPhone", 4, True)>
    Public Sub TheDeviceTypeAndTheTriesDecide(ByVal contToSuccess As String, ByVal devicesType As String, ByVal deviceClass As String,
                                               ByVal tries As Integer, ByVal expected As Boolean)
        OnOwnThread(
            Sub()
                Dim beams = Enumerable.Repeat(Device & "|Welcome.jpg|Refused", tries).ToArray()
                Assert.Equal(expected, Accepted(beams, deviceClass, contToSuccess, devicesType))
            End Sub)
    End Sub

End Class
