' Shows details for the device described in MainForm.DeviceString, whose fields are separated by
' "-!@#$%^&-" and split again in each method that needs them. On load it lists device pictures
' looked up by the first six characters of the first field. It then asks OneFileSentForCondition
' whether the device counts as accepted for MainForm.OneFileName and sets lblStatus from the
' answer. The resend button deletes the device's OneFileBeam rows and runs the same check again.
' Every query uses the shared MainForm.Conn inside SyncLock MainForm.locking.
Imports System.Data.OleDb
Public Class BTDevDetails

    ''' <summary>
    ''' When the form is shown with ShowDialog, setting DialogResult closes it; Escape returns OK,
    ''' the same result as btnOK and picClose, so the caller cannot tell these apart.
    ''' </summary>
    Private Sub BTDevDetails_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Handles both btnOK and the picClose picture, so either one closes the dialog with OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, picClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The four btnOK mouse handlers give the flat button's border its feedback: DarkOrange while
    ''' hovered, DodgerBlue while pressed, and Black after release or leave. After a click the
    ''' border stays Black until the pointer leaves and comes back.
    ''' </summary>
    Private Sub btnOK_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseDown
        btnOK.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
    End Sub

    Private Sub btnOK_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOK.MouseUp
        btnOK.FlatAppearance.BorderColor = System.Drawing.Color.Black
    End Sub

    Private Sub btnOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.MouseEnter
        btnOK.FlatAppearance.BorderColor = System.Drawing.Color.DarkOrange
    End Sub

    Private Sub btnOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.MouseLeave
        btnOK.FlatAppearance.BorderColor = System.Drawing.Color.Black
    End Sub


    Private Sub BTDevDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DeviceFields() As String
        ' Split uses the whole multi-character separator; field 0 is the device ID used by the
        ' image lookup and by the status check.
        DeviceFields = Split(MainForm.DeviceString, "-!@#$%^&-")

        ' Only the list items are cleared here; ImageList1 keeps any images it already holds, so
        ' items take the index Count - 1 of the image just added rather than the loop index.
        lvwModels.Items.Clear()

        btnOK.Enabled = True

        ' add devices ico
        Dim AdapterHUDA As System.Data.OleDb.OleDbDataAdapter
        Dim DataSetHUDA As New System.Data.DataSet
        AdapterHUDA = New System.Data.OleDb.OleDbDataAdapter("SELECT   DISTINCT  DeviceName, PicPath  " & _
                "FROM         DevicesImage  WHERE     (DeviceID LIKE ?)", MainForm.Conn)
        ' The pattern is the first six characters of the trimmed ID plus "%", so every DeviceID
        ' sharing that prefix matches; for example an ID "ABC12345" gives "ABC123%". An ID shorter
        ' than six characters is used whole.
        AdapterHUDA.SelectCommand.Parameters.AddWithValue("?", Mid(DeviceFields(0).Trim, 1, 6) & "%")
        ' Fill opens and closes MainForm.Conn itself if it is closed; the lock keeps this use of
        ' the shared connection from overlapping other code that locks MainForm.locking.
        SyncLock MainForm.locking
            AdapterHUDA.Fill(DataSetHUDA, "HUDA")
        End SyncLock
        ' Math.Max makes the loop run at least once: with no matching rows it runs with Ix = 0 and
        ' takes the default-thumbnail branch, while with 3 rows Ix runs from 0 to 2.
        For Ix As Integer = 0 To Math.Max(DataSetHUDA.Tables("HUDA").Rows.Count - 1, 0)
            If DataSetHUDA.Tables("HUDA").Rows.Count = 0 Then
                Dim ImagePath As String
                ' The default image is thumbnail.bmp in the img folder beside the executable; the
                ' Bitmap constructor throws if that file is missing, and nothing in this method
                ' catches it.
                ImagePath = IO.Path.Combine(Application.StartupPath, "img", "thumbnail.bmp")
                Dim bmp As New Bitmap(ImagePath)
                ImageList1.Images.Add(bmp)
                ' The item takes the index of the image just added, which keeps lvwModels items and
                ' ImageList1 in step.
                lvwModels.Items.Add("Device", ImageList1.Images.Count - 1)
                lvwModels.Items(lvwModels.Items.Count - 1).Tag = ImagePath
            Else
                Dim ImagePath As String
                ' PicPath is combined as a path relative to the img folder; DISTINCT on DeviceName
                ' and PicPath means a name appears once per distinct picture.
                ImagePath = IO.Path.Combine(Application.StartupPath, "img", DataSetHUDA.Tables("HUDA").Rows(Ix).Item("PicPath"))
                Dim bmp As New Bitmap(ImagePath)
                ImageList1.Images.Add(bmp)
                lvwModels.Items.Add(DataSetHUDA.Tables("HUDA").Rows(Ix).Item("DeviceName"), ImageList1.Images.Count - 1)
                lvwModels.Items(lvwModels.Items.Count - 1).Tag = ImagePath
            End If
        Next

        Dim Accepted As Boolean
        Accepted = False
        ' Accepted stays False if OneFileSentForCondition fails, because Acceptance is only written
        ' on success.
        OneFileSentForCondition(DeviceFields(0).Trim, Accepted)
        If Accepted = True Then
            lblStatus.Text = "add text"
        Else
            lblStatus.Text = "change text"
        End If
    End Sub

    ''' <summary>
    ''' Sets Acceptance to True when this device already has an 'OK, Final' row for the current
    ''' file, or when the attempt count and device type rules allow it. The queries match on
    ''' DeviceFields(0) as split, while BATID is only shown in lblUniqueID.
    ''' </summary>
    Public Sub OneFileSentForCondition(ByVal BATID As String, ByRef Acceptance As Boolean)
        Dim Accepted As Boolean
        ' The local flag is copied to Acceptance only once a decision is complete; if
        ' ContToSuccess is neither "Yes" nor "No", it stays False and False is returned.
        Accepted = False

        Dim DeviceFields() As String
        ' DeviceFields(2), the device type, is read further down; a DeviceString with fewer than
        ' three fields raises an exception there, which the Catch below reports.
        DeviceFields = Split(MainForm.DeviceString, "-!@#$%^&-")

        Try


            ' Has file been sent
            Dim DataSet As New System.Data.DataSet
            Dim Adapter As OleDb.OleDbDataAdapter
            Adapter = New OleDb.OleDbDataAdapter("SELECT     SentBlueID, StatusCode   FROM  OneFileBeam " & _
          " WHERE     (SentBlueID = ?) AND (FileName = ?) AND " & _
          " (StatusCode = 'OK, Final')", MainForm.Conn)
            ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue calls
            ' must stay in the same order as SentBlueID and FileName in the WHERE clause.
            Adapter.SelectCommand.Parameters.AddWithValue("?", DeviceFields(0))
            Adapter.SelectCommand.Parameters.AddWithValue("?", MainForm.OneFileName.Trim)

            SyncLock MainForm.locking
                Adapter.Fill(DataSet, "HUDA")
            End SyncLock


            If DataSet.Tables("HUDA").Rows.Count = 0 Then
            Else
                ' This exit happens before lblTries and lblUniqueID are set, so a delivered device keeps
                ' the designer text "2" in both labels.
                Accepted = True
                Acceptance = Accepted
                Exit Sub
            End If
            ' Has file been sent




            ' devices attempts
            Dim DataSetSent As New System.Data.DataSet
            Dim AdapterSent As OleDb.OleDbDataAdapter
            ' Counts every row for this device and file, whatever its StatusCode, as the number of
            ' attempts shown in lblTries; with 0 rows the label reads "0 devices".
            AdapterSent = New OleDb.OleDbDataAdapter("SELECT     SentBlueID, StatusCode   FROM  OneFileBeam " & _
          " WHERE     (SentBlueID = ?) AND (FileName = ?)", _
          MainForm.Conn)
            AdapterSent.SelectCommand.Parameters.AddWithValue("?", DeviceFields(0))
            AdapterSent.SelectCommand.Parameters.AddWithValue("?", MainForm.OneFileName.Trim)

            SyncLock MainForm.locking
                AdapterSent.Fill(DataSetSent, "HUDA")
            End SyncLock

            lblTries.Text = DataSetSent.Tables("HUDA").Rows.Count & " devices"
            lblUniqueID.Text = BATID
            ' ContToSuccess is compared exactly, without Trim, while DevicesType is trimmed before
            ' each comparison.
            If MainForm.ContToSuccess = "Yes" Then
                If DataSet.Tables("HUDA").Rows.Count = 0 Then


                    ' Accepted becomes False when the device type falls in the selected group.
                    ' "All" gives False for any type. An unrecognised DevicesType leaves the value
                    ' False.
                    If MainForm.DevicesType.Trim = "NormalAndSmart" Then
                        If DeviceFields(2).Trim = "CellPhone" Or DeviceFields(2).Trim = "SmartPhone" Then
                            Accepted = False
                        Else
                            Accepted = True
                        End If
                    ElseIf MainForm.DevicesType.Trim = "PDA" Then
                        If DeviceFields(2).Trim = "PdaComputer" Then
                            Accepted = False
                        Else
                            Accepted = True
                        End If
                    ElseIf MainForm.DevicesType.Trim = "NormalAndSmartAndPDA" Then
                        If DeviceFields(2).Trim = "CellPhone" Or DeviceFields(2).Trim = "SmartPhone" Or DeviceFields(2).Trim = "PdaComputer" Then
                            Accepted = False
                        Else
                            Accepted = True
                        End If
                    ElseIf MainForm.DevicesType.Trim = "All" Then
                        Accepted = False
                    End If

                Else
                    Accepted = True
                End If
            ElseIf MainForm.ContToSuccess = "No" Then


                ' devices attempts
                Dim DataSetSentAllUp As New System.Data.DataSet
                Dim AdapterSentAllUp As OleDb.OleDbDataAdapter
                ' Runs the same query as AdapterSent again to get the attempt count that is
                ' compared with LimitTryCount.
                AdapterSentAllUp = New OleDb.OleDbDataAdapter("SELECT     SentBlueID, StatusCode   FROM  OneFileBeam " & _
              " WHERE     (SentBlueID = ?) AND (FileName = ?)", _
              MainForm.Conn)
                AdapterSentAllUp.SelectCommand.Parameters.AddWithValue("?", DeviceFields(0))
                AdapterSentAllUp.SelectCommand.Parameters.AddWithValue("?", MainForm.OneFileName.Trim)

                SyncLock MainForm.locking
                    AdapterSentAllUp.Fill(DataSetSentAllUp, "HUDA")
                End SyncLock

                ' Within the limit the device type rules decide; above it the device is accepted.
                ' For example, with LimitTryCount 3, three rows still go through the type rules,
                ' while four rows give True.
                If DataSetSentAllUp.Tables("HUDA").Rows.Count <= MainForm.LimitTryCount Then
                    If MainForm.DevicesType.Trim = "NormalAndSmart" Then
                        If DeviceFields(2).Trim = "CellPhone" Or DeviceFields(2).Trim = "SmartPhone" Then
                            Accepted = False
                        Else
                            Accepted = True
                        End If
                    ElseIf MainForm.DevicesType.Trim = "PDA" Then
                        If DeviceFields(2).Trim = "PdaComputer" Then
                            Accepted = False
                        Else
                            Accepted = True
                        End If
                    ElseIf MainForm.DevicesType.Trim = "NormalAndSmartAndPDA" Then
                        If DeviceFields(2).Trim = "CellPhone" Or DeviceFields(2).Trim = "SmartPhone" Or DeviceFields(2).Trim = "PdaComputer" Then
                            Accepted = False
                        Else
                            Accepted = True
                        End If
                    ElseIf MainForm.DevicesType.Trim = "All" Then
                        Accepted = False
                    End If
                Else
                    Accepted = True
                End If
            End If


            ' if we should wait for the timeout to end before sending to other bat magic
            ' or if we should send it as soon as OK, Final received

            Acceptance = Accepted
        Catch ex As Exception
            ' Errors are shown to the user with the method name as a prefix and are not rethrown,
            ' so callers carry on with the flag value they passed in.
            MsgBox("OneFileSentForCondition:" & ex.Message)
        End Try
    End Sub


    'delete
    Private Sub btnResend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResend.Click

        Dim DeviceFields() As String
        DeviceFields = Split(MainForm.DeviceString, "-!@#$%^&-")

        Dim CmdDelete As New OleDb.OleDbCommand
        CmdDelete.Connection = MainForm.Conn
        ' Removes every OneFileBeam row for this device, for all file names, not only
        ' MainForm.OneFileName; the ID is trimmed here, while the checks in
        ' OneFileSentForCondition match the untrimmed field.
        CmdDelete.CommandText = "DELETE FROM OneFileBeam  WHERE     (OneFileBeam.SentBlueID = ?)"
        CmdDelete.Parameters.AddWithValue("?", DeviceFields(0).Trim)
        SyncLock MainForm.locking
            ' ExecuteNonQuery needs MainForm.Conn to be open already, unlike the Fill calls, which
            ' open a closed connection themselves; nothing in this handler catches a failure.
            CmdDelete.ExecuteNonQuery()
        End SyncLock
        CmdDelete.Dispose()
        ' if we should wait for the timeout to end before sending to other bat magic
        ' or if we should send it as soon as OK, Final received
        Dim Accepted As Boolean
        Accepted = False
        ' After the delete the device has no rows for the current file, so the check finds no 'OK,
        ' Final' row and shows "0 devices". The result then comes from the device type rules, or
        ' with ContToSuccess "No" from the limit test against a count of 0.
        OneFileSentForCondition(DeviceFields(0).Trim, Accepted)
        If Accepted = True Then
            lblStatus.Text = "Deleting"
        Else
            lblStatus.Text = "Deleted"
        End If
    End Sub

    ''' <summary>
    ''' Same border feedback as btnOK: DodgerBlue while pressed, DarkOrange while hovered, and Black
    ''' on release or leave.
    ''' </summary>
    Private Sub btnResend_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResend.MouseDown
        btnResend.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
    End Sub

    Private Sub btnResend_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResend.MouseEnter
        btnResend.FlatAppearance.BorderColor = System.Drawing.Color.DarkOrange
    End Sub

    Private Sub btnResend_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResend.MouseLeave
        btnResend.FlatAppearance.BorderColor = System.Drawing.Color.Black
    End Sub

    Private Sub btnResend_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResend.MouseUp
        btnResend.FlatAppearance.BorderColor = System.Drawing.Color.Black
    End Sub


End Class
