Imports System.Configuration
Imports System.Data.OleDb

''' <summary>
''' The main window: lists the Bluetooth devices in range and opens the Details dialog of the one
''' double-clicked. BTDevDetails reads the device, the database and the beaming rules from here.
''' </summary>
Public Class MainForm

    ' The device in the Details dialog: its address, name and device class joined by "-!@#$%^&-".
    Public DeviceString As String
    Public Conn As OleDbConnection
    ' Every Fill on Conn runs under this lock.
    Public ReadOnly locking As New Object
    Public OneFileName As String
    Public ContToSuccess As String
    Public DevicesType As String
    Public LimitTryCount As Integer

    Private sortColumn As Integer = -1
    Private sortAscending As Boolean

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Settings.Color = ConfigurationManager.AppSettings("Color")
        SetColor(Me, Settings.Color)

        Conn = New OleDbConnection(ConfigurationManager.ConnectionStrings("QuasaZo").ConnectionString)
        Conn.Open()
        OneFileName = ConfigurationManager.AppSettings("OneFileName")
        ContToSuccess = ConfigurationManager.AppSettings("ContToSuccess")
        DevicesType = ConfigurationManager.AppSettings("DevicesType")
        LimitTryCount = ConfigurationManager.AppSettings("LimitTryCount")

        For Each device As String() In BluetoothRadio.DevicesInRange()
            lvwDevices.Items.Add(New ListViewItem(device))
        Next
    End Sub

    Private Sub lvwDevices_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwDevices.ColumnClick
        ' A second click on the same column reverses the order.
        sortAscending = Not (e.Column = sortColumn And sortAscending)
        sortColumn = e.Column
        lvwDevices.ListViewItemSorter = New ListViewItemComparer(sortColumn, sortAscending)
    End Sub

    Private Sub lvwDevices_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwDevices.DoubleClick
        Dim device As ListViewItem = lvwDevices.SelectedItems(0)
        DeviceString = device.SubItems(0).Text & "-!@#$%^&-" & device.SubItems(1).Text & "-!@#$%^&-" & device.SubItems(2).Text

        SetColor(BTDevDetails, Settings.Color)
        BTDevDetails.ShowDialog()
        ' The dialog loads once for each instance, so the next device gets a new one.
        BTDevDetails.Dispose()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutDialog.ShowDialog()
    End Sub

End Class
