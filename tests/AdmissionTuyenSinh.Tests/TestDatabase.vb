' A fresh admission database for tests, made by src/Database/create-db.sh (the same files as the
' program's database) under a unique name, with ESSConnect.Connect pointed at it; dropped on Dispose,
' which points Connect back (a test class's own, or its fixture's: IClassFixture(Of TestDatabase)).
' One a test class could not dispose of (its constructor failed) is dropped when the run ends.
Imports System.Diagnostics
Imports System.IO
Imports Npgsql

Public Class TestDatabase
    Implements IDisposable

    Public ReadOnly Property Name As String
    Public ReadOnly Property ConnectionString As String
    Private ReadOnly mPrevious As String
    ''' <summary>The databases of this run not dropped yet.</summary>
    Private Shared ReadOnly mLive As New List(Of TestDatabase)

    ''' <summary>The run ends by unloading the tests' domain (or by the process exiting): what is left is dropped then.</summary>
    Shared Sub New()
        Dim dropAll As EventHandler = Sub() mLive.ToList().ForEach(Sub(db) db.Drop())
        AddHandler AppDomain.CurrentDomain.DomainUnload, dropAll
        AddHandler AppDomain.CurrentDomain.ProcessExit, dropAll
    End Sub

    ''' <summary>Makes a new database and points ESSConnect.Connect at it.</summary>
    Public Sub New()
        Try
            mPrevious = ESSConnect.Connect.ConnectionString
        Catch
            mPrevious = Nothing ' no app.config connection string in this process
        End Try
        Name = "admission_test_" & Guid.NewGuid().ToString("N").Substring(0, 10)
        SyncLock mLive
            mLive.Add(Me)
        End SyncLock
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
        SyncLock mLive
            mLive.Remove(Me)
        End SyncLock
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
        ESSConnect.Connect.ConnectionString = mPrevious
    End Sub
End Class
