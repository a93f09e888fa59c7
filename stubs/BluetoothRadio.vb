' Stand-in for the Bluetooth radio, a device that this machine lacks. The devices in range are read
' from the text file that the environment variable QUASAZO_DEVICES names: one device a line, its
' address, name and device class (such as CellPhone, SmartPhone or PdaComputer), split by commas.
' With no file named, no device is in range.
Public NotInheritable Class BluetoothRadio

    ''' <summary>
    ''' Each device as its address, name and device class.
    ''' </summary>
    Public Shared Function DevicesInRange() As List(Of String())
        Dim devices As New List(Of String())
        Dim path As String = Environment.GetEnvironmentVariable("QUASAZO_DEVICES")
        If String.IsNullOrEmpty(path) Then Return devices
        For Each line As String In IO.File.ReadAllLines(path)
            If line.Trim <> "" Then devices.Add(Array.ConvertAll(line.Split(","c), Function(field) field.Trim))
        Next
        Return devices
    End Function

End Class
