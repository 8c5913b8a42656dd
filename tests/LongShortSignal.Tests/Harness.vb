''' <summary>
''' Starts Form1 the way the program does, on a fresh copy of the database and fresh settings, and
''' answers its message boxes, keeping their texts in Messages.
''' </summary>
Public Class Harness
    Implements IDisposable

    Public ReadOnly Form As LongShortSignal.Form1
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Folder As String
    Private ReadOnly Closer As New Timer With {.Interval = 50}

    ''' <summary>A new database and default settings, unless keepState carries them on.</summary>
    Public Sub New(Optional ByVal keepState As Boolean = False)
        Folder = CStr(AppDomain.CurrentDomain.GetData("DataDirectory"))
        If Not keepState OrElse Folder Is Nothing Then
            Folder = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "lss" & Guid.NewGuid().ToString("N"))
            System.IO.Directory.CreateDirectory(Folder)
            AppDomain.CurrentDomain.SetData("DataDirectory", Folder)
            Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Folder & "/SOLROVIO.db")
                connection.Open()
                Dim script As String = System.IO.File.ReadAllText(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SOLROVIO.sql"))
                Call New Mono.Data.Sqlite.SqliteCommand(script, connection).ExecuteNonQuery()
            End Using
            LongShortSignal.My.Settings.Reset()
        End If
        AddHandler Closer.Tick, AddressOf CloseBoxes
        Closer.Start()
        Form = New LongShortSignal.Form1()
        Form.Show()
        Application.DoEvents()
    End Sub

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        CloseMessageBoxes(Messages)
    End Sub

    ''' <summary>Closes the open message boxes, adding their texts to messages.</summary>
    Public Shared Sub CloseMessageBoxes(ByVal messages As List(Of String))
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If box.GetType().Name = "MessageBoxForm" Then
                messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                box.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs a private handler of Form1 as a click would, past the licence check.</summary>
    Public Sub Click(ByVal handler As String)
        Press(Form, handler)
        Application.DoEvents()
    End Sub

    ''' <summary>Runs a private handler of the given Form1, without pumping messages after it.</summary>
    Public Shared Sub Press(ByVal form As LongShortSignal.Form1, ByVal handler As String)
        form.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Runs body with the thread's culture set to name, then puts the earlier one back.</summary>
    Public Shared Sub InCulture(ByVal name As String, ByVal body As Action)
        Dim earlier As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            body()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = earlier
        End Try
    End Sub

    ''' <summary>Calls a private function or sub of Form1 by name.</summary>
    Public Function CallPrivate(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return Form.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, args)
    End Function

    Public Property Cell(ByVal column As String, ByVal row As Integer) As Object
        Get
            Return Form.DataGridView1.Item(column & "DataGridViewTextBoxColumn", row).Value
        End Get
        Set(ByVal value As Object)
            Form.DataGridView1.Item(column & "DataGridViewTextBoxColumn", row).Value = value
        End Set
    End Property

    Public ReadOnly Property Rows As Integer
        Get
            Return Form.ABTableBindingSource.Count
        End Get
    End Property

    ''' <summary>Rows as the database holds them now.</summary>
    Public Function Stored(ByVal sql As String) As Object
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Folder & "/SOLROVIO.db")
            connection.Open()
            Return New Mono.Data.Sqlite.SqliteCommand(sql, connection).ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Application.DoEvents()
        Closer.Stop()
        Closer.Dispose()
    End Sub
End Class
