Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a thread of their own for each test, so that each gets its own default
''' instances of the program's forms (My.Forms keeps them per thread); the dialogs driven while
''' they are open; the devices in range and the database that MainForm reads.
''' </summary>
Friend Module Harness

    Friend ReadOnly Property Forms As Global.QuasaZo.My.MyProject.MyForms
        Get
            Return Global.QuasaZo.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs test on a new thread with the invariant culture, closes the forms it left open and
    ''' rethrows what it threw.
    ''' </summary>
    Friend Sub OnOwnThread(ByVal test As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         test()
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     Finally
                                         For Each form As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                             form.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Calls open, which shows a modal dialog, and runs whileOpen on the dialog's message loop a
    ''' second and a half later, after its first paint and the first tick of a one-second timer.
    ''' whileOpen closes the dialog; if it throws or leaves the dialog open, the dialog is closed
    ''' and the failure rethrown.
    ''' </summary>
    Friend Sub WithDialog(ByVal open As Action, ByVal whileOpen As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim timer As New Windows.Forms.Timer With {.Interval = 1500}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   Try
                                       whileOpen()
                                   Catch ex As Exception
                                       failure = ExceptionDispatchInfo.Capture(ex)
                                   End Try
                                   For Each form As Form In Application.OpenForms
                                       If form.Modal AndAlso form.DialogResult = DialogResult.None Then
                                           If failure Is Nothing Then failure = ExceptionDispatchInfo.Capture(New Exception(form.Name & " was left open"))
                                           form.DialogResult = DialogResult.Cancel
                                       End If
                                   Next
                               End Sub
        timer.Start()
        open()
        timer.Dispose()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Raises an event of a control as the control itself does, through its protected On method.
    ''' </summary>
    Friend Sub Raise(ByVal control As Control, ByVal onMethod As String, ByVal e As EventArgs)
        control.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {e})
    End Sub

    ''' <summary>
    ''' Makes these lines the devices in range that the Bluetooth stand-in reports.
    ''' </summary>
    Friend Sub InRange(ByVal ParamArray devices As String())
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, devices)
        Environment.SetEnvironmentVariable("QUASAZO_DEVICES", path)
    End Sub

    ''' <summary>
    ''' Empties the tables of the database that src/App.config names (QuasaZo.db in this folder,
    ''' made when MainForm first loads) and fills them with rows whose fields are split by "|":
    ''' DevicesImage (DeviceID, DeviceName, PicPath) and OneFileBeam (SentBlueID, FileName,
    ''' StatusCode).
    ''' </summary>
    Friend Sub Database(ByVal images As String(), ByVal beams As String())
        Using db As New SqliteConnection("Data Source=QuasaZo.db")
            db.Open()
            Execute(db, "DELETE FROM DevicesImage")
            Execute(db, "DELETE FROM OneFileBeam")
            For Each row As String In images
                Execute(db, "INSERT INTO DevicesImage VALUES (?, ?, ?)", row.Split("|"c))
            Next
            For Each row As String In beams
                Execute(db, "INSERT INTO OneFileBeam VALUES (?, ?, ?)", row.Split("|"c))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The OneFileBeam rows left, each as SentBlueID|FileName, in order.
    ''' </summary>
    Friend Function Beams() As List(Of String)
        Dim rows As New List(Of String)
        Using db As New SqliteConnection("Data Source=QuasaZo.db")
            db.Open()
            Using reader = New SqliteCommand("SELECT SentBlueID || '|' || FileName FROM OneFileBeam ORDER BY 1", db).ExecuteReader()
                While reader.Read()
                    rows.Add(reader.GetString(0))
                End While
            End Using
        End Using
        Return rows
    End Function

    Private Sub Execute(ByVal db As SqliteConnection, ByVal sql As String, ByVal ParamArray values As Object())
        Using command As New SqliteCommand(sql, db)
            For Each value As Object In values
                command.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub

End Module
