Imports System.IO

''' <summary>A new database made from the schema file in a folder of its own, set as the DataDirectory.</summary>
Public Class TestDatabase
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "hdfs-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", Folder)
        Run(File.ReadAllText(Path.Combine(RepoRoot, "src", "App_Data", "schema.sql")))
    End Sub

    Public Shared ReadOnly Property RepoRoot As String
        Get
            Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(folder, "run.sh")) OrElse Directory.Exists(Path.Combine(folder, ".git"))
                folder = Path.GetDirectoryName(folder.TrimEnd("/"c))
            Loop
            Return folder
        End Get
    End Property

    ''' <summary>Runs SQL on this database with the sqlite3 command.</summary>
    Public Sub Run(ByVal sql As String)
        Run(Path.Combine(Folder, "dialysis.db"), sql)
    End Sub

    ''' <summary>Runs SQL on that database file with the sqlite3 command.</summary>
    Public Shared Sub Run(ByVal database As String, ByVal sql As String)
        Dim info As New ProcessStartInfo("sqlite3", database) With {.RedirectStandardInput = True, .UseShellExecute = False}
        Using p As Process = Process.Start(info)
            p.StandardInput.Write(sql)
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub
End Class
