Public Class MainFormTests

    Private Const Nokia As String = "001A7DDA7113, Nokia N95, SmartPhone"
    Private Const Sony As String = "0017E5A1B2C3, Sony Ericsson K800i, CellPhone"
    Private Const Ipaq As String = "00123F445566, iPAQ hx2490, PdaComputer"

    Private Shared Function Column(ByVal list As ListView, ByVal index As Integer) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(item) item.SubItems(index).Text).ToArray()
    End Function

    ''' <summary>
    ''' Double-clicks the index'th device on the main window, runs whileOpen in its Details dialog,
    ''' closes it with Close and returns what it showed: its models, then Tries, Unique ID and Status.
    ''' </summary>
    Private Shared Function Details(ByVal index As Integer, Optional ByVal whileOpen As Action(Of Global.QuasaZo.BTDevDetails) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim list = Forms.MainForm.lvwDevices
        list.Items(index).Selected = True
        WithDialog(Sub() Raise(list, "OnDoubleClick", EventArgs.Empty),
                   Sub()
                       Dim dialog = Forms.BTDevDetails
                       If whileOpen IsNot Nothing Then whileOpen(dialog)
                       ' Every model item must have its own image in LargeImageList.
                       Assert.Equal(dialog.lvwModels.Items.Count, dialog.lvwModels.LargeImageList.Images.Count)
                       ' The model names are sorted, so the result does not depend on the order of
                       ' the rows.
                       shown.AddRange(dialog.lvwModels.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).OrderBy(Function(text) text))
                       shown.AddRange({dialog.lblTries.Text, dialog.lblUniqueID.Text, dialog.lblStatus.Text})
                       ' OK closes the dialog; MainForm then disposes it, so the next call to
                       ' Details gets a new instance.
                       dialog.btnOK.PerformClick()
                   End Sub)
        Return shown
    End Function

    <Fact>
    Public Sub ListsTheDevicesInRangeAndSortsByTheClickedColumnBothWays()
        OnOwnThread(
            Sub()
                InRange(Nokia, Sony, Ipaq)
                Forms.MainForm.Show()
                Dim list = Forms.MainForm.lvwDevices
                Assert.Equal({"001A7DDA7113", "Nokia N95", "SmartPhone"}, list.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(field) field.Text))

                ' sortColumn starts at -1: the first click on column 1 gives Not(False And False)
                ' = ascending, the second gives Not(True And True) = descending.
                Raise(list, "OnColumnClick", New ColumnClickEventArgs(1))
                Assert.Equal({"iPAQ hx2490", "Nokia N95", "Sony Ericsson K800i"}, Column(list, 1))
                Raise(list, "OnColumnClick", New ColumnClickEventArgs(1))
                Assert.Equal({"Sony Ericsson K800i", "Nokia N95", "iPAQ hx2490"}, Column(list, 1))
                ' A different column compares as False, so column 0 starts ascending again.
                Raise(list, "OnColumnClick", New ColumnClickEventArgs(0))
                Assert.Equal({"00123F445566", "0017E5A1B2C3", "001A7DDA7113"}, Column(list, 0))
            End Sub)
    End Sub

    <Fact>
    Public Sub DetailsShowsTheModelsMatchedOnTheFirstSixCharactersOfEachDeviceOrOneDeviceItem()
        OnOwnThread(
            Sub()
                InRange(Nokia, Ipaq)
                Forms.MainForm.Show()
                ' The first two IDs share "001A7D" with the Nokia's address, but 001A7E000000 does
                ' not, so the Nokia shows N73 and N95.
                Database({"001A7D000000|Nokia N95|thumbnail.bmp", "001A7DFFFFFF|Nokia N73|thumbnail.bmp", "001A7E000000|Nokia 6230|thumbnail.bmp"},
                         {"001A7DDA7113|Welcome.jpg|Refused"})

                ' SmartPhone is in NormalAndSmart, with ContToSuccess Yes (src/App.config): not accepted.
                Assert.Equal({"Nokia N73", "Nokia N95", "1 devices", "001A7DDA7113", "change text"}, Details(0))
                ' The iPAQ matches no image row and has no beams, so the dialog shows only the
                ' "Device" item and "0 devices".
                Assert.Equal({"Device", "0 devices", "00123F445566", "add text"}, Details(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub ResendRemovesEveryRowOfTheDeviceWhateverItsFileAndNoOtherDevices()
        OnOwnThread(
            Sub()
                InRange(Nokia)
                Forms.MainForm.Show()
                Database({}, {"001A7DDA7113|Welcome.jpg|Refused", "001A7DDA7113|Other.jpg|OK, Final", "0017E5A1B2C3|Welcome.jpg|Timeout"})

                ' Resend is pressed while the dialog is open: Tries falls to "0 devices" and
                ' Status reads "Deleted".
                Assert.Equal({"Device", "0 devices", "001A7DDA7113", "Deleted"}, Details(0, Sub(dialog) dialog.btnResend.PerformClick()))
                ' Both of the Nokia's rows are deleted, and the Sony's row for the same file is
                ' kept.
                Assert.Equal({"0017E5A1B2C3|Welcome.jpg"}, Beams())
            End Sub)
    End Sub

End Class
