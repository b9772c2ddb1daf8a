' A fresh admission database for tests, made by src/Database/create-db.sh (the same files as the
' program's database) under a unique name, with ESSConnect.Connect pointed at it.
'   TestDatabase.ForRun      one database shared by the whole test run (dropped when the run ends)
'   Using db As New TestDatabase()   a database of its own (dropped on Dispose, which points Connect back)
Imports System.Diagnostics
Imports System.IO
Imports Npgsql

Public Class TestDatabase
    Implements IDisposable

    Private Shared mForRun As TestDatabase
    Private Shared ReadOnly mLock As New Object

    Public ReadOnly Property Name As String
    Public ReadOnly Property ConnectionString As String
    Private ReadOnly mPrevious As String

    ''' <summary>The database shared by this test run; ESSConnect.Connect is pointed at it.</summary>
    Public Shared ReadOnly Property ForRun As TestDatabase
        Get
            SyncLock mLock
                If mForRun Is Nothing Then
                    mForRun = New TestDatabase()
                    AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() mForRun.Drop()
                End If
                ESSConnect.Connect.ConnectionString = mForRun.ConnectionString
                Return mForRun
            End SyncLock
        End Get
    End Property

    ''' <summary>Makes a new database and points ESSConnect.Connect at it.</summary>
    Public Sub New()
        Try
            mPrevious = ESSConnect.Connect.ConnectionString
        Catch
            mPrevious = Nothing ' no app.config connection string in this process
        End Try
        Name = "admission_test_" & Guid.NewGuid().ToString("N").Substring(0, 10)
        RunScript(Path.Combine(RepoRoot(), "src", "Database", "create-db.sh"), Name)
        ConnectionString = "Host=localhost;Port=5432;Database=" & Name & ";Username=admission;Password=admission"
        ESSConnect.Connect.ConnectionString = ConnectionString
    End Sub

    ''' <summary>The folder that holds src/Database/create-db.sh, found upwards from the test assembly.</summary>
    Public Shared Function RepoRoot() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While d IsNot Nothing
            If File.Exists(Path.Combine(d.FullName, "src", "Database", "create-db.sh")) Then Return d.FullName
            d = d.Parent
        End While
        Throw New DirectoryNotFoundException("src/Database/create-db.sh not found above " & AppDomain.CurrentDomain.BaseDirectory)
    End Function

    Private Shared Sub RunScript(script As String, arg As String)
        Dim psi As New ProcessStartInfo("bash", """" & script & """ " & arg) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            Dim out = p.StandardOutput.ReadToEndAsync()
            Dim err = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("create-db.sh " & arg & " failed: " & err & out.Result)
        End Using
    End Sub

    Private Sub Drop()
        Try
            NpgsqlConnection.ClearAllPools()
            Using conn As New NpgsqlConnection("Host=localhost;Port=5432;Database=postgres;Username=admission;Password=admission")
                conn.Open()
                Using cmd As New NpgsqlCommand("DROP DATABASE IF EXISTS """ & Name & """ WITH (FORCE)", conn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch
            ' a database left behind is harmless: its name is unique
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Drop()
        ' Connect goes back to the database it named before this one.
        If mForRun IsNot Me Then ESSConnect.Connect.ConnectionString = mPrevious
    End Sub
End Class
